''' <summary>
''' Edits the program-wide settings held in global variables. Each time the form becomes visible,
''' SettingsToControls copies the globals into the controls. OK copies every control back, derives
''' the selected browser and its path, then calls SaveProgramSettings and closes. Cancel closes
''' without touching the globals, so edits made in the controls are dropped and the next showing
''' reloads the stored values. The globals are the only state shared with the rest of the program;
''' the form itself keeps only the combo list, which is filled once.
''' </summary>
Public Class frmSettings

    Private msModuleName As String = "frmSettings"

    Private Sub frmSettings_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        'Shown again and again from the same instance: fill from the globals each time it opens
        If Me.Visible Then SettingsToControls()
    End Sub

    ''' <summary>
    ''' Any exception stops the copy at the failing line and is only logged, so controls after that
    ''' point keep whatever they showed last time, and the form still opens.
    ''' </summary>
    Private Sub SettingsToControls()
        Try
            txtUserName.Text = gsUserName
            chkEditModally.Checked = gbEditModally
            chkOpenMyTasksAtStartup.Checked = gbOpenMyTasksAtStartup
            chkTransparentWhileMoving.Checked = gbTransparentWhileMoving
            ' NumericUpDown.Value throws ArgumentOutOfRangeException for a number outside the
            ' control's Minimum..Maximum, which would skip every assignment below this one.
            numTransparentLevel.Value = CDec(gdTransparentLevel)
            chkRdpClipboardAccess.Checked = gbRdpClipboardAccess
            chkMapDrives.Checked = gbMapDrives
            chkIniFileInExeFolder.Checked = gbIniFileInExeFolder

            txtWebService.Text = gsWebService
            txtWebServicePath.Text = gsWebServicePath
            txtSugarURL.Text = gsSugarURL
            chkWebServiceOverWriteSecurity.Checked = gbWebServiceOverWriteSecurity
            chkWebServiceSecure.Checked = gbWebServiceSecure
            chkCertificateAcceptAny.Checked = gbCertificateAcceptAny
            ' The list is filled only while empty, because the same instance is shown repeatedly
            ' and each fill would otherwise append the five names again.
            If cboSecurityProtocolType.Items.Count = 0 Then
                cboSecurityProtocolType.Items.AddRange(New Object() {"SystemDefault", "Ssl3", "Tls", "Tls11", "Tls12"})
            End If
            ' IndexOf matches the enum name exactly. A value that is not one of the five, such as
            ' a combined flags value, gives -1 and leaves nothing selected, and then OK keeps the
            ' current global.
            cboSecurityProtocolType.SelectedIndex = cboSecurityProtocolType.Items.IndexOf(goSecurityProtocolType.ToString)

            chkUsingMySQL.Checked = gbUsingMySQL
            txtMySQLDatabasePath.Text = gsMySQLDatabasePath
            txtMySQLDatabaseUser.Text = gsMySQLDatabaseUser
            txtMySQLDatabasePassword.Text = gsMySQLDatabasePassword

            chkUseFortiNet.Checked = gbUseFortiNet
            chkUseFortinetPhone.Checked = gbUseFortinetPhone
            txtPhoneIP.Text = gsPhoneIP
            txtPhonePrefix.Text = gsPhonePrefix
            txtPhoneUserName.Text = gsPhoneUserName
            txtPhonePassword.Text = gsPhonePassword
            txtSoftPhonePath.Text = gsSoftPhonePath
            txtSoftPhoneProcessName.Text = gsSoftPhoneProcessName

            rdInternetExplorer.Checked = gbInternetExplorer
            rdMozillaFirefox.Checked = gbMozillaFirefox
            rdGoogleChrome.Checked = gbGoogleChrome
            rdOtherBrowser.Checked = gbOtherBrowser
            txtPathOfInternetExplorer.Text = gsPathOfInternetExplorer
            txtPathOfMozillaFirefox.Text = gsPathOfMozillaFirefox
            txtPathOfGoogleChrome.Text = gsPathOfGoogleChrome
            txtPathOfOtherBrowser.Text = gsPathOfOtherBrowser

            txtTeamViewerPath.Text = gsTeamViewerPath
            txtAnyDeskPath.Text = gsAnyDeskPath
            txtAmmyyPath.Text = gsAmmyyPath
            txtUltraVNCPath.Text = gsUltraVNCPath
            txtvSpherePath.Text = gsvSpherePath
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SettingsToControls", ex.Message, Erl())
        End Try
    End Sub

    ''' <summary>
    ''' Every control is copied back before SaveProgramSettings so the save sees the new values. If
    ''' an exception occurs, globals already assigned keep their new values, nothing is saved and
    ''' the form stays open.
    ''' </summary>
    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Try
            gsUserName = txtUserName.Text
            gbEditModally = chkEditModally.Checked
            gbOpenMyTasksAtStartup = chkOpenMyTasksAtStartup.Checked
            gbTransparentWhileMoving = chkTransparentWhileMoving.Checked
            gdTransparentLevel = CDbl(numTransparentLevel.Value)
            gbRdpClipboardAccess = chkRdpClipboardAccess.Checked
            gbMapDrives = chkMapDrives.Checked
            gbIniFileInExeFolder = chkIniFileInExeFolder.Checked

            gsWebService = txtWebService.Text
            gsWebServicePath = txtWebServicePath.Text
            gsSugarURL = txtSugarURL.Text
            gbWebServiceOverWriteSecurity = chkWebServiceOverWriteSecurity.Checked
            gbWebServiceSecure = chkWebServiceSecure.Checked
            gbCertificateAcceptAny = chkCertificateAcceptAny.Checked
            If cboSecurityProtocolType.SelectedIndex >= 0 Then
                ' Text is always one of the five names added to the list, each a
                ' SecurityProtocolType member, so Parse succeeds whenever an item is selected.
                goSecurityProtocolType = [Enum].Parse(GetType(Net.SecurityProtocolType), cboSecurityProtocolType.Text)
            End If

            gbUsingMySQL = chkUsingMySQL.Checked
            gsMySQLDatabasePath = txtMySQLDatabasePath.Text
            gsMySQLDatabaseUser = txtMySQLDatabaseUser.Text
            gsMySQLDatabasePassword = txtMySQLDatabasePassword.Text

            gbUseFortiNet = chkUseFortiNet.Checked
            gbUseFortinetPhone = chkUseFortinetPhone.Checked
            gsPhoneIP = txtPhoneIP.Text
            gsPhonePrefix = txtPhonePrefix.Text
            gsPhoneUserName = txtPhoneUserName.Text
            gsPhonePassword = txtPhonePassword.Text
            gsSoftPhonePath = txtSoftPhonePath.Text
            gsSoftPhoneProcessName = txtSoftPhoneProcessName.Text

            gbInternetExplorer = rdInternetExplorer.Checked
            gbMozillaFirefox = rdMozillaFirefox.Checked
            gbGoogleChrome = rdGoogleChrome.Checked
            gbOtherBrowser = rdOtherBrowser.Checked
            gsPathOfInternetExplorer = txtPathOfInternetExplorer.Text
            gsPathOfMozillaFirefox = txtPathOfMozillaFirefox.Text
            gsPathOfGoogleChrome = txtPathOfGoogleChrome.Text
            gsPathOfOtherBrowser = txtPathOfOtherBrowser.Text
            ' The four checks run in order, so if several flags were True the last one wins (Other
            ' over Chrome, Chrome over Firefox). If none is True, the selected browser name and
            ' path keep their previous values.
            If gbInternetExplorer Then gsSelectedBrowser = SelectedBrowser.InternetExplorer.ToString : gsPathOfSelectedBrowser = gsPathOfInternetExplorer
            If gbMozillaFirefox Then gsSelectedBrowser = SelectedBrowser.MozillaFirefox.ToString : gsPathOfSelectedBrowser = gsPathOfMozillaFirefox
            If gbGoogleChrome Then gsSelectedBrowser = SelectedBrowser.GoogleChrome.ToString : gsPathOfSelectedBrowser = gsPathOfGoogleChrome
            If gbOtherBrowser Then gsSelectedBrowser = SelectedBrowser.Other.ToString : gsPathOfSelectedBrowser = gsPathOfOtherBrowser

            gsTeamViewerPath = txtTeamViewerPath.Text
            gsAnyDeskPath = txtAnyDeskPath.Text
            gsAmmyyPath = txtAmmyyPath.Text
            gsUltraVNCPath = txtUltraVNCPath.Text
            gsvSpherePath = txtvSpherePath.Text

            SaveProgramSettings()
            Me.Close()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdOK_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
