' Brings the Windows taskbar to the foreground by finding its top-level window through user32.
Imports System.Runtime.InteropServices

Module Module1
    <DllImport("user32.dll", EntryPoint:="FindWindow")>
    Private Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    End Function

    <DllImport("user32.dll", EntryPoint:="SetForegroundWindow")>
    Private Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
    End Function

    Public Sub focusOnTaskbar()
        Dim hWndTaskbar As IntPtr = FindWindow("Shell_TrayWnd", Nothing)

        ' A zero handle means no window of that class was found, so focus is left unchanged.
        If hWndTaskbar = IntPtr.Zero Then
            Exit Sub
        End If

        SetForegroundWindow(hWndTaskbar)
    End Sub

End Module
