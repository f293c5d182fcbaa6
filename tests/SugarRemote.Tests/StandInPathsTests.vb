Imports System.IO

' The settings file, the desktop shortcut and the SugarCRM sign-in, through modINI, modWindows and
' modSugar as the program calls them (the sign-in through the stand-in server that the run started).
Public Class StandInPathsTests

    Public Sub New()
        UseStandIns()
    End Sub

    <Fact>
    Public Sub WriteIniThenReadIniGivesTheValueAndMissingKeysTheDefault()
        Dim sKeep As String = gsIniFilePath
        ' The program's own global is pointed at a uniquely named file so that WriteIni and
        ' ReadIni touch no real settings, and Finally deletes it and restores the path.
        gsIniFilePath = Path.GetTempPath().TrimEnd("/"c) & "\Settings_" & Guid.NewGuid.ToString("N") & ".ini"
        Try
            ' The same key is written in two sections, and the second write to Settings must
            ' replace "old" with "demo" while leaving Other alone.
            WriteIni("Settings", "gsUserName", "old")
            WriteIni("Other", "gsUserName", "other")
            WriteIni("Settings", "gsUserName", "demo")
            Assert.Equal("demo", ReadIni("Settings", "gsUserName", ""))
            Assert.Equal("other", ReadIni("Other", "gsUserName", ""))
            ' A missing key returns its default as text, so False comes back as "False".
            Assert.Equal("False", ReadIni("Settings", "gbMapDrives", False))
            WriteIni("Settings", "gsLong", New String("x"c, 1500))
            ' Of the 1500 characters written, only 1023 come back, the most that a read returns.
            Assert.Equal(1023, ReadIni("Settings", "gsLong", "").Length)
        Finally
            File.Delete(gsIniFilePath)
            gsIniFilePath = sKeep
        End Try
    End Sub

    <Fact>
    Public Sub CreateDesktopShortcutSavesTheShortcutOnlyForAnExistingTarget()
        ' The test assembly surely exists; with .missing appended the target does not, and no .lnk
        ' may appear for it.
        Dim sExe As String = GetType(modWindows).Assembly.Location
        Dim sName As String = "SugarRemote Test " & Guid.NewGuid.ToString("N")
        Dim sLink As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), sName & ".lnk")
        Try
            Assert.False(CreateDesktopShortcut(sExe & ".missing", " UserName=demo", sName))
            Assert.False(File.Exists(sLink))

            Assert.True(CreateDesktopShortcut(sExe, " UserName=demo UserID=1", sName))
            ' The saved shortcut is read as plain text, where target, arguments, working folder
            ' and window style show up as key=value lines.
            Dim sText As String = File.ReadAllText(sLink)
            Assert.Contains("TargetPath=" & sExe, sText)
            Assert.Contains("Arguments= UserName=demo UserID=1", sText)
            Assert.Contains("WorkingDirectory=" & Path.GetDirectoryName(sExe), sText)
            Assert.Contains("WindowStyle=4", sText)
        Finally
            File.Delete(sLink)
        End Try
    End Sub

    <Fact>
    Public Sub LogonToSugarAcceptsTheRightPasswordOnly()
        Dim oLabel As New Label
        gsSugarUserName = "demo"
        gsSugarPassword = "wrong"
        Assert.False(LogonToSugar(oLabel, gsUserID))
        Assert.Equal("Bad User or Password", oLabel.Text)

        gsSugarPassword = "demo123"
        Assert.True(LogonToSugar(oLabel, gsUserID))
        Assert.Equal("Logon Successful", oLabel.Text)
        Assert.Equal("11111111-1111-1111-1111-111111111111", gsUserID)
    End Sub

End Class
