Partial Public Class frmRemote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Launches the tool named by the exact text of cboUsing against txtAddress, using the typed
    ''' user name and password. It then records the connection and refreshes the history list. Each
    ''' tool has its own independent If, so a choice that matches no branch starts nothing but is
    ''' still recorded at the end.
    ''' </summary>
    Private Sub cmdConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConnect.Click
        ' The hourglass is shown first and hidden on every exit: an empty address, a declined
        ' AgreeToConnect, and the Finally block after launching.
        PictureBoxHourGlass.Visible = True
        If txtAddress.Text = "" Then
            PictureBoxHourGlass.Visible = False
            MsgBox("Nothing to connect To")
        Else
            ' LoadLastConnected runs before AgreeToConnect. If AgreeToConnect returns False,
            ' nothing is launched or recorded.
            Call LoadLastConnected()
            If AgreeToConnect() = False Then
                PictureBoxHourGlass.Visible = False
                Exit Sub
            End If
            Try
                Dim sRustDeskPath As String
                Dim sRustDeskID As String
                Dim sPassWordParam As String
                Dim MyIDKey As String
                Dim sCmd As String

                If cboUsing.Text = "RustDesk" Then
                    sRustDeskPath = modWindows.AppPathFromRegistry("RustDesk", ".RustDesk")
                    ' Spaces and dashes are stripped from the ID, so "123 456-789" becomes
                    ' "123456789".
                    sRustDeskID = txtAddress.Text.Replace(" ", "").Replace("-", "")
                    ' When the password field is empty, a fixed password argument is sent in place
                    ' of the typed one.
                    sPassWordParam = IIf(txtUserPassword.Text = "", " --password YOUR_DEFAULT_PASSWORD", " --password " & txtUserPassword.Text)
                    Shell(modWindows.DoubleQuoteMyPath(sRustDeskPath) & " --connect " & sRustDeskID & sPassWordParam, AppWinStyle.NormalFocus)
                End If

                If cboUsing.Text = "RemoteDesktop" Then
                    ' When ActivateMyRdpWindow returns True for the caption built from account
                    ' name and user name, nothing new is started.
                    If ActivateMyRdpWindow(lstAccounts.SelectedItems.Item(0).SubItems(ListCol_Account.Name).Text & " / " & txtUserName.Text, "RDP") = True Then

                    Else

                        ' rdp.exe receives space-separated fields, so spaces inside each value are
                        ' first replaced with ♥. For example, account "Blue Shop" becomes
                        ' "Blue♥Shop".
                        MyIDKey = lstAccounts.SelectedItems.Item(0).SubItems(ListCol_Account.Name).Text.Replace(" ", "♥")
                        ' Contact names are appended only when the current record is a contact,
                        ' and this also needs a selected contact row. For example, "Blue♥Shop"
                        ' with contact "Ann Lee" gives "Blue♥Shop♥-♥Ann♥Lee".
                        If moRemote_Structure.AccountOfContact = AccountOfContact_e.Contact Then
                            MyIDKey &= "♥" & "-" & "♥" & lstContacts.SelectedItems.Item(0).SubItems(ListCol_Contact.FirstName).Text.Replace(" ", "♥") & "♥" & lstContacts.SelectedItems.Item(0).SubItems(ListCol_Contact.LastName).Text.Replace(" ", "♥")
                        End If
                        MyIDKey &= " " & txtAddress.Text.Replace(" ", "♥")
                        MyIDKey &= " " & txtUserName.Text.Replace(" ", "♥")
                        ' The password has its spaces replaced and then goes through
                        ' EncryptString. It becomes the last of the four space-separated fields.
                        MyIDKey &= " " & EncryptString(txtUserPassword.Text.Replace(" ", "♥"))
                        RunMyProccess(IO.Path.Combine(My.Application.Info.DirectoryPath, "rdp.exe"), MyIDKey, True, False, "", False, 0)

                    End If
                End If
                If cboUsing.Text = "GrEsxi" Then
                    Dim sPath As String = "C:\Zaldatia\GR-ESXi\GR-Esxi.exe"
                    If System.IO.File.Exists(sPath) = True Then
                        ' Address, user name and password are joined with single spaces into one
                        ' argument string and run elevated.
                        RunThisElevated(sPath, txtAddress.Text & " " & txtUserName.Text & " " & txtUserPassword.Text, False, False, False)

                    Else
                        ' When the executable is missing, the user can download the installer into
                        ' the Downloads folder. The URL uses https when gbWebServiceSecure is set.
                        If MsgBox("Cannot find GR-ESXi, do you want to download it?", vbYesNo) = vbYes Then
                            Dim MyPath As String
                            MyPath = GetDownloadsFolder()
                            modProgram.DownloadMyFile("http" & IIf(gbWebServiceSecure, "s", "") & "://" & gsWebService & "/zips/Tools/GR-ESXi/GR-ESXi-Install.exe", MyPath & "\GR-ESXi-Install.exe", True, False)
                        End If

                    End If
                End If
                If cboUsing.Text = "WebBrowser" Then
                    Dim MyUri As String
                    Dim MyHtmlPage As String

                    ' An empty browser path falls back to gsPathOfInternetExplorer. The global
                    ' keeps that value for later connections.
                    If gsPathOfSelectedBrowser.Trim = "" Then
                        gsPathOfSelectedBrowser = gsPathOfInternetExplorer
                    End If
                    MyHtmlPage = txtAddress.Text
                    If Not MyHtmlPage.Contains("://") Then
                        MyHtmlPage = "http://" & MyHtmlPage
                    End If

                    ' This branch is taken only when a contact row is selected and its first or
                    ' last name contains "ILO", in any letter case.
                    If lstContacts.SelectedItems.Count > 0 AndAlso (lstContacts.SelectedItems.Item(0).SubItems(ListCol_Contact.FirstName).Text.ToUpper.Contains("ILO") _
                            Or lstContacts.SelectedItems.Item(0).SubItems(ListCol_Contact.LastName).Text.ToUpper.Contains("ILO")) Then
                        MyUri = AppPathFromRegistry("Firefox.exe", "")
                        ' Yes opens the raw txtAddress text, not the version with a scheme added,
                        ' in Edge with IE-mode switches. No follows the same
                        ' credentials-then-browser path as the normal branch.
                        If MsgBox("ILO Detected, Do you want to use Edge. You have to click IE-Mode once open", vbYesNo) = vbYes Then
                            Shell("""C:\Program Files (x86)\Microsoft\Edge\Application\msedge.exe""  " & txtAddress.Text & " --ie-mode-force --internet-explorer-integration=iemode --enable-features=msIEModeAlwaysWaitForUnload", AppWinStyle.NormalFocus)

                        Else
                            ' Calling the credential handler directly shows the credentials form
                            ' before the browser opens, but only when a password is filled in.
                            cmdSendCredential_Click(Nothing, Nothing)
                            RunMyProccess(gsPathOfSelectedBrowser, MyHtmlPage, True, False, "", False, 0)
                        End If
                    Else
                        cmdSendCredential_Click(Nothing, Nothing)
                        RunMyProccess(gsPathOfSelectedBrowser, MyHtmlPage, True, False, "", False, 0)
                    End If

                End If
                If cboUsing.Text = "TeamViewer" Then
                    ' Spaces are removed from the ID, and the -P argument is added only when the
                    ' password field is not empty.
                    Shell(gsTeamViewerPath & " -i " & txtAddress.Text.Replace(" ", "") & IIf(txtUserPassword.Text = "", "", " -P " & txtUserPassword.Text), AppWinStyle.NormalFocus, , 30)
                End If
                If cboUsing.Text = "Putty" Then
                    Dim path As String

                    path = My.Application.Info.DirectoryPath & "\putty.exe"
                    RunMyProccess(path, txtUserName.Text & "@" & txtAddress.Text & " -pw " & txtUserPassword.Text, True, False, "", False, 0)
                End If

                If cboUsing.Text = "FileZilla" Then
                    Dim sFileZillaString As String
                    sFileZillaString = "sftp://" & txtUserName.Text & ":" & txtUserPassword.Text & "@" & txtAddress.Text
                    Shell(DoubleQuoteMyPath(gsAmmyyPath) & " " & sFileZillaString, AppWinStyle.NormalFocus)
                End If
                If cboUsing.Text = "vSphere" Then
                    ' Spaces are stripped from the server address only. User name and password are
                    ' passed as typed after -u and -p.
                    Shell(gsvSpherePath & " -s " & txtAddress.Text.Replace(" ", "") & " -u " & txtUserName.Text & " -p " & txtUserPassword.Text, vbNormalFocus)
                End If

                If cboUsing.Text = "AnyDesk" Then
                    ' There are three cases. "DEFAULT" in any case after trimming sends the fixed
                    ' password. An empty field starts the program with only the address. Any other
                    ' text is sent as the password through ConnectAnyDeskWithPassword.
                    If txtUserPassword.Text.Trim.ToUpper = "DEFAULT" Then
                        ConnectAnyDeskWithPassword(txtAddress.Text.Replace(" ", ""), "YOUR_DEFAULT_PASSWORD")
                    Else
                        If txtUserPassword.Text.Trim = "" Then
                            Shell(gsAnyDeskPath & " " & txtAddress.Text.Replace(" ", ""), AppWinStyle.NormalFocus)
                        Else
                            ConnectAnyDeskWithPassword(txtAddress.Text.Replace(" ", ""), txtUserPassword.Text)
                        End If

                    End If
                End If

                If cboUsing.Text = "WinBox" Then

                    ' The program is expected in the application folder. Its arguments are the
                    ' address without spaces, then the user name and password, joined by spaces.
                    RunMyProccess(My.Application.Info.DirectoryPath & "\Winbox.exe", txtAddress.Text.Replace(" ", "") & " " & txtUserName.Text & " " & txtUserPassword.Text, True, False, "", False, 0)
                End If
                If cboUsing.Text = "GR_Mikro" Then
                    Dim bProceed As Boolean
                    Dim sPath As String

                    bProceed = False
                    ' The first fixed path is tried, then a second one. If neither exists, a
                    ' message is shown and nothing is launched, though the connection is still
                    ' recorded below.
                    sPath = "C:\Zaldatia\GR-Mikro\GR-Mikro.exe"
                    If System.IO.File.Exists(sPath) = True Then
                        bProceed = True
                    Else
                        sPath = "D:\Users\DevUser\Documents\VB_Projects\GR-Mikro\GR-Mikro\bin\Debug\GR-Mikro.exe"
                        If System.IO.File.Exists(sPath) = True Then
                            bProceed = True
                        Else
                            MsgBox("Unable to find GR-Mikro.exe")
                        End If
                    End If
                    If bProceed = True Then
                        sCmd = txtAddress.Text.Replace(" ", "") & " " & txtUserName.Text & " " & txtUserPassword.Text
                        RunThisElevated(sPath, sCmd, False, False, False)
                    End If

                End If
                ' Recording runs after every branch, including one that launched nothing. The
                ' reload then converts cboHistory_Last.Text implicitly to the Integer row limit,
                ' and text that is not a number throws into the Catch below.
                modDataInAndOut.InsertWhoLastConnected(moRemote_Structure, cboUsing)
                LoadHistoryList(lstHistory, cboHistory_Show.Text = "All", cboHistory_Last.Text)
            Catch ex As Exception
                ' Errors only reach the debug output; the user is shown no message.
                Debug.Print(ex.Message)
            Finally
                PictureBoxHourGlass.Visible = False
            End Try
        End If
    End Sub

    Private Sub ConnectAnyDeskWithPassword(ByVal sAddress As String, ByVal sPassword As String)
        ' The password is not put on the command line. The program starts with --with-password,
        ' and the password is written to its standard input, which is why UseShellExecute must be
        ' False.
        Dim oStartInfo As New System.Diagnostics.ProcessStartInfo(gsAnyDeskPath, sAddress & " --with-password")
        oStartInfo.UseShellExecute = False
        oStartInfo.RedirectStandardInput = True
        Using oProcess As System.Diagnostics.Process = System.Diagnostics.Process.Start(oStartInfo)
            oProcess.StandardInput.WriteLine(sPassword)
            ' Closing the input stream ends the input so the program can read the password.
            ' Disposing the Process object afterwards releases the handle without stopping the
            ' launched program.
            oProcess.StandardInput.Close()
        End Using
    End Sub

    Private Sub txtIP_TextChanged(sender As Object, e As EventArgs) Handles txtAddress.TextChanged

    End Sub

    ''' <summary>
    ''' Does nothing when the password is blank after trimming. For "TeamViewer" the address is sent
    ''' with False, and for every other choice the user name is sent with True.
    ''' </summary>
    Private Sub cmdSendCredential_Click(sender As Object, e As EventArgs) Handles cmdSendCredential.Click
        If txtUserPassword.Text.Trim <> "" Then
            If cboUsing.Text = "TeamViewer" Then
                Call frmCredentials.LoadTheForm(txtAddress.Text, txtUserPassword.Text, False)
            Else
                Call frmCredentials.LoadTheForm(txtUserName.Text, txtUserPassword.Text, True)
            End If
            frmCredentials.Opacity = 100
        End If


    End Sub

    Private Sub cboHistory_Last_Click(sender As Object, e As EventArgs) Handles cboHistory_Last.Click

    End Sub

    Private Sub cboHistory_Last_DropDownClosed(sender As Object, e As EventArgs) Handles cboHistory_Last.DropDownClosed
        ' Closing either dropdown reloads the history with both current choices. "All" in
        ' cboHistory_Show turns off the per-user filter.
        LoadHistoryList(lstHistory, cboHistory_Show.Text = "All", cboHistory_Last.Text)
    End Sub

    Private Sub cboHistory_Show_Click(sender As Object, e As EventArgs) Handles cboHistory_Show.Click

    End Sub

    Private Sub cboHistory_Show_DropDownClosed(sender As Object, e As EventArgs) Handles cboHistory_Show.DropDownClosed
        LoadHistoryList(lstHistory, cboHistory_Show.Text = "All", cboHistory_Last.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds MyList from the newest gr_connection_history rows and returns True on success. Each
    ''' item's text is the history ID. Its sub-items are, in order: account ID, contact ID, parent
    ''' type, account name, contact full name, protocol display name and entry time.
    ''' lstHistory_DoubleClick reads several of them back through ListCol_History indices.
    ''' </summary>
    Public Function LoadHistoryList(ByRef MyList As ListView, ShowHistoryForAllUsers As Boolean, Optional iLimit As Integer = 50) As Boolean
        Dim bReturn As Boolean
        Dim DT As New DataTable

        bReturn = False
        Try
            ' Sorting is turned off before the rows are added, so the list keeps the query's
            ' newest-first order.
            MyList.Sorting = SortOrder.None
            MyList.Items.Clear()
            Dim s As String
            s = ""
            s &= " SELECT `gr_connection_history`.`id`, `gr_connection_history`.`assigned_user_id`, `accounts`.`id` AS `AccountID`, `gr_connection_history`.`date_entered`, `accounts`.`name` AS `AccountName`, `contacts`.`first_name`, `contacts`.`last_name` "
            s &= " , `accounts_1`.`name` AS `ContactAccountName`, `accounts_1`.`id` AS `ContactAccountID`, `gr_connection_history`.`selected_protocol`, `gr_connection_history`.`parent_type` "
            s &= " , `gr_connection_history`.`parent_id`, `contacts`.`id` AS `ContactID`, `accounts_cstm`.`reference_number_c` AS `Ref1`, `accounts_cstm_1`.`reference_number_c` AS `Ref2`, `users`.`user_name` "
            s &= " FROM `sugarcrm`.`gr_connection_history` "
            s &= "     LEFT JOIN `sugarcrm`.`accounts` ON (`gr_connection_history`.`parent_id` = `accounts`.`id`) "
            s &= "     LEFT JOIN `sugarcrm`.`contacts` ON (`gr_connection_history`.`parent_id` = `contacts`.`id`) "
            s &= "     LEFT JOIN `sugarcrm`.`accounts_cstm` ON (`accounts`.`id` = `accounts_cstm`.`id_c`) "
            s &= "     LEFT JOIN `sugarcrm`.`accounts_contacts` ON (`contacts`.`id` = `accounts_contacts`.`contact_id`) "
            s &= "     LEFT JOIN `sugarcrm`.`accounts` AS `accounts_1` ON (`accounts_contacts`.`account_id` = `accounts_1`.`id`) "
            s &= "     LEFT JOIN `sugarcrm`.`accounts_cstm` AS `accounts_cstm_1` ON (`accounts_1`.`id` = `accounts_cstm_1`.`id_c`) "
            ' The users join is INNER, so history rows whose assigned user has no users row are
            ' dropped. The other joins are LEFT, so rows with no matching account or contact still
            ' appear with blank fields.
            s &= "     INNER JOIN `sugarcrm`.`users` ON (`gr_connection_history`.`assigned_user_id` = `users`.`id`) "
            If ShowHistoryForAllUsers = True Then
                'Do nothing
            Else
                ' Unless ShowHistoryForAllUsers is True, only the current user's rows are kept.
                ' Backslashes and single quotes in the ID are doubled before it goes inside the
                ' quotes.
                s &= " WHERE (`gr_connection_history`.`assigned_user_id` = '" & Replace(Replace(gsUserID, "\", "\\"), "'", "''") & "')   "
            End If
            s &= " ORDER BY `date_entered` DESC "
            ' The limit is appended as a number and is 50 when the caller leaves it out.
            s &= " LIMIT " & iLimit & " ;   "

            DT = modREST.RESTBigGet(s)
            If DT.Rows.Count > 0 Then
                For D As Integer = 0 To DT.Rows.Count - 1
                    Dim MyListViewItem As ListViewItem
                    Dim bIsAccount As Boolean

                    MyListViewItem = MyList.Items.Add(DT.Rows(D)!id.ToString)
                    ' Only "Accounts" counts as an account row. Any other parent type takes its
                    ' account ID, name and reference from the contact's linked account.
                    bIsAccount = (DT.Rows(D)!parent_type.ToString = "Accounts")
                    MyListViewItem.UseItemStyleForSubItems = True
                    Dim sFromAccount As String
                    Dim sContactID As String
                    Dim sParentType As String
                    Dim ProtocolName As String
                    Dim sAccountRef As String
                    Dim sAccountName As String


                    sFromAccount = ""
                    sContactID = DT.Rows(D)!ContactID.ToString
                    sParentType = DT.Rows(D)!parent_type.ToString
                    ProtocolName = modProgram.NameOfProtocolFromSugar(DT.Rows(D)!selected_protocol.ToString)
                    sAccountRef = ""
                    sAccountName = ""
                    If bIsAccount = True Then
                        sFromAccount = DT.Rows(D)!AccountID.ToString
                        sAccountRef = DT.Rows(D)!Ref1.ToString
                        sAccountName = DT.Rows(D)!AccountName.ToString
                    Else
                        sFromAccount = DT.Rows(D)!ContactAccountID.ToString
                        sAccountRef = DT.Rows(D)!Ref2.ToString
                        sAccountName = DT.Rows(D)!ContactAccountName.ToString
                    End If
                    MyListViewItem.SubItems.Add(sFromAccount)
                    MyListViewItem.SubItems.Add(sContactID)
                    MyListViewItem.SubItems.Add(sParentType)
                    MyListViewItem.SubItems.Add(sAccountName)
                    ' First and last name are joined with a space and not trimmed, so an account
                    ' row with no contact shows a single space.
                    MyListViewItem.SubItems.Add(DT.Rows(D)!first_name.ToString & " " & DT.Rows(D)!last_name.ToString)
                    MyListViewItem.SubItems.Add(ProtocolName)
                    MyListViewItem.SubItems.Add(modDataInAndOut.DateTimeFromAnything(DT.Rows(D)!date_entered.ToString, True, False, True, False, "MM/dd HH:mm"))
                Next
            End If
            ' The count is taken from lstHistory, not MyList, so it matches the rows just loaded
            ' only when lstHistory is the list passed in.
            lblListCount_History.Text = lstHistory.Items.Count
            bReturn = True
        Catch ex As Exception
            Debug.Print(ex.Message)
            ' False is returned here, but the Finally block still disposes the table first.
            Return False
        Finally
            DT.Dispose()
            DT = Nothing
        End Try
        Return bReturn
    End Function
    Private Sub lblPassword_Click(sender As Object, e As EventArgs) Handles lblPassword.Click
        ShowOrHidePassword(txtUserPassword)
    End Sub

    ''' <summary>
    ''' Maps a protocol display name from the history list to a SelectedProtocol value and selects
    ''' that item in cboUsing. A name not in the list leaves the current selection unchanged, and
    ''' any error is logged.
    ''' </summary>
    Private Sub TranslateSelectedProticol(sLastConnectedUsing As String)
        Try

            Select Case sLastConnectedUsing
                Case "AnyDesk"
                    SelectItemInComboBoxByValue(cboUsing, CInt(SelectedProtocol.AnyDesk))
                Case "FileZilla"
                    SelectItemInComboBoxByValue(cboUsing, SelectedProtocol.FileZilla)
                Case "GrEsxi"
                    SelectItemInComboBoxByValue(cboUsing, CInt(SelectedProtocol.GrEsxi))
                Case "GrMikro"
                    SelectItemInComboBoxByValue(cboUsing, CInt(SelectedProtocol.GrMikro))
                Case "None"
                    SelectItemInComboBoxByValue(cboUsing, SelectedProtocol.None)
                Case "Putty"
                    SelectItemInComboBoxByValue(cboUsing, CInt(SelectedProtocol.Putty))
                Case "RDP"
                    SelectItemInComboBoxByValue(cboUsing, CInt(SelectedProtocol.RemoteDesktop))
                Case "RustDesk"
                    SelectItemInComboBoxByValue(cboUsing, CInt(SelectedProtocol.RustDesk))
                Case "TeamV"
                    SelectItemInComboBoxByValue(cboUsing, CInt(SelectedProtocol.TeamViewer))
                Case "Uvnc"
                    SelectItemInComboBoxByValue(cboUsing, CInt(SelectedProtocol.UltraVNC))
                Case "vSphere"
                    SelectItemInComboBoxByValue(cboUsing, CInt(SelectedProtocol.vSphere))
                Case "Web"
                    SelectItemInComboBoxByValue(cboUsing, CInt(SelectedProtocol.WebBrowser))
                Case "WinBox"
                    SelectItemInComboBoxByValue(cboUsing, CInt(SelectedProtocol.Winbox))
            End Select
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TranslateSelectedProticol", ex.Message, Erl())
        End Try
    End Sub

    Private Sub lstHistory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstHistory.SelectedIndexChanged


    End Sub

    Private Sub lstHistory_Click(sender As Object, e As EventArgs) Handles lstHistory.Click

    End Sub

    ''' <summary>
    ''' Points the main lists at the record in the history row, then selects the protocol that was
    ''' used. For an account row it loads accounts, then that account's contacts, then shows the
    ''' account record. For a contact row it loads only contacts, with True as the third argument,
    ''' and shows the contact record. Each later step runs only when the load before it returns
    ''' True, and the protocol is set either way.
    ''' </summary>
    Private Sub lstHistory_DoubleClick(sender As Object, e As EventArgs) Handles lstHistory.DoubleClick
        Dim bIsAccount As Boolean
        If lstHistory.SelectedItems.Count > 0 Then
            ' The parent type sub-item holds "Accounts" for account rows, the same test
            ' LoadHistoryList uses.
            bIsAccount = (lstHistory.SelectedItems(0).SubItems(ListCol_History.AccountOrContact).Text = "Accounts")

            Dim sAccountID As String
            Dim sContactID As String
            Dim sProtocolName As String


            sAccountID = lstHistory.SelectedItems(0).SubItems(ListCol_History.AccountID).Text
            sContactID = lstHistory.SelectedItems(0).SubItems(ListCol_History.ContactID).Text
            sProtocolName = lstHistory.SelectedItems(0).SubItems(ListCol_History.Using_e).Text

            If bIsAccount Then
                If LoadList_Accounts(sAccountID, False) Then

                    If LoadList_Contacts(sAccountID, sContactID, False) Then
                        LoadSelectedRecord(lstAccounts)
                    End If
                End If
            Else
                If LoadList_Contacts(sAccountID, sContactID, True) Then
                    LoadSelectedRecord(lstContacts)
                End If
            End If
            TranslateSelectedProticol(sProtocolName)
        End If
    End Sub

    Private Sub lstHistory_KeyDown(sender As Object, e As KeyEventArgs) Handles lstHistory.KeyDown

    End Sub

    Private Sub LoadLayoutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadLayoutToolStripMenuItem.Click
        LoadLayout()
    End Sub

    Private Sub EditToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EditToolStripMenuItem1.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim vCurrentKey As Object
            ' The selected account's first-column text is the key. With no selection the index
            ' throws, and the error is only printed to debug output.
            vCurrentKey = lstAccounts.SelectedItems(0).Text
            ' After a successful edit, Wait(1) runs before the list is reloaded for this key. The
            ' row is then reselected by that key in column 0, whether or not the edit was saved.
            If frmEditSugarAccount.LoadTheForm(vCurrentKey, Me) Then
                Call Wait(1)
                LoadList_Accounts(vCurrentKey, False)
            End If
            ReselectListViewItem(lstAccounts, vCurrentKey, 0)
            My.Application.DoEvents()
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Does the same work as the Edit handler above, with the same edit form and reload steps.
    ''' </summary>
    Private Sub FullEditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FullEditToolStripMenuItem.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim vCurrentKey As Object
            vCurrentKey = lstAccounts.SelectedItems(0).Text
            If frmEditSugarAccount.LoadTheForm(vCurrentKey, Me) Then
                Call Wait(1)
                LoadList_Accounts(vCurrentKey, False)
            End If
            ReselectListViewItem(lstAccounts, vCurrentKey, 0)
            My.Application.DoEvents()
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ShowMiscellaneousToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowMiscellaneousToolStripMenuItem.Click
        If lstAccounts.SelectedItems.Count > 0 Then
            ' A new frmMisc instance is created on each click and given the selected account's
            ' first-column text.
            Dim frmMyMisc As New frmMisc
            frmMyMisc.LoadTheForm(Me, lstAccounts.SelectedItems(0).Text)
        End If

    End Sub


End Class
