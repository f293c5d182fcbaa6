Imports IWshRuntimeLibrary
Imports System.Runtime.InteropServices
Module modWindows
    ''' <summary>
    ''' Module name passed to WriteToLog and WriteToErrorLog so that each log entry shows where the
    ''' error came from.
    ''' </summary>
    Private msModuleName As String = "modWindows"
    ''' <summary>
    ''' Fixed length of the display-name buffer in SHFILEINFO. GetFileIcon pre-fills that field with
    ''' this many null characters.
    ''' </summary>
    Private Const MAX_PATH = 260
    ''' <summary>
    ''' SHGetFileInfo flags. SHGFI_ICON asks for an icon handle, and SHGFI_USEFILEATTRIBUTES with
    ''' FILE_ATTRIBUTE_NORMAL makes the shell answer from the extension alone, so the file need not
    ''' exist.
    ''' </summary>
    Private Const SHGFI_ICON = &H100
    Private Const SHGFI_USEFILEATTRIBUTES = &H10
    Private Const FILE_ATTRIBUTE_NORMAL = &H80

    ' Store information about a file
    Private Structure SHFILEINFO
        Dim hIcon As IntPtr
        Dim iIcon As Int32
        Dim dwAttributes As Int32
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=MAX_PATH)> _
         Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> _
         Public szTypeName As String
    End Structure

    ' Icon sizes
    Enum IconSize
        SHGFI_LARGEICON = &H0
        SHGFI_SMALLICON = &H1
    End Enum
    ''' <summary>
    ''' SetWindowPos flags. RunMyProccess adds them (1 + 2 = 3), so the position and size it passes
    ''' are ignored.
    ''' </summary>
    Public Const SWP_NOSIZE = &H1
    Public Const SWP_NOMOVE = &H2
    ''' <summary>
    ''' Set by SetActiveScreen and read by RunMyProccess. It stays Nothing until SetActiveScreen
    ''' succeeds.
    ''' </summary>
    Public goActiveScreen As Screen = Nothing
    ''' <summary>
    ''' Remembers the screen that the form is on
    ''' </summary>
    ''' <param name="MyForm">Used to get the device's screen that it is on</param>
    Public Sub SetActiveScreen(ByVal MyForm As Form)
        Try
            ' Screen.FromControl picks the screen that holds the largest part of the form. The
            ' loop then takes the matching entry from AllScreens by device name.
            Dim DeviceName As String = Screen.FromControl(MyForm).DeviceName
            For Each oScreen As Screen In Screen.AllScreens
                If oScreen.DeviceName = DeviceName Then
                    goActiveScreen = oScreen
                End If
            Next
        Catch ex As Exception
            Debug.Print(ex.Message)
            WriteToLog(msModuleName, "SetActiveScreen", ex.Message, Erl)
        End Try
    End Sub

    Public Sub Wait(ByVal WaitInSeconds As Integer)
        Dim sptimer As New Stopwatch()
        sptimer.Start()
        ' Loop until the stopwatch reaches the specified time
        Do While sptimer.ElapsedMilliseconds < (WaitInSeconds * 1000)
            Application.DoEvents()
        Loop
        sptimer.Stop()
    End Sub

    Public Function FileExists(ByVal sPath As String) As Boolean
        ' Define default return value.
        FileExists = False

        ' If no path passed, return false.
        If sPath = "" Then

            Return False
        End If
        Try

            Dim oFile As System.IO.FileInfo
            oFile = New System.IO.FileInfo(sPath)
            If oFile.Exists Then
                ' File exists - return True.
                FileExists = True
            Else
                ' File not found - return False (redundant).
                FileExists = False
            End If
        Catch
            ' FileInfo throws on malformed paths or illegal characters, and those paths are
            ' reported as not existing.
            FileExists = False
        End Try
    End Function

    Public Function RunMyProccess(ByVal sPath As String, Optional ByVal sArguments As String = "", Optional ByVal bShowWindows As Boolean = True, Optional ByVal bWait As Boolean = False, Optional ByVal sWorkingDir As String = "", Optional ShellExecute As Boolean = False, Optional ByRef iProcessID As Long = 0) As Boolean
        Dim bReturn As Boolean = False
        Try
            Dim startInfo As New ProcessStartInfo
            startInfo.FileName = sPath
            startInfo.UseShellExecute = ShellExecute '' true is the default
            startInfo.WorkingDirectory = sWorkingDir
            If sArguments <> "" Then
                startInfo.Arguments = sArguments
            End If
            startInfo.WindowStyle = ProcessWindowStyle.Normal
            ' CreateNoWindow only takes effect when UseShellExecute is False.
            startInfo.CreateNoWindow = Not bShowWindows
            Dim myProcess As Process = Diagnostics.Process.Start(startInfo)
            ' iProcessID is ByRef, so the caller gets the new process id even if a later step
            ' fails.
            iProcessID = myProcess.Id

            Dim r As New Rectangle
            ' While goActiveScreen is Nothing this line throws, and the Catch makes the function
            ' return False although the process has already started.
            r = goActiveScreen.WorkingArea
            ' Because the flags include SWP_NOSIZE and SWP_NOMOVE, the rectangle values are
            ' ignored and only the -1 insert-after argument takes effect.
            SetWindowPos(myProcess.MainWindowHandle, -1, r.Left + 1, r.Top + 1, r.Width, r.Height, SWP_NOSIZE + SWP_NOMOVE)

            If bWait Then
                myProcess.WaitForExit()
            End If
            ' This is set before ExitCode is read. Without bWait a still-running process makes
            ' ExitCode throw, but the function still returns True because only the debug print is
            ' skipped.
            bReturn = True
            Dim ExitCode As String = myProcess.ExitCode.ToString()
            Debug.Print(ExitCode)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return bReturn
    End Function
    Public Function ActivateMyProcess(ByVal sProcessName As String) As Boolean
        Dim bResult As Boolean = False
        Try
            'Activates every running instance of the named process.
            'The name is given without the .exe extension.
            If System.Diagnostics.Process.GetProcessesByName(sProcessName).Length < 1 Then
            Else
                ' AppActivate runs for each match in turn, so the last instance found ends up in
                ' front. bResult becomes True once any instance has been activated.
                For Each proc As Process In System.Diagnostics.Process.GetProcessesByName(sProcessName)
                    AppActivate(proc.Id)
                    bResult = True
                Next
            End If
        Catch ex As Exception
            WriteToLog(msModuleName, "ActivateMyProcess", ex.Message, Erl)
        End Try
        Return bResult
    End Function
    Public Function GetFileIcon(
                    ByVal fileExt As String,
                    Optional ByVal ICOsize As IconSize =
                    IconSize.SHGFI_SMALLICON) As Bitmap

        ' Both strings are pre-filled with nulls to their declared marshal sizes before the
        ' structure is passed to the shell.
        Dim shfi As New SHFILEINFO()
        shfi.szDisplayName = New String(vbNullChar, MAX_PATH)
        shfi.szTypeName = New String(vbNullChar, 80)

        ' The return value is not checked. The flags let a bare extension such as ".txt" be
        ' resolved without touching the disk.
        Call SHGetFileInfo(fileExt, _
                           FILE_ATTRIBUTE_NORMAL, _
                           shfi, _
                           Marshal.SizeOf(shfi), _
                           SHGFI_ICON Or ICOsize Or SHGFI_USEFILEATTRIBUTES)

        Dim fI As Bitmap = _
            System.Drawing.Icon.FromHandle(shfi.hIcon).ToBitmap()
        ' Icon.FromHandle does not take ownership of the handle, so once ToBitmap has copied the
        ' pixels the handle is released here.
        DestroyIcon(shfi.hIcon)
        Return fI
    End Function
    Public Function ActivateMyRdpWindow(ConnectionName As String, Optional sProcessName As String = "RDP") As Boolean
        Dim bResult As Boolean = False
        Try
            For Each p As Process In Process.GetProcesses
                ' Only the process name is upper-cased, so sProcessName must be passed in upper
                ' case to match. Window titles are compared trimmed and without regard to case.
                If p.ProcessName.ToUpper = sProcessName Then
                    If p.MainWindowTitle.ToUpper.Trim = ConnectionName.ToUpper.Trim Then
                        ' Every process with a matching title is activated, and the last one ends
                        ' up in front.
                        AppActivate(p.Id)

                        bResult = True
                    End If
                End If
            Next

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ActivateMyRdpWindow", ex.Message, Erl)
        End Try
        Return bResult
    End Function
    Public Function CreateDesktopShortcut(sFullPathOfEXE As String, sArguments As String, sNameOfSortcut As String) As Boolean
        Dim bResult As Boolean = False
        Try
            Dim WshShell = CreateObject("WScript.Shell")
            Dim desktopFolder As Object = WshShell.SpecialFolders("Desktop")
            ' A name of "Tools" gives Tools.lnk on the current user's desktop. Save overwrites an
            ' existing shortcut of that name.
            Dim link As IWshShortcut = WshShell.CreateShortcut(desktopFolder & "\" & sNameOfSortcut & ".lnk")

            ' Set the path where the shortcut will point to.
            link.TargetPath = WshShell.ExpandEnvironmentStrings(sFullPathOfEXE)

            ' Set the command line arguments, if necessary.
            link.Arguments = sArguments

            ' Set the working directory and window style.
            Dim eInfo As New System.IO.FileInfo(sFullPathOfEXE)
            If eInfo.Exists Then
                link.WorkingDirectory = WshShell.ExpandEnvironmentStrings(eInfo.Directory.ToString)
            Else
                ' Returns False before Save, so no shortcut is written when the executable is
                ' missing.
                Return bResult
            End If

            link.WindowStyle = 4 'WshNormalNoFocus
            ' Save to the shortcut file.
            link.Save()
            bResult = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CreateDesktopShortcut", ex.Message, Erl)
        End Try
        Return bResult
    End Function
    ''' <summary>
    ''' As CreateDesktopShortcut, into the given folder, with a description. A shortcut that can't be
    ''' written throws to the caller, which keeps its form open.
    ''' </summary>
    Public Function CreateIconShortcut(sFolder As String, sNameOfShortcut As String, sArguments As String, sDescription As String, sFullPathOfEXE As String) As Boolean
        Dim WshShell = CreateObject("WScript.Shell")
        ' Unlike CreateDesktopShortcut, this does not check that the executable exists. The
        ' working directory comes from the path text alone.
        Dim link As IWshShortcut = WshShell.CreateShortcut(sFolder & "\" & sNameOfShortcut & ".lnk")
        link.TargetPath = WshShell.ExpandEnvironmentStrings(sFullPathOfEXE)
        link.Arguments = sArguments
        link.Description = sDescription
        link.WorkingDirectory = WshShell.ExpandEnvironmentStrings(New System.IO.FileInfo(sFullPathOfEXE).DirectoryName)
        link.WindowStyle = 1 'WshNormalFocus
        link.Save()
        ' Reached only when Save did not throw, so the function never returns False.
        Return True
    End Function
    Public Function DoubleQuoteMyPath(sPath As String) As String
        Dim newPath As String = ""
        Try
            ' "C:\Program Files\a.exe" comes back wrapped in double quotes, while C:\Tools\a.exe
            ' comes back unchanged. A null path throws on Contains, is logged, and returns "".
            If sPath.Contains(" ") Then
                ' the path contains spaces, so add the quotes
                newPath = """" & sPath & """"
            Else
                newPath = sPath
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DoubleQuoteMyPath", ex.Message, Erl)
        End Try
        Return newPath
    End Function
    Public Function GetDownloadsFolder() As String
        Dim result As String = ""

        ' Retrieve the locatin of the download folder
        Dim pathPtr As IntPtr = Nothing
        Dim folderGuidDownloads As New Guid("{374DE290-123F-4565-9164-39C4925E467B}")
        ' Flags 0 and a null token ask for the current user's folder. An HRESULT of 0 means
        ' success.
        Dim hr As Integer = SHGetKnownFolderPath(folderGuidDownloads, 0, IntPtr.Zero, pathPtr)
        If hr = 0 Then
            result = Marshal.PtrToStringUni(pathPtr)
            ' The shell allocates the string with the COM task allocator, so it is freed here
            ' after copying. On failure the result stays "".
            Marshal.FreeCoTaskMem(pathPtr)
        End If

        Return result
    End Function
    Public Function AppPathFromRegistry(ByVal sEXE As String, Optional ByVal ClassName As String = "") As String
        Dim FoundPath As String = ""
        Try
            Dim RegistryPath = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\" & sEXE
            ' GetValue returns the "N/A" default when the value is missing and Nothing when the
            ' key is missing. Nothing compares equal to "" below, so both count as not found.
            FoundPath = My.Computer.Registry.GetValue(RegistryPath, "", "N/A")

            ' Lookups run in order: App Paths, Applications\<exe>\shell\open\command, the
            ' ClassName open command, then <exe without .exe>\DefaultIcon. Each one runs only when
            ' the previous one found nothing.
            If FoundPath = "" Or FoundPath = "N/A" Then
                FoundPath = AppPathFromRegistry2(sEXE)
            End If
            If FoundPath = "" Or FoundPath = "N/A" Then
                FoundPath = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\" & ClassName & "\shell\open\command", "", "N/A")
            End If
            If FoundPath = "" Or FoundPath = "N/A" Then
                FoundPath = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\" & sEXE.Replace(".exe", "") & "\DefaultIcon", "", "N/A")
            Else
                ' This cleanup applies only to the first three lookups. InStr is 1-based, so for
                ' "C:\A\b.exe" in quotes followed by " --x" it returns 14, and Substring(0, 13)
                ' keeps the quoted path and the space. Removing the quotes and trimming leaves
                ' C:\A\b.exe. A DefaultIcon value, or "N/A", is returned as read.
                If InStr(FoundPath, "--") > 0 Then FoundPath = FoundPath.Substring(0, InStr(FoundPath, "--") - 1)
                FoundPath = FoundPath.Replace("""", "").Trim
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "AppPathFromRegistry", ex.Message, Erl)
        End Try
        Return FoundPath
    End Function
    Private Function AppPathFromRegistry2(ByVal sEXE As String) As String
        Dim FoundPath As String = ""
        Try
            Dim RegistryPath = "HKEY_CLASSES_ROOT\Applications\" & sEXE & "\shell\open\command"
            FoundPath = My.Computer.Registry.GetValue(RegistryPath, "", "N/A")

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "AppPathFromRegistry2", ex.Message, Erl)
        End Try
        Return FoundPath
    End Function
    ''' <summary>
    ''' Run Elevated
    ''' </summary>
    ''' <param name="sPath">the path to run (should never have spaces)</param>
    ''' <param name="sArguments">the arguments</param>
    ''' <param name="bCloseMainForm">you can choose to close the main form</param>
    ''' <param name="bHide">you want to run hidden?</param>
    Public Sub RunThisElevated(ByVal sPath As String, ByVal sArguments As String, Optional bCloseMainForm As Boolean = False, Optional bHide As Boolean = False, Optional bWaitForExit As Boolean = False)
        Try
            Dim startInfo As New ProcessStartInfo()
            startInfo.FileName = sPath
            startInfo.Arguments = sArguments
            ' The "runas" verb works only through shell execute, which shows the elevation prompt.
            ' Declining it makes Process.Start throw, and the Catch ends the sub silently.
            startInfo.UseShellExecute = True
            startInfo.WorkingDirectory = Environment.CurrentDirectory
            If bHide Then
                startInfo.WindowStyle = ProcessWindowStyle.Hidden
            End If
            startInfo.Verb = "runas"

            Dim Elevated As Process
            Elevated = System.Diagnostics.Process.Start(startInfo)
            ' End stops the whole application right after launching the elevated process, so
            ' bWaitForExit is ignored in that case.
            If bCloseMainForm Then
                End
            Else
                If bWaitForExit Then
                    Elevated.WaitForExit()
                End If
            End If


        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Puts braces around each character SendKeys reads as a key code (+ ^ % ~ ( ) { } [ ]), so
    ''' "p+ss" is typed as p+ss and not as p, Shift+s, s.
    ''' </summary>
    Public Function SendKeysLiteral(ByVal sText As String) As String
        ' $0 is the whole match, so "a(b)" becomes "a{(}b{)}" and "50%" becomes "50{%}".
        Return System.Text.RegularExpressions.Regex.Replace(sText, "[+^%~(){}\[\]]", "{$0}")
    End Function
End Module
