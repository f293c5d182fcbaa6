' Stand-in for Windows' user32 SetWindowPos and DestroyIcon, which Mono can't call (modWindows).
Module User32
    ''' <summary>No window manager to ask here: the window stays where it is; reports success.</summary>
    Public Function SetWindowPos(ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As Integer) As Boolean
        Return True
    End Function

    ''' <summary>The handles Shell32.SHGetFileInfo gives need no freeing here; reports success.</summary>
    Public Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
        Return True
    End Function
End Module
