' Stand-in for System.Speech, which Mono does not have: only the members that 003 Form67 (/voiceinput) uses.
' There is no recogniser here. While a recognition runs, the phrase the user "says" is taken from the text
' file speech_input.txt in the home folder (e.g. echo "kalender" > ~/speech_input.txt): its text is raised once
' as SpeechRecognized on the thread that started the recognition, and the file is deleted.
Imports System.Threading

Namespace System.Speech.Recognition

    Public Enum RecognizeMode
        [Single] = 0
        Multiple = 1
    End Enum

    Public Class Grammar
    End Class

    Public Class DictationGrammar
        Inherits Grammar
    End Class

    Public Class RecognitionResult
        Public ReadOnly Property Text As String

        Friend Sub New(text As String)
            Me.Text = text
        End Sub
    End Class

    Public Class SpeechRecognizedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Result As RecognitionResult

        Friend Sub New(result As RecognitionResult)
            Me.Result = result
        End Sub
    End Class

    Public Class SpeechRecognitionEngine
        Public Event SpeechRecognized As EventHandler(Of SpeechRecognizedEventArgs)
        Private running As Boolean

        Public Sub New()
        End Sub

        Public Sub New(culture As Globalization.CultureInfo)
        End Sub

        Public Sub SetInputToDefaultAudioDevice()
        End Sub

        Public Sub LoadGrammar(grammar As Grammar)
        End Sub

        Public Sub RecognizeAsync(mode As RecognizeMode)
            Dim context As SynchronizationContext = If(SynchronizationContext.Current, New SynchronizationContext())
            Dim input As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "speech_input.txt")
            running = True
            Dim t As New Thread(Sub()
                                    While running
                                        Dim text As String = ""
                                        Try
                                            If IO.File.Exists(input) Then text = IO.File.ReadAllText(input).Trim() : IO.File.Delete(input)
                                        Catch ex As IO.IOException
                                        End Try
                                        If text <> "" Then
                                            If mode = RecognizeMode.Single Then running = False
                                            context.Post(Sub(state) RaiseEvent SpeechRecognized(Me, New SpeechRecognizedEventArgs(New RecognitionResult(text))), Nothing)
                                        End If
                                        Thread.Sleep(100)
                                    End While
                                End Sub) With {.IsBackground = True}
            t.Start()
        End Sub

        Public Sub RecognizeAsyncStop()
            running = False
        End Sub
    End Class

End Namespace
