' Stand-in for user32.dll's MoveWindow, which cannot load under Mono. It moves and sizes the
' window through Windows Forms instead; compiled into the program (see src/PririTro.vbproj).
Module User32

    Friend Function MoveWindow(ByVal hWnd As IntPtr, ByVal X As Int32, ByVal Y As Int32, ByVal nWidth As Int32, ByVal nHeight As Int32, ByVal bRepaint As Boolean) As Boolean
        Dim Window As Control = Control.FromHandle(hWnd)
        If Window Is Nothing Then Return False
        Window.SetBounds(X, Y, nWidth, nHeight)
        If bRepaint Then Window.Refresh()
        Return True
    End Function

End Module
