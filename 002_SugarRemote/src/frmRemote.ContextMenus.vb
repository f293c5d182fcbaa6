' Handles the remote form's context-menu and main-menu commands. Most of them read the first
' selected row of the accounts or contacts ListView and act on it: dialing through
' DialMyNumberFromAnyWhere, copying a cell to the clipboard, opening an editor or list form, or
' starting an outside program. Cell positions come from the ListCol_Account and ListCol_Contact
' indices, so the ListView column order must match them. Several contact actions also read the
' selected account row, so both selections must exist. The contact filter rebuilds lstContacts
' from the master list moContactList, and clearing the filter reloads contacts for the selected
' account.
Imports System.IO

Partial Public Class frmRemote
    Inherits Form

#Region "ContextMenuItems_Accounts"

    ''' <summary>
    ''' Shared by two menu items. sender.ToString() on a menu item gives its caption, so the last
    ''' argument is True only when the clicked item's caption is exactly "Ask Again". The account
    ''' row's column-0 text is passed as the account key and the literal "NULL" stands in the
    ''' contact slot, because no contact is involved. With no account selected, nothing happens.
    ''' </summary>
    Private Sub RcCallAccount_Click(sender As Object, e As EventArgs) Handles RcCallAccount.Click, AskAgainToolStripMenuItem2.Click
        ' get details
        ' send to modPhone
        Try
            Dim sAccountName As String
            Dim PhoneNumber As String

            If lstAccounts.SelectedItems.Count > 0 Then
                sAccountName = lstAccounts.SelectedItems(0).SubItems(ListCol_Account.Name).Text
                PhoneNumber = lstAccounts.SelectedItems(0).SubItems(ListCol_Account.Phone).Text
                ' The form is left unchanged whether the dial reports success or failure; any
                ' exception is logged with this method's name.
                If DialMyNumberFromAnyWhere(sAccountName, PhoneNumber, False, lstAccounts.SelectedItems(0).Text, "NULL", (sender.ToString() = "Ask Again")) Then
                    ' success
                Else
                    ' failed
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RcCallAccount_Click", ex.Message, Erl)
        Finally
        End Try

    End Sub

    Private Sub SelectPhoneToDialToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectPhoneToDialToolStripMenuItem.Click
        If lstAccounts.SelectedItems.Count > 0 Then
            ' Passes the selected account's ID cell text to the phone-number form. The call-log
            ' items below pass 0 instead.
            frmPhoneNumbers.LoadTheForm(lstAccounts.SelectedItems(0).SubItems(ListCol_Account.ID).Text)
        End If
    End Sub

    ''' <summary>
    ''' Opens the contact editor, either blank (bNew) or for the selected contact. An account must
    ''' be selected in both cases, and a contact must also be selected when editing. Otherwise the
    ''' SelectedItems(0) access throws and the error is logged with no form shown.
    ''' </summary>
    Private Sub EditContact(Optional bNew As Boolean = False)
        Try
            ' edit or add
            Dim sID As Object
            If bNew Then
                ' An empty ID tells the editor and the later reselect step that this is a new
                ' record.
                sID = ""
            Else
                sID = lstContacts.SelectedItems(0).Text
            End If
            Dim sAccountID As Object = lstAccounts.SelectedItems(0).SubItems(ListCol_Account.ID).Text
            Dim sWorkingOn As Object = lstAccounts.SelectedItems(0).SubItems(ListCol_Account.Name).Text
            ' The list is refreshed only when the editor returns True. The pause comes first, then
            ' the reload for the same account, then the reselect of the edited row by matching sID
            ' against column 0.
            If frmEditContact.LoadTheForm(sID, sAccountID, sWorkingOn) Then
                ' reload list
                Wait(1)
                LoadList_Contacts(sAccountID, sID, False)
                ReselectListViewItem(lstContacts, sID, 0)
            Else
                ' nothing
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "EditContact", ex.Message, Erl)
        Finally

        End Try
    End Sub

    Private Sub AddNewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddNewToolStripMenuItem.Click
        EditContact(True)
    End Sub

    Private Sub EditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditToolStripMenuItem.Click
        EditContact()
    End Sub

    Private Sub mnuEmailThisContact_Click(sender As Object, e As EventArgs) Handles mnuEmailThisContact.Click
        Try
            If lstContacts.SelectedItems.Count > 0 Then

                ' Starts a process from a mailto: URI built from the contact's Email cell. A blank
                ' cell still yields the bare "mailto:".
                System.Diagnostics.Process.Start(String.Format("mailto:{0}", lstContacts.SelectedItems(0).SubItems(ListCol_Contact.Email).Text))
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "mnuEmailThisContact_Click", ex.Message, Erl)
        Finally
        End Try
    End Sub

    Private Sub mnuCopyFullName_Click(sender As Object, e As EventArgs) Handles mnuCopyFullName.Click
        Try
            If lstContacts.SelectedItems.Count > 0 Then
                ' Joins first and last name with a space and trims the result, so a missing first
                ' or last name leaves no stray space. Clipboard.SetText rejects an empty string,
                ' so a contact with both names blank raises an exception, which is logged.
                Clipboard.SetText((lstContacts.SelectedItems(0).SubItems(ListCol_Contact.FirstName).Text & " " & lstContacts.SelectedItems(0).SubItems(ListCol_Contact.LastName).Text).Trim())
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "mnuCopyFullName_Click", ex.Message, Erl)
        Finally
        End Try
    End Sub

    Private Sub mnuCopyAnyDeskID_Click(sender As Object, e As EventArgs) Handles mnuCopyAnyDeskID.Click

        Try
            If lstContacts.SelectedItems.Count > 0 Then
                ' The copy handlers from here on trim the cell before copying. A blank cell makes
                ' Clipboard.SetText throw, and the empty Catch absorbs it, so the clipboard keeps
                ' its old content.
                Clipboard.SetText(lstContacts.SelectedItems(0).SubItems(ListCol_Contact.Anydesk).Text.Trim())
            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub

    Private Sub mnuCopyIpAddress_Click(sender As Object, e As EventArgs) Handles mnuCopyIpAddress.Click
        Try
            If lstContacts.SelectedItems.Count > 0 Then
                Clipboard.SetText(lstContacts.SelectedItems(0).SubItems(ListCol_Contact.IP).Text.Trim())
            End If
        Catch ex As Exception

        Finally

        End Try
    End Sub

    Private Sub mnuCopyEmailAddress_Click(sender As Object, e As EventArgs) Handles mnuCopyEmailAddress.Click
        Try
            If lstContacts.SelectedItems.Count > 0 Then
                Clipboard.SetText(lstContacts.SelectedItems(0).SubItems(ListCol_Contact.Email).Text.Trim())
            End If
        Catch ex As Exception
        Finally

        End Try
    End Sub

    Private Sub mnuCopyUserName_Click(sender As Object, e As EventArgs) Handles mnuCopyUserName.Click
        Try
            If lstContacts.SelectedItems.Count > 0 Then
                Clipboard.SetText(lstContacts.SelectedItems(0).SubItems(ListCol_Contact.UserName).Text.Trim())
            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Also fires for the Ask Again item, whose caption sets the last argument to True. Dials the
    ''' contact's own phone with the first name as the label, and passes True as the third argument.
    ''' The account row text is read too, so an account must also be selected or the error is
    ''' logged.
    ''' </summary>
    Private Sub DialUsingCell_Click(sender As Object, e As EventArgs) Handles DialUsingCell.Click, AskAgainToolStripMenuItem.Click
        Try
            Dim sLoadName As String
            Dim sPhoneNumber As String

            If lstContacts.SelectedItems.Count > 0 Then
                sLoadName = lstContacts.SelectedItems(0).SubItems(ListCol_Contact.FirstName).Text
                sPhoneNumber = lstContacts.SelectedItems(0).SubItems(ListCol_Contact.Phone).Text
                If DialMyNumberFromAnyWhere(sLoadName, sPhoneNumber, True, lstAccounts.SelectedItems(0).Text, lstContacts.SelectedItems(0).Text, (sender.ToString() = "Ask Again")) Then
                Else
                    'failed
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DialUsingCell_Click", ex.Message, Erl)
        Finally

        End Try
    End Sub

    Private Sub AskAgainToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AskAgainToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Dials the account's main number rather than the contact's. When the contact has an
    ''' extension, the extension is appended after three commas, which dialing strings
    ''' conventionally treat as pauses.
    ''' </summary>
    Private Sub DialUsingAccount_Click(sender As Object, e As EventArgs) Handles DialUsingAccount.Click
        Try
            Dim sLoadName As String
            Dim sPhoneNumber As String
            Dim sExtension As String
            Dim bHasExtension As Boolean
            Dim sDialString As String
            If lstContacts.SelectedItems.Count > 0 Then
                ' The label is "First, Last". A contact with an empty first name gives ", Last".
                sLoadName = lstContacts.SelectedItems(0).SubItems(ListCol_Contact.FirstName).Text & ", " & lstContacts.SelectedItems(0).SubItems(ListCol_Contact.LastName).Text
                sPhoneNumber = lstAccounts.SelectedItems(0).SubItems(ListCol_Account.Phone).Text
                sExtension = lstContacts.SelectedItems(0).SubItems(ListCol_Contact.Extension).Text
                bHasExtension = (Not sExtension.Trim() = "")  ' so we don't add twice
                ' Example: account phone "555 123 4567" with extension "204" gives "555 123
                ' 4567,,,204". A blank or all-space extension leaves the phone unchanged, and
                ' bHasExtension is then False.
                sDialString = sPhoneNumber & IIf(Not sExtension.Trim() = "", ",,," & sExtension, "")
                ' Unlike the handlers above, an exception here, such as no account being selected,
                ' is swallowed without logging.
                If DialMyNumberFromAnyWhere(sLoadName, sDialString, bHasExtension, lstAccounts.SelectedItems(0).Text, lstContacts.SelectedItems(0).Text, (sender.ToString() = "Ask Again")) Then
                Else
                    'failed
                End If
            End If

        Catch ex As Exception
        Finally

        End Try
    End Sub

    Private Sub AskAgainToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AskAgainToolStripMenuItem1.Click
        ' The contact-list dial helper gets the whole ListView plus the caption-derived Ask Again
        ' flag.
        DialPhoneFromContactList(lstContacts, (sender.ToString() = "Ask Again"))
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingsToolStripMenuItem.Click
        ' Settings opens modally. The other forms below open modeless through their default
        ' instances, and BringToFront raises an already-open window above this one.
        frmSettings.ShowDialog()
    End Sub

    Private Sub chkDomain_CheckedChanged(sender As Object, e As EventArgs) Handles chkDomain.CheckedChanged
        CheckBoxToGreen(sender)
    End Sub

    Private Sub mnuCopyPhoneNumber_Click(sender As Object, e As EventArgs) Handles mnuCopyPhoneNumber.Click
        Try
            If lstContacts.SelectedItems.Count > 0 Then
                Clipboard.SetText(lstContacts.SelectedItems(0).SubItems(ListCol_Contact.Phone).Text.Trim())
            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Members take their default values 0 through 9 in declaration order.
    ''' </summary>
    Private Enum CopyToClipboard_e
        Extension_
        Phone_
        Email_User
        Email_Password
        Email_Address
        IP_
        Notes_
        AnyDesk_
        Name_
        Tab_Delimited
    End Enum

    ''' <summary>
    ''' Copies one cell of the first selected row. The column is chosen by the enum member and by
    ''' the list's Name property, and the column numbers are fixed here rather than taken from the
    ''' ListCol indices. Example: AnyDesk_ copies column 5 for "lstAccounts" and column 8 for any
    ''' other list. Name_ copies directly inside the Select and sets bNAME, so the copy at the end
    ''' is skipped.
    ''' </summary>
    Private Sub CopyToClipBoard(ByRef MyList As ListView, WhatToCopy As CopyToClipboard_e)
        Try
            Dim i As Integer = 0
            Dim bNAME As Boolean = False
            If MyList.SelectedItems.Count > 0 Then
                Select Case WhatToCopy
                    Case CopyToClipboard_e.AnyDesk_
                        If MyList.Name = "lstAccounts" Then
                            i = 5
                        Else
                            i = 8
                        End If

                    Case CopyToClipboard_e.Email_Address
                        If MyList.Name = "lstAccounts" Then
                            bNAME = True
                        Else
                            i = 4
                        End If
                    Case CopyToClipboard_e.Email_Password
                        If MyList.Name = "lstAccounts" Then
                            bNAME = True
                        Else
                            i = 4
                        End If
                    ' Cases with no body leave i at 0, so the final step copies the row's column-0
                    ' text.
                    Case CopyToClipboard_e.Email_User
                    Case CopyToClipboard_e.Extension_
                    Case CopyToClipboard_e.IP_
                    Case CopyToClipboard_e.Name_
                        bNAME = True
                        If MyList.Name = "lstAccounts" Then
                            Clipboard.SetText(MyList.SelectedItems(0).SubItems(2).Text)
                        Else
                            ' For non-account lists the name is column 2 and column 3 joined with
                            ' a space, trimmed as in mnuCopyFullName.
                            Clipboard.SetText((MyList.SelectedItems(0).SubItems(2).Text & " " & MyList.SelectedItems(0).SubItems(3).Text).Trim())
                        End If
                    Case CopyToClipboard_e.Notes_
                    Case CopyToClipboard_e.Phone_
                    Case CopyToClipboard_e.Tab_Delimited
                End Select
            End If
            ' bNAME means either the copy already happened (Name_) or nothing is copied
            ' (Email_Address or Email_Password on the accounts list).
            If bNAME Then
                ' name
            Else
                ' This step runs even when no row is selected. The indexing then throws, and the
                ' empty Catch ends the call quietly.
                Clipboard.SetText(MyList.SelectedItems(0).SubItems(i).Text.Trim())
            End If

        Catch ex As Exception

        Finally

        End Try
    End Sub

    Private Sub mnuCopyUserPassword_Click(sender As Object, e As EventArgs) Handles mnuCopyUserPassword.Click
        Try
            If lstContacts.SelectedItems.Count > 0 Then
                ' The password is copied as stored, without Trim, so any leading or trailing
                ' spaces stay.
                Clipboard.SetText(lstContacts.SelectedItems(0).SubItems(ListCol_Contact.UserPassword).Text)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "mnuCopyUserPassword_Click", ex.Message, Erl)
        Finally
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Any of the three main lists gaining focus hides the search result lists.
    ''' </summary>
    Private Sub lstAccounts_GotFocus(sender As Object, e As EventArgs) Handles lstAccounts.GotFocus
        HideTheSearchLists()
    End Sub

    Private Sub lstContacts_GotFocus(sender As Object, e As EventArgs) Handles lstContacts.GotFocus
        HideTheSearchLists()
    End Sub

    Private Sub lstHistory_GotFocus(sender As Object, e As EventArgs) Handles lstHistory.GotFocus
        HideTheSearchLists()
    End Sub

    Private Sub mnuCallLog_Click(sender As Object, e As EventArgs) Handles mnuCallLog.Click
        ' show the call log
        frmPhoneNumbers.LoadTheForm(0)
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        ' show the call log
        frmPhoneNumbers.LoadTheForm(0)
    End Sub

    Private Sub AnyDeskToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnyDeskToolStripMenuItem.Click
        frmAnyDeskList.Show()
        frmAnyDeskList.BringToFront()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        frmAnyDeskList.Show()
        frmAnyDeskList.BringToFront()
    End Sub

    Private Sub KnowledgeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KnowledgeToolStripMenuItem.Click
        frmKnowledgeList.LoadTheForm("", Me)
        frmKnowledgeList.BringToFront()
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        frmKnowledgeList.LoadTheForm("", Me)
        frmKnowledgeList.BringToFront()
    End Sub

    ''' <summary>
    ''' The picture box is raised in z-order before its visibility changes, so when shown it sits
    ''' over the lists instead of behind them.
    ''' </summary>
    Private Sub ShowHourGlass(DoShow As Boolean)
        PictureBoxHourGlass.BringToFront()
        PictureBoxHourGlass.Visible = DoShow
    End Sub

    Private Sub MikrotikToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MikrotikToolStripMenuItem.Click
        OpenMikrotikMe()
    End Sub

    Private Sub CustomizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CustomizeToolStripMenuItem.Click
        frmCases.Show()
        frmCases.BringToFront()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptionsToolStripMenuItem.Click
        frmMisc.Show()
        frmMisc.BringToFront()
    End Sub

    Private Sub TasksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TasksToolStripMenuItem.Click
        frmTasks.Show()
        frmTasks.BringToFront()
    End Sub

    Private Sub CreateDesktopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateDesktopToolStripMenuItem.Click
        Dim sExe As String
        Dim sPar As String
        ' The shortcut targets this program's own executable in its install folder.
        sExe = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe"
        ' Arguments start with a space and carry the current global user name and ID, so the
        ' shortcut starts the program already tied to this user.
        sPar = " UserName=" & gsSugarUserName & " UserID=" & gsUserID
        CreateDesktopShortcut(sExe, sPar, My.Application.Info.AssemblyName & " Auto")
    End Sub

    ''' <summary>
    ''' Rebuilds lstContacts from the unfiltered moContactList. A row is kept when any column's
    ''' text, trimmed and upper-cased, contains the trimmed and upper-cased filter text. Example:
    ''' filter "smi" matches a row whose last name is "Smith". An empty filter matches every row,
    ''' because Contains("") is True. The function returns False in every path.
    ''' </summary>
    Private Function FilterContactList() As Boolean
        Dim bRET As Boolean = False
        Try
            lstContacts.Items.Clear()
            For Each liItem As ListViewItem In moContactList.Items
                For l = 0 To moContactList.Columns.Count - 1
                    If liItem.SubItems(l).Text.ToUpper.Trim.Contains(txtContactFilter.Text.Trim.ToUpper) Then
                        ' Each row is added at most once: Exit For stops at its first matching
                        ' column. A clone is added because a ListViewItem can belong to only one
                        ' ListView, and the original stays in moContactList.
                        lstContacts.Items.Add(liItem.Clone)
                        Exit For
                    End If
                Next
            Next
            ' The count label is rewritten after each filter run, so it shows the filtered count
            ' rather than the total.
            lblListCount_Contacts.Text = lstContacts.Items.Count
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "FilterContactList", ex.Message, Erl)
        Finally

        End Try

        Return bRET
    End Function

    Private Sub txtContactFilter_Click(sender As Object, e As EventArgs) Handles txtContactFilter.Click

    End Sub

    ''' <summary>
    ''' Enter runs the filter. Suppressing the key stops the text box from beeping or taking the
    ''' keystroke.
    ''' </summary>
    Private Sub txtContactFilter_KeyDown(sender As Object, e As KeyEventArgs) Handles txtContactFilter.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            e.Handled = True
            FilterContactList()
        End If
    End Sub

    Private Sub cmdContact_Filter_Click(sender As Object, e As EventArgs) Handles cmdContact_Filter.Click
        FilterContactList()
    End Sub

    ''' <summary>
    ''' Empties the filter box and reloads contacts from the data source for the selected account,
    ''' with no preselected contact. With no account selected, the reload throws and the list is
    ''' left empty.
    ''' </summary>
    Private Sub ClearFilterContacts()
        Try
            txtContactFilter.Text = ""
            lstContacts.Items.Clear()
            LoadList_Contacts(lstAccounts.SelectedItems(0).SubItems(ListCol_Account.ID).Text, "", False)
        Catch ex As Exception

        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Spaces out a plain 10-character numeric entry, e.g. "5551234567" becomes "555 123 4567". The
    ''' result is 12 characters long, so a second call leaves it unchanged.
    ''' </summary>
    Private Sub ReFormatSearchBoxForPhoneNumber()
        ' if it is a phone number, give the spaces
        Try
            If txtSearchSomething.Text.Length = 10 Then
                If IsNumeric(txtSearchSomething.Text) Then
                    txtSearchSomething.Text = txtSearchSomething.Text.Substring(0, 3) & " " & txtSearchSomething.Text.Substring(3, 3) & " " & txtSearchSomething.Text.Substring(6)
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ReFormatSearchBoxForPhoneNumber", ex.Message, Erl)
        Finally
        End Try
    End Sub

    Private Sub cmdContact_Clear_Click(sender As Object, e As EventArgs) Handles cmdContact_Clear.Click
        ClearFilterContacts()
    End Sub

    Private Sub AskAgainToolStripMenuItem_DragOver(sender As Object, e As DragEventArgs) Handles AskAgainToolStripMenuItem.DragOver

    End Sub

    Private Sub ExternalAppsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExternalAppsToolStripMenuItem.Click

    End Sub

    Private Sub AnyDeskToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AnyDeskToolStripMenuItem1.Click
        Try
            ' Starts whatever path the global setting holds. An empty or wrong path throws from
            ' Process.Start and is logged.
            System.Diagnostics.Process.Start(gsAnyDeskPath)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "AnyDeskToolStripMenuItem1_Click", ex.Message, Erl)
        Finally
        End Try
    End Sub

    Private Sub FileZillaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FileZillaToolStripMenuItem.Click
        Try
            ' Launches the path in gsAmmyyPath, whatever this menu item's name suggests.
            System.Diagnostics.Process.Start(gsAmmyyPath)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "FileZillaToolStripMenuItem_Click", ex.Message, Erl)
        Finally
        End Try
    End Sub

    Private Sub GREsxiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GREsxiToolStripMenuItem.Click
        Try
            Dim sApp As String = "C:\Zaldatia\GR-ESXi\GR-Esxi.exe"
            ' Runs the fixed executable path through RunThisElevated; the three False flags are
            ' passed as they are.
            RunThisElevated(sApp, "", False, False, False)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "GREsxiToolStripMenuItem_Click", ex.Message, Erl)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Probes two fixed paths in order and starts the first that exists. If neither exists, nothing
    ''' happens and nothing is logged.
    ''' </summary>
    Private Sub GRMikroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GRMikroToolStripMenuItem.Click
        Try
            Dim bYes As Boolean = False
            Dim sPath As String = "D:\Users\DevUser\Documents\VB_Projects\GR-Mikro\GR-Mikro\bin\Debug\GR-Mikro.exe"
            If System.IO.File.Exists(sPath) Then
                bYes = True
            Else
                sPath = "c:\zaldatia\GR-Mikro\GR-Mikro.exe"
                If System.IO.File.Exists(sPath) Then
                    bYes = True
                End If
            End If
            If bYes Then
                System.Diagnostics.Process.Start(sPath)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "GRMikroToolStripMenuItem_Click", ex.Message, Erl)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Probes the program's own folder first, then two fixed install folders, and starts the first
    ''' existing executable. When none is found, the click does nothing and logs nothing.
    ''' </summary>
    Private Sub PuttyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PuttyToolStripMenuItem.Click
        Try
            Dim bYes As Boolean = False
            Dim sPath As String = My.Application.Info.DirectoryPath & "\putty.exe"
            If System.IO.File.Exists(sPath) Then
                bYes = True
            Else
                sPath = "c:\zaldatia\putty\putty.exe"
                If System.IO.File.Exists(sPath) Then
                    bYes = True
                Else
                    sPath = "c:\program files (x86)\putty\putty.exe"
                    If System.IO.File.Exists(sPath) Then
                        bYes = True
                    End If
                End If
            End If
            If bYes Then
                System.Diagnostics.Process.Start(sPath)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "PuttyToolStripMenuItem_Click", ex.Message, Erl)
        Finally
        End Try
    End Sub

    Private Sub RemoteDesktopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoteDesktopToolStripMenuItem.Click
        Try
            ' Expects rdp.exe beside this program's executable. If it is missing, Process.Start
            ' throws and the error is logged.
            System.Diagnostics.Process.Start(IO.Path.Combine(My.Application.Info.DirectoryPath, "rdp.exe"))
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RemoteDesktopToolStripMenuItem_Click", ex.Message, Erl)
        Finally
        End Try
    End Sub

    Private Sub RustDeskToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RustDeskToolStripMenuItem.Click
        Try
            Dim sPath As String
            ' The executable path comes from AppPathFromRegistry with the two given keys. Any
            ' lookup or start failure is logged.
            sPath = AppPathFromRegistry("rustdesk", ".rustdesk")
            System.Diagnostics.Process.Start(sPath)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RustDeskToolStripMenuItem_Click", ex.Message, Erl)
        Finally
        End Try
    End Sub

    Private Sub TeamViewerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TeamViewerToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start(gsTeamViewerPath)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TeamViewerToolStripMenuItem_Click", ex.Message, Erl)
        Finally
        End Try
    End Sub

    Private Sub UVNCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UVNCToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start(gsUltraVNCPath)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "UVNCToolStripMenuItem_Click", ex.Message, Erl)
        Finally
        End Try
    End Sub

    Private Sub VSphereToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VSphereToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start(gsvSpherePath)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "VSphereToolStripMenuItem_Click", ex.Message, Erl)
        Finally
        End Try
    End Sub

    Private Sub WebBrowserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WebBrowserToolStripMenuItem.Click
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()
    End Sub

    ''' <summary>
    ''' Same probe order as the other launchers: the program folder first, then one fixed folder. A
    ''' missing file silently does nothing.
    ''' </summary>
    Private Sub WinboxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WinboxToolStripMenuItem.Click
        Try
            Dim bYes As Boolean = False
            Dim sPath As String = My.Application.Info.DirectoryPath & "\winbox.exe"
            If System.IO.File.Exists(sPath) Then
                bYes = True
            Else
                sPath = "c:\zaldatia\winbox\winbox.exe"
                If System.IO.File.Exists(sPath) Then
                    bYes = True
                End If
            End If
            If bYes Then
                System.Diagnostics.Process.Start(sPath)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "WinboxToolStripMenuItem_Click", ex.Message, Erl)
        Finally
        End Try
    End Sub

End Class
