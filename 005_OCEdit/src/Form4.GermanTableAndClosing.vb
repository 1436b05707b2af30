Partial Public Class Form4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Closing is always cancelled unless quitNow is 1; any other close attempt only sets abbruch
    ''' to 1.
    ''' </summary>
    Private Sub Form4_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Suchen_EN sets quitNow to 1 just before its own Me.Close, so that close passes through
        ' here unchanged.
        If quitNow = 1 Then
            Exit Sub
        End If
        ' Keeping the form open lets the scan keep running. At its next abbruch check it jumps to
        ' label 30, sets quitNow and closes the form itself.
        e.Cancel = True
        abbruch = 1
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' If setAbbruch raises an exception, On Error Resume Next drops it and the click simply
        ' ends.
        setAbbruch()
    End Sub

    ''' <summary>
    ''' 1 while Suchen_DE runs, so that Suchen_EN takes the German table.
    ''' </summary>
    Dim germanTable As Integer = 0

    Public Sub Suchen_DE()
        On Error Resume Next
        germanTable = 1
        Suchen_EN()
        ' Cleared afterwards so that a later direct call of Suchen_EN on this form scans the
        ' English table again.
        germanTable = 0
    End Sub

    ''' <summary>
    ''' Frequent German misspellings, paired by index like the English table. All lie below 168,
    ''' so they are matched in any case.
    ''' </summary>
    Private Sub fillGermanTable(dictionary() As String, dictionary2() As String)
        ' Clearing removes every English pair. Index 47 and above stay empty, and Suchen_EN's
        ' first pass stops at the first empty entry.
        Array.Clear(dictionary, 0, dictionary.Length)
        Array.Clear(dictionary2, 0, dictionary2.Length)
        Dim pairs() As String = {"Addresse", "Adresse", "agressiv", "aggressiv", "Akkustik", "Akustik", "Atmosfäre", "Atmosphäre",
            "bischen", "bisschen", "brilliant", "brillant", "Dilletant", "Dilettant", "entgültig", "endgültig", "Entgeld", "Entgelt",
            "Ergebniss", "Ergebnis", "Gallerie", "Galerie", "Gradwanderung", "Gratwanderung", "Hobbies", "Hobbys",
            "Ingeneur", "Ingenieur", "interressant", "interessant", "Interresse", "Interesse", "Karierre", "Karriere",
            "Kathastrophe", "Katastrophe", "Kommitee", "Komitee", "Konkurenz", "Konkurrenz", "Lizens", "Lizenz",
            "Maschiene", "Maschine", "Maschienen", "Maschinen", "nähmlich", "nämlich", "paralell", "parallel",
            "Reflektion", "Reflexion", "Reperatur", "Reparatur", "Resourcen", "Ressourcen", "Rethorik", "Rhetorik",
            "Rhytmus", "Rhythmus", "Rythmus", "Rhythmus", "Rückgrad", "Rückgrat", "Satelit", "Satellit", "seperat", "separat",
            "Standart", "Standard", "Stehgreif", "Stegreif", "Terasse", "Terrasse", "tötlich", "tödlich",
            "Vieleicht", "vielleicht", "vorraus", "voraus", "Vorraussetzung", "Voraussetzung", "Wehrmutstropfen", "Wermutstropfen",
            "wiederrum", "wiederum", "Wiederspruch", "Widerspruch", "Wiederstand", "Widerstand", "ziehmlich", "ziemlich"}
        ' k = 0 fills index 1, k = 2 fills index 2 and k = 90 fills index 46. The list must keep
        ' alternating wrong and right forms; a single added item shifts every later pair.
        For k As Integer = 0 To UBound(pairs) Step 2
            dictionary(k \ 2 + 1) = pairs(k)
            dictionary2(k \ 2 + 1) = pairs(k + 1)
        Next
    End Sub

    Private Sub Form4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
