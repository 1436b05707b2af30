''' <summary>
''' Gets this window's system menu and removes its entry at position 1, located by position
''' (&amp;H400). It then redraws the menu bar. In the default system menu that entry is Move.
''' </summary>
Public Class Form61
    Public Declare Function DrawMenuBar Lib "user32" (ByVal hwnd As Integer) As Integer
Public Declare Function GetSystemMenu Lib "user32.dll" (ByVal hwnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
Public Declare Function RemoveMenu Lib "user32" (ByVal hmenu As Integer, ByVal nPosition As Integer, ByVal wFlags As Integer) As Integer
 

Sub preventMoving()
On Error Resume Next
        Dim sysMenu As IntPtr
        sysMenu = GetSystemMenu(Me.Handle, False)

        RemoveMenu(sysMenu.ToInt32, 1, &H400 Or &H2)
        DrawMenuBar(Me.Handle.ToInt32)
    End Sub
End Class
