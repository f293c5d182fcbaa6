' Stands in for every outside program SugarRemote starts (AnyDesk, TeamViewer, PuTTY, WinBox,
' FileZilla, vSphere, RustDesk, UltraVNC, browsers, the update/MikrotikMe/GR-ESXi installers,
' the softphone). Installed under each of their names; appends one line to
' <ApplicationData>/SugarRemote/tools.log (Mono: ~/.config/SugarRemote/tools.log) with its own
' file name, its arguments and what it read on standard input (only when input is redirected).
Imports System.IO

Module modTool

    Sub Main(args As String())
        Dim sName As String = Path.GetFileName(Reflection.Assembly.GetEntryAssembly().Location)
        Dim sInput As String = ""
        If Console.IsInputRedirected Then
            Dim oRead As Threading.Tasks.Task(Of String) = Threading.Tasks.Task.Run(Function() Console.In.ReadToEnd())
            If oRead.Wait(3000) Then sInput = oRead.Result.Trim
        End If
        Dim sFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "SugarRemote")
        Directory.CreateDirectory(sFolder)
        Dim sLine As String = Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & sName & vbTab & "args=" & String.Join(" ", args) & vbTab & "stdin=" & sInput & vbLf
        ' Stand-ins started at once take turns: a lock file that only one can create at a time.
        Dim sLock As String = Path.Combine(sFolder, "tools.lock")
        Dim oLock As FileStream = Nothing
        For iTry As Integer = 1 To 500
            Try
                oLock = New FileStream(sLock, FileMode.CreateNew)
                Exit For
            Catch ex As IOException
                Threading.Thread.Sleep(20)
            End Try
        Next
        File.AppendAllText(Path.Combine(sFolder, "tools.log"), sLine)
        If oLock IsNot Nothing Then oLock.Close() : File.Delete(sLock)
    End Sub

End Module
