' Stand-in for Windows' shell32 SHGetKnownFolderPath and SHGetFileInfo, which Mono can't call
' (modWindows.GetDownloadsFolder, modWindows.GetFileIcon).
Imports System.Runtime.InteropServices

Module Shell32
    Private ReadOnly mgDownloads As New Guid("{374DE290-123F-4565-9164-39C4925E467B}")

    ''' <summary>
    ''' The Downloads folder is ~/Downloads (made when missing); pszPath gets a CoTaskMem string that the caller frees.
    ''' Other folders give E_FAIL.
    ''' </summary>
    Public Function SHGetKnownFolderPath(ByVal rfid As Guid, ByVal dwFlags As UInt32, ByVal hToken As IntPtr, ByRef pszPath As IntPtr) As Integer
        If rfid <> mgDownloads Then Return &H80004005
        Dim sPath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads")
        IO.Directory.CreateDirectory(sPath) ' Windows always has one
        pszPath = Marshal.StringToCoTaskMemUni(sPath)
        Return 0
    End Function

    ''' <summary>
    ''' Gives psfi.hIcon a plain application icon (16 pixels with SHGFI_SMALLICON, else 32), the
    ''' same for every file type; returns non-zero, as Windows does on success.
    ''' </summary>
    Public Function SHGetFileInfo(ByVal pszPath As String, ByVal dwFileAttributes As Int32, ByRef psfi As Object, ByVal cbFileInfo As Int32, ByVal uFlags As Int32) As IntPtr
        Dim iSize As Integer = If((uFlags And &H1) <> 0, 16, 32)
        psfi.hIcon = New Bitmap(SystemIcons.Application.ToBitmap(), iSize, iSize).GetHicon()
        Return New IntPtr(1)
    End Function
End Module
