' Log in (frmLogin) and Settings (frmSettings), issue 5, driven through their controls against the
' stand-in sign-in, REST server and database.
Public Class LoginSettingsTests

    Public Sub New()
        ' Runs before each test, so every test uses the same sign-in and data services.
        UseStandIns()
    End Sub

    <Fact>
    Public Sub Login_WrongPasswordShowsWhyAndStaysOpen_RightPasswordLogsIn()
        Dim sAfterWrong As String = ""
        Dim bOpenAfterWrong As Boolean = False
        ' The user name is preset, and the user ID is cleared so that the later ID assert proves
        ' the login set it.
        gsUserName = "demo"
        gsUserID = ""
        WhenShown(Of frmLogin)(Sub(f)
                                   f.txtPassword.Text = "wrong"
                                   f.cmdLogin.PerformClick()
                                   ' These are read while the form is still up. A wrong password
                                   ' must leave a status message and keep the form visible.
                                   sAfterWrong = f.lblStatus.Text
                                   bOpenAfterWrong = f.Visible
                                   f.txtPassword.Text = "demo123"
                                   f.cmdLogin.PerformClick()
                               End Sub)
        Dim oLogin As New frmLogin
        ' The queued action runs during LoadTheForm, which returns True only after the second,
        ' correct password logs in.
        Assert.True(oLogin.LoadTheForm(Nothing))
        Assert.Equal("Bad User or Password", sAfterWrong)
        Assert.True(bOpenAfterWrong)
        ' A successful login fills the user ID and both user-name globals and sets the logged-in
        ' flag.
        Assert.Equal("11111111-1111-1111-1111-111111111111", gsUserID)
        Assert.Equal("demo", gsSugarUserName)
        Assert.Equal("demo", gsUserName)
        Assert.True(gbUserIsLoggedIn)
        oLogin.Dispose()
    End Sub

    <Fact>
    Public Sub Login_Cancel_ReturnsFalse()
        ' Cancel must make LoadTheForm return False without logging in.
        WhenShown(Of frmLogin)(Sub(f) f.cmdCancel.PerformClick())
        Dim oLogin As New frmLogin
        Assert.False(oLogin.LoadTheForm(Nothing))
        oLogin.Dispose()
    End Sub

    <Fact>
    Public Sub Settings_OK_SavesWhatLoadProgramSettingsReadsBack_PasswordsEncrypted()
        ' The settings are written to a temp copy of the INI so the real file is untouched.
        ' Finally restores the path and reloads from it.
        Dim sIni As String = gsIniFilePath
        Dim sCopy As String = IO.Path.GetTempFileName()
        Try
            ' GetTempFileName has already created an empty file, so the copy is made only when an
            ' INI exists.
            If IO.File.Exists(sIni) Then IO.File.Copy(sIni, sCopy, True)
            gsIniFilePath = sCopy
            WhenShown(Of frmSettings)(Sub(f)
                                          f.txtTeamViewerPath.Text = "/tmp/teamviewer-test"
                                          f.numTransparentLevel.Value = 0.8D
                                          f.txtPhonePassword.Text = "phone-secret"
                                          f.cmdOK.PerformClick()
                                      End Sub)
            Dim oSettings As New frmSettings
            oSettings.ShowDialog()
            oSettings.Dispose()

            ' The globals are blanked first, so the values asserted next can only come from the
            ' file.
            gsTeamViewerPath = "" : gdTransparentLevel = 0.5 : gsPhonePassword = ""
            Assert.True(LoadProgramSettings())
            Assert.Equal("/tmp/teamviewer-test", gsTeamViewerPath)
            ' The comparison uses 3 decimal places, which allows for the conversion from the
            ' decimal 0.8D.
            Assert.Equal(0.8, gdTransparentLevel, 3)
            Assert.Equal("phone-secret", gsPhonePassword)
            ' The raw INI value must differ from the typed password, while LoadProgramSettings
            ' still returns the plain text.
            Assert.NotEqual("phone-secret", ReadIni("Settings", "gsPhonePassword", ""))
        Finally
            gsIniFilePath = sIni
            LoadProgramSettings()
            IO.File.Delete(sCopy)
        End Try
    End Sub

    <Fact>
    Public Sub Settings_Cancel_LeavesTheGlobals()
        Dim sBefore As String = gsAnyDeskPath
        WhenShown(Of frmSettings)(Sub(f)
                                      f.txtAnyDeskPath.Text = "/tmp/not-kept"
                                      ' Cancel must discard the typed path and leave gsAnyDeskPath
                                      ' as it was.
                                      f.cmdCancel.PerformClick()
                                  End Sub)
        Dim oSettings As New frmSettings
        oSettings.ShowDialog()
        oSettings.Dispose()
        Assert.Equal(sBefore, gsAnyDeskPath)
    End Sub

End Class
