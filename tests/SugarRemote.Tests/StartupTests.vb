Imports System.IO

' The program started as the README's start command starts it (SugarRemote.exe under Mono), with the
' sign-in on its command line as the desktop shortcut gives it and the password from Settings.ini.
Public Class StartupTests

    <Fact>
    Public Sub StartWithUserOnTheCommandLineSignsInAndLoadsTheHistory()
        UseStandIns()
        Dim sBin As String = Path.GetDirectoryName(GetType(frmRemote).Assembly.Location)
        ' The stand-in server logs each statement it runs (stubs/start.sh's data folder).
        Dim sServerLog As String = Path.Combine(sBin, "..", "..", "stubs", "data", "logs", "server.log")
        Dim lFrom As Long = New FileInfo(sServerLog).Length
        Dim oProcess As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(sBin, "SugarRemote.exe") & """ UserName=demo UserID=11111111-1111-1111-1111-111111111111") With {.UseShellExecute = False})
        Try
            ' Only a signed-in frmRemote gets past its Load's login to the history query.
            Dim bHistory As Boolean = False
            Dim oWatch As Stopwatch = Stopwatch.StartNew()
            Do Until bHistory OrElse oProcess.HasExited OrElse oWatch.ElapsedMilliseconds > 60000
                Threading.Thread.Sleep(500)
                Using oStream As New FileStream(sServerLog, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                    oStream.Seek(lFrom, SeekOrigin.Begin)
                    bHistory = New StreamReader(oStream).ReadToEnd().Contains("`gr_connection_history`.`assigned_user_id` = '11111111-1111-1111-1111-111111111111'")
                End Using
            Loop
            Assert.True(bHistory)
            Assert.False(oProcess.HasExited)
        Finally
            If Not oProcess.HasExited Then oProcess.Kill()
        End Try
    End Sub

End Class
