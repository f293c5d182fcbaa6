' Drives the search-result lists and the account and contact lists of the remote-connection form.
' Keys in the search box load or hide the result lists, and picking a result loads the matching
' account or contact list and then hides the results. Choosing a record replaces the shared
' moRemote_Structure through LoadRemoteStructure and copies its fields into the address, user and
' password boxes for the connection type in cboUsing. It then fetches that record's ten newest
' connection-history rows, which are coloured by age and checked by AgreeToConnect before
' connecting. Errors go to the error log or debug output and are not raised.
Option Strict Off

#Region " Imports "

Imports MSTSCLib
Imports AxMSTSCLib
Imports CandyWrapper.CandyWrapper
Imports System.Net.Mail

#End Region

Partial Public Class frmRemote
    Inherits System.Windows.Forms.Form

#Region " Variables "
#End Region

#Region " Controls Declarations "
#End Region

#Region " Events "

#End Region


#Region " Search Lists "
    ''' <summary>
    ''' Enter loads the search-anything results, Escape hides every result list, and Down moves
    ''' focus into the results so the arrow keys keep working there. Handled plus SuppressKeyPress
    ''' keep the Enter and Escape keystrokes out of the textbox.
    ''' </summary>
    Private Sub txtSearchSomething_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchSomething.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                e.SuppressKeyPress = True
                ' Reformatting runs first so the list load reads the already reformatted search
                ' text.
                ReFormatSearchBoxForPhoneNumber()
                LoadSearchAnythigList()
            End If

            If e.KeyCode = Keys.Escape Then
                e.Handled = True
                e.SuppressKeyPress = True
                HideTheSearchLists()
            End If

            If e.KeyCode = Keys.Down Then
                lstSearchAnything.Focus()
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "txtSearchSomething_KeyDown", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Only the first selected row is used, and its column-0 text is the ID. Rows from
    ''' contact-based lists get their account ID through AccountIDFromContactID. The search-anything
    ''' list carries the contact ID in sub-item 1.
    ''' </summary>
    Private Function LoadAccountAndContactListsFromSelectedListview(ByRef MyListView As ListView) As Boolean
        LoadAccountAndContactListsFromSelectedListview = False
        Try
            If MyListView.SelectedItems.Count > 0 Then
                Dim sAccountID As String = ""
                Dim sContactID As String = ""
                ' Dispatch is by the control's Name string, so a renamed list matches no case and
                ' only has the result lists hidden.
                Select Case MyListView.Name
                    Case "lstSearchAnything"
                        sAccountID = MyListView.SelectedItems(0).Text
                        sContactID = MyListView.SelectedItems(0).SubItems(1).Text
                        If LoadList_Contacts(sAccountID, sContactID, True) Then
                            lstContacts.Focus()
                        End If
                    Case "lstSearchAccount"
                        sAccountID = MyListView.SelectedItems(0).Text
                        If LoadList_Accounts(sAccountID, True) Then
                            lstAccounts.Focus()
                            ' Account results load their connection details at once. Contact
                            ' results only focus lstContacts, and loading there waits for a
                            ' double-click or Enter.
                            LoadSelectedRecord(lstAccounts)
                        End If
                    Case "lstSearchReference"
                        sAccountID = MyListView.SelectedItems(0).Text
                        If LoadList_Accounts(sAccountID, True) Then
                            lstAccounts.Focus()
                            LoadSelectedRecord(lstAccounts)
                        End If
                    Case "lstSearchContact"
                        sContactID = MyListView.SelectedItems(0).Text
                        sAccountID = AccountIDFromContactID(sContactID)
                        If LoadList_Contacts(sAccountID, sContactID, True) Then
                            lstContacts.Focus()
                        End If
                    Case "lstHistory"
                        sContactID = MyListView.SelectedItems(0).Text
                        sAccountID = AccountIDFromContactID(sContactID)
                        If LoadList_Contacts(sAccountID, sContactID, True) Then
                            lstContacts.Focus()
                        End If
                End Select
                ' Runs for any selected row, whether or not the list load above succeeded.
                HideTheSearchLists()

            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadAccountAndContactListsFromSelectedListview", ex.Message, Erl)
        End Try
    End Function

    ''' <summary>
    ''' Empty handlers stay wired to their events and do nothing.
    ''' </summary>
    Private Sub lstSearchAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchAccount.Click
    End Sub

    Private Sub lstSearchAccount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchAccount.DoubleClick
        LoadAccountAndContactListsFromSelectedListview(lstSearchAccount)
    End Sub

    Private Sub lstSearchAccount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchAccount.GotFocus
    End Sub

    Private Sub lstSearchAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstSearchAccount.KeyDown
        SeachTextBoxOrList_KeyDown(lstSearchAccount, e)
    End Sub


    Private Sub lstSearchAccount_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchAccount.SelectedIndexChanged
    End Sub

    Private Sub lstSearchContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchContact.Click
    End Sub

    Private Sub lstSearchContact_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchContact.DoubleClick
        LoadAccountAndContactListsFromSelectedListview(lstSearchContact)
    End Sub

    Private Sub lstSearchContact_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstSearchContact.KeyDown
        SeachTextBoxOrList_KeyDown(lstSearchContact, e)
    End Sub


    Private Sub lstSearchContact_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchContact.SelectedIndexChanged
    End Sub
    Private Sub lstSearchReference_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchReference.Click
    End Sub

    Private Sub lstSearchReference_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchReference.DoubleClick
        LoadAccountAndContactListsFromSelectedListview(lstSearchReference)
    End Sub

    Private Sub lstSearchReference_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstSearchReference.KeyDown
        SeachTextBoxOrList_KeyDown(lstSearchReference, e)
    End Sub


    Private Sub lstSearchReference_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchReference.SelectedIndexChanged
    End Sub
    Private Sub lstSearchAnything_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchAnything.Click
    End Sub

    Private Sub lstSearchAnything_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchAnything.DoubleClick
        LoadAccountAndContactListsFromSelectedListview(lstSearchAnything)
        ' Runs the contact double-click handler so LoadSelectedRecord acts on whatever row
        ' lstContacts has selected after the load above.
        lstContacts_DoubleClick(Nothing, Nothing)
    End Sub

    Private Sub lstSearchAnything_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstSearchAnything.KeyDown
        SeachTextBoxOrList_KeyDown(lstSearchAnything, e)
    End Sub


    Private Sub lstSearchAnything_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchAnything.SelectedIndexChanged

    End Sub

    Private Sub MainToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainToolStripMenuItem.Click
        frmMain.Show()
    End Sub

    Private Sub cmdRefreashSearchBoxes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefreashSearchBoxes.Click
        ' Reloads the data tables that the search boxes are filled from.
        LoadAccountAndReferenceDataTables()
    End Sub
#End Region

#Region " Search List "
    Private Sub SplitContainerHistoryConnection_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainerHistoryConnection.SplitterMoved

    End Sub

    ''' <summary>
    ''' A new Remote_Structure is built from the first selected row's text. The record is treated as
    ''' an Account only when the list is named lstAccounts, and any other list counts as a Contact.
    ''' LoadLastConnected runs even when LoadRemoteStructure returns False.
    ''' </summary>
    Friend Function LoadSelectedRecord(ByRef MyList As ListView) As Boolean
        LoadSelectedRecord = False
        Try
            If MyList.SelectedItems.Count > 0 Then
                moRemote_Structure = New Remote_Structure
                moRemote_Structure.id = MyList.SelectedItems(0).Text
                If MyList.Name = "lstAccounts" Then
                    moRemote_Structure.AccountOfContact = AccountOfContact_e.Account
                Else
                    moRemote_Structure.AccountOfContact = AccountOfContact_e.Contact
                End If
                chkDomain.Enabled = (moRemote_Structure.AccountOfContact = AccountOfContact_e.Contact)
                If LoadRemoteStructure(moRemote_Structure) Then
                    ' cboUsing must be set before StructureToControls, because its text picks
                    ' which structure fields get copied.
                    cboUsing.Text = moRemote_Structure.defaultconnectiontype
                    StructureToControls()
                    ' This overrides any value StructureToControls set, so accounts always end
                    ' unchecked and contacts are checked only when UseAccountIP is set.
                    chkAccIP.Checked = False

                    If moRemote_Structure.AccountOfContact = AccountOfContact_e.Contact Then
                        If moRemote_Structure.UseAccountIP Then
                            chkAccIP.Checked = True
                        End If
                    End If
                    ' IIf returns Object, and Option Strict Off lets it be assigned to Text.
                    lblRemoteType.Text = IIf(moRemote_Structure.AccountOfContact = AccountOfContact_e.Account, "Account", "Contact")
                    lblRemoteName.Text = moRemote_Structure.Name
                End If
                LoadLastConnected()
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadSelectedRecord", ex.Message, Erl)
        End Try
    End Function

    ''' <summary>
    ''' When chkFreeze is checked the boxes keep what the user typed. The type name is compared in
    ''' lower case. Any unrecognised or empty type falls to the IP address, logon name and password,
    ''' and only that branch sets chkAccIP.
    ''' </summary>
    Private Sub StructureToControls()
        Try
            If chkFreeze.Checked Then
                Exit Sub
            End If
            Select Case cboUsing.Text.ToLower
                Case "ammyy"
                    txtAddress.Text = moRemote_Structure.rustdesk_id
                    txtUserName.Text = moRemote_Structure.ammyy_user
                    txtUserPassword.Text = moRemote_Structure.rustdesk_password
                Case "anydesk"
                    txtAddress.Text = moRemote_Structure.anydeskid
                    txtUserName.Text = ""
                    txtUserPassword.Text = moRemote_Structure.anydeskpassword
                Case "rustdesk"
                    txtAddress.Text = moRemote_Structure.rustdesk_id
                    txtUserName.Text = ""
                    txtUserPassword.Text = moRemote_Structure.rustdesk_password
                Case "teamviewer"
                    txtAddress.Text = moRemote_Structure.teamviewer_id
                    txtUserName.Text = ""
                    txtUserPassword.Text = moRemote_Structure.teamviewer_password
                Case Else
                    txtAddress.Text = moRemote_Structure.internet_ip_address
                    txtUserName.Text = moRemote_Structure.logon_name
                    txtUserPassword.Text = moRemote_Structure.logon_password
                    chkAccIP.Checked = moRemote_Structure.UseAccountIP
            End Select
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "StructureToControls", ex.Message, Erl)
        End Try
    End Sub

    Private Sub lstContacts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstContacts.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Fills the dial menu entries from the selected account's phone and the selected contact's
    ''' phone. When there is a contact extension, " ext " and the extension are appended, so phone
    ''' 5551234 with extension 12 shows "Account: 5551234 ext 12". With no account selected, the
    ''' account entry keeps its earlier text and visibility.
    ''' </summary>
    Private Sub lstContacts_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstContacts.MouseUp
        Try
            If lstAccounts.SelectedItems.Count > 0 Then
                If lstAccounts.SelectedItems(0).SubItems(ListCol_Account.Phone).Text.Trim = "" Then
                    DialUsingAccount.Visible = False
                Else
                    Dim extension As String = If(lstContacts.SelectedItems.Count > 0, lstContacts.SelectedItems(0).SubItems(ListCol_Contact.Extension).Text, "")
                    If extension.Trim <> "" Then
                        extension = " ext " & extension
                    End If
                    DialUsingAccount.Visible = True
                    DialUsingAccount.Text = "Account: " & lstAccounts.SelectedItems(0).SubItems(ListCol_Account.Phone).Text & extension
                    ' Compares only the first three characters of the phone text with "450".
                    AskAgainToolStripMenuItem1.Visible = (lstAccounts.SelectedItems(0).SubItems(ListCol_Account.Phone).Text.Substring(0, 3) = "450")
                End If
            End If
            If lstContacts.SelectedItems.Count > 0 Then
                If lstContacts.SelectedItems(0).SubItems(ListCol_Contact.Phone).Text.Trim = "" Then
                    DialUsingCell.Visible = False
                Else
                    DialUsingCell.Visible = True
                    DialUsingCell.Text = "Cell Phone: " & lstContacts.SelectedItems(0).SubItems(ListCol_Contact.Phone).Text
                    AskAgainToolStripMenuItem.Visible = (lstContacts.SelectedItems(0).SubItems(ListCol_Contact.Phone).Text.Substring(0, 3) = "450")
                End If
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "lstContacts_MouseUp", ex.Message, Erl)
        End Try

    End Sub
    Private Sub lstContacts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstContacts.Click

    End Sub

    ''' <summary>
    ''' Double-click and Enter do the same thing: load the record's connection details and bold the
    ''' chosen row.
    ''' </summary>
    Private Sub lstContacts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstContacts.DoubleClick
        LoadSelectedRecord(lstContacts)
        ListViewBoldMyRow(sender)
    End Sub
    Private Sub lstContacts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstContacts.KeyDown
        If e.KeyCode = Keys.Enter Then
            LoadSelectedRecord(lstContacts)
            ListViewBoldMyRow(sender)
        End If
    End Sub
#End Region

#Region " Controls "

    Private Sub ToolStripStatusLabel5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel5.Click

    End Sub
    Private Sub TimerTime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerTime.Tick
        ' Shows the day name, then year, abbreviated month and day, then 24-hour time. The user
        ' label shows "NA" while no user name is set.
        lblTime.Text = Format(Now, "ddd, yyyy-MMM-dd HH:mm:ss")
        If gsSugarUserName <> "" Then
            lblUserName.Text = gsSugarUserName
        Else
            lblUserName.Text = "NA"
        End If
    End Sub
#End Region

#Region " Last Connected "
    ''' <summary>
    ''' Fetches up to ten history rows whose parent_id equals the given ID, joined to users for the
    ''' user name. Backslashes are doubled before single quotes are doubled, so O'Ne\ becomes
    ''' O''Ne\\ in the SQL text. The list is cleared first, so a failure leaves it empty or partly
    ''' filled, and the error is only debug-printed.
    ''' </summary>
    Private Sub AddLastConnectedFromSugar(ByVal sAccountID As String)
        Dim oDataTable As New DataTable
        Try
            lstLastConnected.Items.Clear()
            ' Sorting is switched off while filling so rows stay in insert order until the final
            ' sort.
            lstLastConnected.Sorting = SortOrder.None

            Dim sSQLCmd As String = ""
            sSQLCmd = sSQLCmd & " SELECT `gr_connection_history`.`id`, `gr_connection_history`.`date_entered` AS `DateAndTime`, `users`.`user_name` AS `UserName`, `gr_connection_history`.`selected_protocol` AS `ConnectingWith` "
            sSQLCmd = sSQLCmd & " FROM `sugarcrm`.`gr_connection_history`  "
            sSQLCmd = sSQLCmd & " INNER JOIN `sugarcrm`.`users` ON (`gr_connection_history`.`assigned_user_id` = `users`.`id`) "
            sSQLCmd = sSQLCmd & " WHERE (`gr_connection_history`.`parent_id` = '" & Replace(Replace(sAccountID, "\", "\\"), "'", "''") & "') "
            sSQLCmd = sSQLCmd & " ORDER BY `DateAndTime` DESC LIMIT 10 "

            oDataTable = RESTBigGet(sSQLCmd)
            If oDataTable.Rows.Count > 0 Then
                For iRow As Integer = 0 To oDataTable.Rows.Count - 1
                    Dim oListItem As ListViewItem = lstLastConnected.Items.Add(oDataTable.Rows(iRow).Item("id").ToString)
                    oListItem.SubItems.Add(DateTimeFromAnything(oDataTable.Rows(iRow).Item("DateAndTime"), True, False, True, False, ""))
                    oListItem.SubItems.Add(oDataTable.Rows(iRow).Item("UserName").ToString)
                    ' The stored protocol value is turned into a protocol number and then into its
                    ' display name.
                    oListItem.SubItems.Add(NameOfProtocol(modProgram.ProtocolNumberFromSugar(oDataTable.Rows(iRow).Item("ConnectingWith").ToString)))
                    MakeRowRedIfLessThan30Minutes(oListItem)
                Next
            End If
            ' Forces a descending sort on the date column, so row 0 is the newest, which
            ' AgreeToConnect relies on.
            SortMyListViewForceDesc(lstLastConnected, 1)
        Catch exc As Exception
            Debug.Print(exc.Message)
        Finally
            oDataTable.Dispose()
            oDataTable = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Parses the displayed date text back into a Date through Option Strict Off conversion. Rows
    ''' under 30 minutes old turn pink, under 60 yellow, and older rows get the window colour. For
    ''' example, 45 minutes gives yellow. Text that will not parse throws, is debug-printed, and
    ''' leaves the colour unchanged.
    ''' </summary>
    Private Sub MakeRowRedIfLessThan30Minutes(ByVal MyListViewItem As ListViewItem)

        Try
            Dim dtFromList As Date = MyListViewItem.SubItems(1).Text

            ' DateDiff with Minute counts the minute boundaries crossed, not full elapsed minutes.
            Dim Elapsed As Long = DateDiff(DateInterval.Minute, dtFromList, Now)
            If Elapsed < 30 Then
                MyListViewItem.BackColor = Color.LightPink
            Else
                If Elapsed < 60 Then
                    MyListViewItem.BackColor = Color.Yellow
                Else
                    MyListViewItem.BackColor = SystemColors.Window
                End If
            End If
        Catch exc As Exception
            Debug.Print(exc.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the selected row of the list that matches the structure's type. With nothing selected,
    ''' the history list is left as it was rather than cleared.
    ''' </summary>
    Private Sub LoadLastConnected()
        Try
            If moRemote_Structure.AccountOfContact = AccountOfContact_e.Account Then
                If lstAccounts.SelectedItems.Count > 0 Then
                    AddLastConnectedFromSugar(lstAccounts.SelectedItems(0).Text)
                Else
                    Exit Sub
                End If
            Else
                If lstContacts.SelectedItems.Count > 0 Then
                    AddLastConnectedFromSugar(lstContacts.SelectedItems(0).Text)
                Else
                    Exit Sub
                End If
            End If
        Catch exc As Exception
            Debug.Print(exc.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only row 0, the newest entry, is examined. An empty list or a newest entry by gsUserName
    ''' allows the connection. Another user's entry 30 or more minutes old also allows it. A newer
    ''' one asks Yes/No, for example "connected there 12 minutes ago". Any exception returns False
    ''' and blocks the connection.
    ''' </summary>
    Private Function AgreeToConnect() As Boolean
        AgreeToConnect = True
        Try
            If lstLastConnected.Items.Count > 0 Then
                Dim sName As String = lstLastConnected.Items(0).SubItems(2).Text
                If sName = gsUserName Then
                    AgreeToConnect = True
                    Exit Function
                End If
                Dim dtFromList As Date = lstLastConnected.Items(0).SubItems(1).Text
                Dim Elapsed As Long = DateDiff(DateInterval.Minute, dtFromList, Now)
                If Elapsed < 30 Then
                    Dim sMess As String
                    sMess = ""
                    sMess = sMess & sName & " connected there " & Elapsed & " minutes ago." & vbCrLf
                    sMess = sMess & "Are you sur you can connect there? " & vbCrLf
                    If MsgBox(sMess, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        AgreeToConnect = True
                    Else
                        AgreeToConnect = False
                    End If

                End If
            Else
                AgreeToConnect = True
            End If
        Catch exc As Exception
            Debug.Print(exc.Message)
            AgreeToConnect = False
        End Try

    End Function

#End Region

End Class
