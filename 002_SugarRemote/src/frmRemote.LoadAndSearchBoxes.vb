Partial Public Class frmRemote
    Inherits Form

    Friend Function LoadList_Contacts(ByVal AccountID As String, ByVal sContactID As String, ByVal LoadAccountListAfter As Boolean) As Boolean
        Dim bResult As Boolean = False
        Dim MyTempTable As New DataTable
        Dim sAccountName As String = ""

        ' The wait cursor is set before Try and put back after End Try; because Catch swallows
        ' every exception, the reset runs on both the success and the failure path.
        Cursor = Cursors.WaitCursor
        Try

            ' Sorting is turned off so rows stay in the query's FirstName, LastName order instead
            ' of being re-sorted by the item text, which is the contact ID.
            lstContacts.Sorting = SortOrder.None
            lstContacts.Items.Clear()

            Dim sQuery As String = ""
            sQuery += " SELECT `contacts`.`id` AS `contact_id`, `contacts`.`title`, `contacts`.`first_name` AS `FirstName`, `contacts`.`last_name` AS `LastName` "
            sQuery += "     , `email_addresses`.`email_address` AS `Email`, `contacts`.`phone_mobile`, `contacts_cstm`.`internet_ip_address_c` "
            sQuery += "     , `contacts_cstm`.`windows_logon_name_c` AS `WindowsLogonName`, `contacts_cstm`.`anydeskid_c`, `contacts_cstm`.`rustdesk_id_c` "
            sQuery += "     , `accounts`.`id` AS `account_id`, `accounts`.`name` AS `account_name`, `contacts_cstm`.`phone_extention_c`, `contacts_cstm`.`windows_logon_password_c`  "
            sQuery += " FROM `sugarcrm`.`contacts` "
            sQuery += "     LEFT JOIN `sugarcrm`.`contacts_cstm` ON (`contacts`.`id` = `contacts_cstm`.`id_c`) "
            sQuery += "     LEFT JOIN `sugarcrm`.`accounts_contacts` ON (`contacts`.`id` = `accounts_contacts`.`contact_id`) "
            sQuery += "     LEFT JOIN `sugarcrm`.`email_addr_bean_rel` ON (`contacts`.`id` = `email_addr_bean_rel`.`bean_id`) "
            sQuery += "     LEFT JOIN `sugarcrm`.`accounts` ON (`accounts_contacts`.`account_id` = `accounts`.`id`) "
            sQuery += "     LEFT JOIN `sugarcrm`.`accounts_cstm` ON (`accounts`.`id` = `accounts_cstm`.`id_c`) "
            sQuery += "     LEFT JOIN `sugarcrm`.`email_addresses` ON (`email_addr_bean_rel`.`email_address_id` = `email_addresses`.`id`) "
            ' Backslashes are doubled before quotes are doubled, the same order EscapeSqlLiteral
            ' uses. Because this filter is on accounts_contacts columns, contacts with no link row
            ' are dropped even though that table is LEFT JOINed. Unlinked or deleted links never
            ' appear.
            sQuery += " WHERE (`accounts_contacts`.`account_id` = '" & Replace(Replace(AccountID, "\", "\\"), "'", "''") & "' AND `accounts_contacts`.`deleted` = 0) "
            sQuery += " ORDER BY `FirstName` ASC, `LastName` ASC; "
            ' The fetched table replaces the empty one created above. If RESTBigGet throws, the
            ' empty table is what Finally disposes.
            MyTempTable = RESTBigGet(sQuery)

            ' With zero rows the loop is skipped, the list stays empty and the count label shows
            ' 0.
            For i As Integer = 0 To MyTempTable.Rows.Count - 1
                Dim sNewContactID As String = ""
                sNewContactID = MyTempTable.Rows(i)("contact_id").ToString
                ' The email joins can return one row per address for the same contact. Skipping
                ' IDs already in column 0 keeps a single row per contact, so only one of several
                ' addresses is shown.
                If IDIsNotInList(lstContacts, sNewContactID, 0) Then
                    ' The contact ID is the item text (column 0). That is the column this method
                    ' later passes to ReselectListViewItem and IDIsNotInList.
                    With lstContacts.Items.Add(sNewContactID)
                        ' With this True, a font change made to the item, such as the bolding
                        ' below, applies to the whole row.
                        .UseItemStyleForSubItems = True

                        ' Subitems are added by position, so this order (title, first, last,
                        ' email, mobile, IP, logon name, AnyDesk, RustDesk, extension, logon
                        ' password) must match the lstContacts column order.
                        .SubItems.Add(MyTempTable.Rows(i)("title").ToString)
                        .SubItems.Add(MyTempTable.Rows(i)("FirstName").ToString)
                        .SubItems.Add(MyTempTable.Rows(i)("LastName").ToString)
                        .SubItems.Add(MyTempTable.Rows(i)("Email").ToString)
                        .SubItems.Add(MyTempTable.Rows(i)("phone_mobile").ToString)
                        .SubItems.Add(MyTempTable.Rows(i)("internet_ip_address_c").ToString)
                        .SubItems.Add(MyTempTable.Rows(i)("WindowsLogonName").ToString)
                        .SubItems.Add(MyTempTable.Rows(i)("anydeskid_c").ToString)
                        .SubItems.Add(MyTempTable.Rows(i)("rustdesk_id_c").ToString)
                        .SubItems.Add(MyTempTable.Rows(i)("phone_extention_c").ToString)
                        .SubItems.Add(MyTempTable.Rows(i)("windows_logon_password_c").ToString)

                        'grab this out just in case nothing is in the list
                        sAccountName = MyTempTable.Rows(i)("account_name").ToString

                    End With
                End If 'Is not in list

            Next 'MyTempTable

            ' The Integer count is converted implicitly to the label's text.
            lblListCount_Contacts.Text = lstContacts.Items.Count

            ' Reselection happens only after the list is complete, so the requested contact is
            ' found wherever it landed in the sort.
            ReselectListViewItem(lstContacts, sContactID, 0)

            'bold the selected contact
            If sContactID <> "" Then ListViewBoldMyRow(lstContacts)

            'i dont always wanna run this 
            If LoadAccountListAfter Then LoadList_Accounts(AccountID, False)

            'clone the list so we can cross join it
            CloneListView(lstContacts, moContactList, True)


            ' Set only when every step above finished without an exception.
            bResult = True

        Catch ex As Exception
            ' Errors here are shown to the user in a message box rather than written to the error
            ' log as the other handlers in this form do.
            MsgBox(ex.Message)
        Finally
            ' Finally disposes the table whether the load succeeded or failed.
            MyTempTable.Dispose()
            MyTempTable = Nothing
        End Try
        Me.Cursor = Cursors.Default

        Return bResult
    End Function


    ''' <summary>
    ''' The lists must be hidden before the chosen one is shown. Otherwise HideTheSearchLists, which
    ''' hides all four and resets each to height 300, would hide it again.
    ''' </summary>
    Private Sub ShowProperSearchList(ByRef ListToShow As ListView)

        Try
            Call HideTheSearchLists()
            ListToShow.Visible = True
            ListToShow.BringToFront()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ShowProperSearchList", ex.Message, Erl())
        End Try

    End Sub

    ''' <summary>
    ''' Startup order matters: settings and list columns are prepared first, then the command line
    ''' decides between automatic logon and the login form, and only after logon are history, saved
    ''' layout and the cached search tables loaded. Any exception is logged, and Finally always
    ''' clears the hourglass and cursor.
    ''' </summary>
    Private Sub frmRemote_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try
            Me.Show()
            ' Fixed only once shown: Mono takes a hidden Panel2 as 0 wide and would keep it so.
            SplitContainerMain.FixedPanel = FixedPanel.Panel2
            SplitContainerHistoryConnection.FixedPanel = FixedPanel.Panel2

            Call LoadProgramSettings()
            Call ShowHourGlass(True)

            ' The title combines the assembly name and its version.
            Me.Text = My.Application.Info.AssemblyName & ", v." & My.Application.Info.Version.ToString

            ' Places the form in the bottom-right corner 10 pixels inside the working area.
            ' Example: a working height of 1040 and a form height of 600 gives Top = 430.
            Me.Top = My.Computer.Screen.WorkingArea.Height - Me.Height - 10
            Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width - 10


            ' The number 50 is stored as the text "50". It is later passed to LoadHistoryList
            ' together with the "Mine" or "All" choice.
            cboHistory_Last.Text = 50
            cboHistory_Show.Text = "Mine"

            lstAccounts.Items.Clear()
            lstContacts.Items.Clear()
            lstHistory.Items.Clear()

            lblRemoteType.Text = "NA"
            lblRemoteName.Text = "NA"

            MouseWait(Me)
            ' SetList builds the lstSearchAnything columns before any search can fill it.
            Call SetList()
            Call PopulateUsingCombo(cboUsing)

            MouseWait(Me)

            Dim bByPassLogin As Boolean = False
            Dim bHaveUserNameFromComand As Boolean = False
            Dim bHaveUserIDFromCommand As Boolean = False
            MouseWait(Me)
            ' Each argument is tested with a case-insensitive Contains, so keys can appear
            ' anywhere in an argument and one argument may match more than one key.
            If My.Application.CommandLineArgs.Count > 0 Then
                WriteToProgramLog("Command Line Supplied")

                Dim sArg As String
                For Each sArg In My.Application.CommandLineArgs
                    If sArg.ToUpper.Contains("USERNAME") Then
                        ' InStr is 1-based, so its result used as a 0-based Substring start skips
                        ' past the equals sign. Example: "username=abc" gives InStr 9 and
                        ' Substring(9) = "abc". An argument without "=" gives InStr 0, and the
                        ' whole argument is kept.
                        gsUserName = sArg.Substring(InStr(sArg, "=")).Trim
                        WriteToProgramLog("Got the User Name: " & gsUserName)
                        gsSugarUserName = gsUserName
                        bHaveUserNameFromComand = True
                    End If
                    If sArg.ToUpper.Contains("USERID") Then
                        gsUserID = sArg.Substring(InStr(sArg, "=")).Trim
                        ' An empty value leaves the flag False, so automatic logon is not
                        ' attempted.
                        If gsUserID <> "" Then bHaveUserIDFromCommand = True
                    End If
                    If sArg.ToUpper.Contains("ACCOUNT") Then
                        Dim sAccountID As String = sArg.Substring(InStr(sArg, "=")).Trim
                        If sAccountID <> "" Then 'this is not being called at the moment 
                            ' Preloads the remote structure with this ID and marks it as an
                            ' account rather than a contact.
                            moRemote_Structure.id = sAccountID
                            moRemote_Structure.AccountOfContact = AccountOfContact_e.Account
                        End If
                    End If
                    ' BYPASS skips both the automatic logon and the login form.
                    If sArg.ToUpper.Contains("BYPASS") Then bByPassLogin = True
                Next
            End If

            Dim bShowLoginForm As Boolean = True
            MouseWait(Me)
            If bByPassLogin Then
                bShowLoginForm = False

            Else
                ' Automatic logon is tried only when both a user name and a non-empty user ID came
                ' from the command line; otherwise bShowLoginForm stays True.
                If bHaveUserNameFromComand = True And bHaveUserIDFromCommand = True Then
                    If LogonToSugar(lblStatus, gsUserID) Then
                        bShowLoginForm = False
                    Else
                        ' On a failed first logon the user may switch to the secondary server.
                        ' Declining leads to the login form.
                        Dim ret As MsgBoxResult = MsgBox("Failed to connect, Try Secondary server?", vbYesNo)
                        If ret = MsgBoxResult.Yes Then
                            ' The secondary URL and web service are read from the Settings section
                            ' of the ini file, with the values given here as fallbacks. They
                            ' replace the globals before the second LogonToSugar attempt.
                            gsSugarURL = ReadIni("Settings", "gsSecondarySugarURL", "https://sugarcrm2.example/sugarcrm/soap.php")
                            gsWebService = ReadIni("Settings", "gsSecondaryWebService", "sugarcrm2.example")
                            ' These labels are made visible only on this path, to show that the
                            ' secondary server is in use.
                            lblSecondarySite.Visible = True
                            lblSecondarySiteSeperator.Visible = True
                            'now try to reconnect
                            If LogonToSugar(lblStatus, gsUserID) Then
                                bShowLoginForm = False
                            Else
                                bShowLoginForm = True
                            End If
                        Else
                            bShowLoginForm = True
                        End If
                    End If

                End If

            End If

            WriteToProgramLog("Got User name And ID")
            If bShowLoginForm Then
                'show login
                If frmLogin.LoadTheForm(Me) Then
                    WriteToProgramLog("Running LoadTheForm")
                    frmLogin.Dispose()
                Else
                    WriteToProgramLog("Failed to run LoadTheForm")
                    End
                End If
            End If

            MouseWait(Me)
            ' The comparison passes True only when the history filter reads "All". The "Mine"
            ' default set above gives False.
            Call LoadHistoryList(lstHistory, cboHistory_Show.Text = "All", cboHistory_Last.Text)
            ' Saved bounds and splitter distances are applied after logon, replacing the corner
            ' placement made earlier.
            Call LoadLayout()


            ' Fills the cached account and reference tables that the KeyUp search handlers filter
            ' in memory.
            LoadAccountAndReferenceDataTables()

            ' This runs after LoadLayout, so the window always ends in the bottom-right corner
            ' with a 15-pixel margin. The saved Top and Left are overridden, while the saved size
            ' is kept.
            Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width - 15
            Me.Top = My.Computer.Screen.WorkingArea.Height - Me.Height - 15

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmRemote_Load", ex.Message, Erl())
        Finally
            Call ShowHourGlass(False)
            MouseGo(Me)
        End Try

    End Sub

    ''' <summary>
    ''' The selected item's value is late-bound and used both as label text and as an ImageList
    ''' index. For example, a value of "2" shows image 2. StructureToControls then refreshes the
    ''' other controls.
    ''' </summary>
    Private Sub cboUsing_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUsing.SelectedIndexChanged

        Try
            lblUsing.Text = cboUsing.SelectedItem.value
            PictureBox1.Image = ImageList1.Images(CInt(cboUsing.SelectedItem.value))
            Call StructureToControls()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cboUsing_SelectedIndexChanged", ex.Message, Erl())
        End Try

    End Sub


    ''' <summary>
    ''' Intentionally empty: MouseUp and DoubleClick do the work for this list.
    ''' </summary>
    Private Sub lstAccounts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAccounts.SelectedIndexChanged

        'Let the mouse up information take care of this

    End Sub

    ''' <summary>
    ''' Expects a selected account, since it reads SelectedItems(0). The account ID column feeds
    ''' LoadList_Contacts with no contact to reselect and False, so the account list is not reloaded
    ''' again.
    ''' </summary>
    Private Sub lstAccounts_DoubleClick(sender As Object, e As EventArgs) Handles lstAccounts.DoubleClick

        Call LoadAccountAndContactListsFromSelectedListview(lstAccounts)
        Call LoadList_Contacts(lstAccounts.SelectedItems(0).SubItems(ListCol_Account.ID).Text, "", False)
        ListViewBoldMyRow(sender)

        Call LoadSelectedRecord(lstAccounts)

    End Sub

    Private Sub lstAccounts_KeyDown(sender As Object, e As KeyEventArgs) Handles lstAccounts.KeyDown

        ' Enter repeats the double-click steps except LoadSelectedRecord. It is guarded by the
        ' selection count.
        If e.KeyCode = Keys.Enter AndAlso lstAccounts.SelectedItems.Count > 0 Then
            Call LoadAccountAndContactListsFromSelectedListview(lstAccounts)
            Call LoadList_Contacts(lstAccounts.SelectedItems(0).SubItems(ListCol_Account.ID).Text, "", False)
            ListViewBoldMyRow(sender)
        End If

    End Sub

    Private Sub lstAccounts_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstAccounts.ColumnClick

        ' Sorting is delegated to the shared helper with the clicked column index.
        SortMyListViewByColumn(lstAccounts, e.Column, False)

    End Sub

    Private Sub lstAccounts_MouseUp(sender As Object, e As MouseEventArgs) Handles lstAccounts.MouseUp

        Try
            If sender.SelectedItems.Count > 0 Then
                If lstAccounts.SelectedItems.Count > 0 Then
                    ' A blank phone or the all-zero placeholder hides the Call menu item.
                    If lstAccounts.SelectedItems(0).SubItems(ListCol_Account.Phone).Text.Trim = "" Or lstAccounts.SelectedItems(0).SubItems(ListCol_Account.Phone).Text.Trim = "000-000-0000" Then
                        RcCallAccount.Visible = False
                    Else
                        RcCallAccount.Visible = True
                        RcCallAccount.Text = "Call: " & lstAccounts.SelectedItems(0).SubItems(ListCol_Account.Phone).Text
                        ' Shows the extra menu item only for numbers starting with "450". Example:
                        ' "450-555-0100" gives "450". A phone shorter than three characters makes
                        ' Substring throw, and the exception is logged.
                        AskAgainToolStripMenuItem2.Visible = lstAccounts.SelectedItems(0).SubItems(ListCol_Account.Phone).Text.Substring(0, 3) = "450"
                    End If
                End If
            End If
            ' When a click leaves nothing selected, the Call item is hidden.
            If sender.SelectedItems.Count = 0 Then RcCallAccount.Visible = False
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "lstAccounts_MouseUp", ex.Message, Erl())
        End Try

    End Sub

    Private Sub SaveLayoutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveLayoutToolStripMenuItem.Click

        Try
            ' Each value goes to its own section named after the form plus a suffix. LoadLayout
            ' reads the same section and key names, so the two methods must change together.
            SaveSetting(gsAppName, Me.Name & "_" & SplitContainerMain.Name, "SplitterDistance", SplitContainerMain.SplitterDistance)
            SaveSetting(gsAppName, Me.Name & "_" & SplitContainerAccountContact.Name, "SplitterDistance", SplitContainerAccountContact.SplitterDistance)
            SaveSetting(gsAppName, Me.Name & "_" & SplitContainerHistoryConnection.Name, "SplitterDistance", SplitContainerHistoryConnection.SplitterDistance)
            SaveSetting(gsAppName, Me.Name & "_" & SplitContainerSearchAndFound.Name, "SplitterDistance", SplitContainerSearchAndFound.SplitterDistance)

            SaveSetting(gsAppName, Me.Name & "_Top", "Top", Me.Top)
            SaveSetting(gsAppName, Me.Name & "_Left", "Left", Me.Left)
            SaveSetting(gsAppName, Me.Name & "_Height", "Height", Me.Height)
            SaveSetting(gsAppName, Me.Name & "_Width", "Width", Me.Width)

            ' One key per column, "Column0", "Column1" and so on, keyed by index. Reordering
            ' columns therefore mixes up the stored widths.
            For i As Integer = 0 To lstAccounts.Columns.Count - 1 Step 1
                SaveSetting(gsAppName, Me.Name & "_" & lstAccounts.Name & "_Column_Width", "Column" & i, lstAccounts.Columns.Item(i).Width)
            Next

            For i As Integer = 0 To lstContacts.Columns.Count - 1 Step 1
                SaveSetting(gsAppName, Me.Name & "_" & lstContacts.Name & "_Column_Width", "Column" & i, lstContacts.Columns.Item(i).Width)
            Next


        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SaveLayoutToolStripMenuItem_Click", ex.Message, Erl())
        End Try

    End Sub

    Private Sub LoadLayout()

        Try
            ' The current value is the default, so a missing setting keeps the designer layout.
            ' The returned string is converted implicitly to Integer.
            Me.Top = GetSetting(gsAppName, Me.Name & "_Top", "Top", Me.Top)
            Me.Left = GetSetting(gsAppName, Me.Name & "_Left", "Left", Me.Left)
            Me.Height = GetSetting(gsAppName, Me.Name & "_Height", "Height", Me.Height)
            Me.Width = GetSetting(gsAppName, Me.Name & "_Width", "Width", Me.Width)

            SplitContainerMain.SplitterDistance = GetSetting(gsAppName, Me.Name & "_" & SplitContainerMain.Name, "SplitterDistance", SplitContainerMain.SplitterDistance)
            SplitContainerAccountContact.SplitterDistance = GetSetting(gsAppName, Me.Name & "_" & SplitContainerAccountContact.Name, "SplitterDistance", SplitContainerAccountContact.SplitterDistance)
            SplitContainerHistoryConnection.SplitterDistance = GetSetting(gsAppName, Me.Name & "_" & SplitContainerHistoryConnection.Name, "SplitterDistance", SplitContainerHistoryConnection.SplitterDistance)
            SplitContainerSearchAndFound.SplitterDistance = GetSetting(gsAppName, Me.Name & "_" & SplitContainerSearchAndFound.Name, "SplitterDistance", SplitContainerSearchAndFound.SplitterDistance)

            ' Only columns that exist now are read, so a stored width is lost if columns are
            ' removed, and new columns keep their designer width.
            For i As Integer = 0 To lstAccounts.Columns.Count - 1 Step 1
                lstAccounts.Columns.Item(i).Width = GetSetting(gsAppName, Me.Name & "_" & lstAccounts.Name & "_Column_Width", "Column" & i, lstAccounts.Columns.Item(i).Width)
            Next

            For i As Integer = 0 To lstContacts.Columns.Count - 1 Step 1
                lstContacts.Columns.Item(i).Width = GetSetting(gsAppName, Me.Name & "_" & lstContacts.Name & "_Column_Width", "Column" & i, lstContacts.Columns.Item(i).Width)
            Next

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadLayout", ex.Message, Erl())
        End Try

    End Sub


    ''' <summary>
    ''' Shared key handling for the search boxes: Escape closes the lists, Down moves focus into the
    ''' list, and Enter runs that list's double-click handler.
    ''' </summary>
    Private Sub SeachTextBoxOrList_KeyDown(ByRef MySearchList As ListView, ByRef e As KeyEventArgs)

        Try

            If e.KeyCode = Keys.Escape Then
                e.Handled = True
                e.SuppressKeyPress = True
                Call HideTheSearchLists()
            End If

            ' Down is not suppressed, so the key still reaches the text box as well.
            If e.KeyCode = Keys.Down Then MySearchList.Focus()

            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                e.SuppressKeyPress = True
                ' Dispatch is by control name. A renamed list falls through every Case, and Enter
                ' then only hides the lists.
                Select Case MySearchList.Name
                    Case "lstSearchAccount"
                        ' The handlers are called with Nothing for sender and e, so they must not
                        ' rely on either argument.
                        lstSearchAccount_DoubleClick(Nothing, Nothing)
                    Case "lstSearchContact"
                        lstSearchContact_DoubleClick(Nothing, Nothing)
                    Case "lstSearchReference"
                        lstSearchReference_DoubleClick(Nothing, Nothing)
                    Case "lstSearchAnything"
                        lstSearchAnything_DoubleClick(Nothing, Nothing)
                End Select
                Call HideTheSearchLists()
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SeachTextBoxOrList_KeyDown", ex.Message, Erl())
        End Try

    End Sub

    ''' <summary>
    ''' Empty; filtering is done in KeyUp instead.
    ''' </summary>
    Private Sub txtSearchAccount_TextChanged(sender As Object, e As EventArgs) Handles txtSearchAccount.TextChanged
    End Sub

    Private Sub txtSearchAccount_GotFocus(sender As Object, e As EventArgs) Handles txtSearchAccount.GotFocus

        Call ShowProperSearchList(lstSearchAccount)

    End Sub

    Private Sub txtSearchAccount_LostFocus(sender As Object, e As EventArgs) Handles txtSearchAccount.LostFocus
    End Sub

    Private Sub txtSearchAccount_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchAccount.KeyDown

        Call SeachTextBoxOrList_KeyDown(lstSearchAccount, e)

    End Sub

    Private Sub txtSearchAccount_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearchAccount.KeyUp

        ' Blank or whitespace-only text leaves the current results unchanged. The check runs on
        ' every key release, including arrow keys.
        If txtSearchAccount.Text.Trim <> "" Then
            ' Filters the account table cached at startup in memory, so no query is sent per
            ' keystroke.
            Call DataTableToSeachList(lstSearchAccount, moSearchAccount, txtSearchAccount.Text.Trim)
        End If

    End Sub

    Private Sub txtSearchContact_TextChanged(sender As Object, e As EventArgs) Handles txtSearchContact.TextChanged
    End Sub

    Private Sub txtSearchContact_GotFocus(sender As Object, e As EventArgs) Handles txtSearchContact.GotFocus

        Call ShowProperSearchList(lstSearchContact)

    End Sub

    Private Sub txtSearchContact_LostFocus(sender As Object, e As EventArgs) Handles txtSearchContact.LostFocus
    End Sub

    Private Sub txtSearchContact_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchContact.KeyDown

        Call SeachTextBoxOrList_KeyDown(lstSearchContact, e)

    End Sub

    Private Sub txtSearchContact_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearchContact.KeyUp

        If txtSearchContact.Text.Trim <> "" Then
            ' The contact table passed here is the one LoadAccountAndReferenceDataTables resets to
            ' an empty table.
            Call DataTableToSeachList(lstSearchContact, moSearchContact, txtSearchContact.Text.Trim)
        End If

    End Sub

    Private Sub txtSearchReference_TextChanged(sender As Object, e As EventArgs) Handles txtSearchReference.TextChanged
    End Sub

    Private Sub txtSearchReference_GotFocus(sender As Object, e As EventArgs) Handles txtSearchReference.GotFocus

        Call ShowProperSearchList(lstSearchReference)

    End Sub

    Private Sub txtSearchReference_LostFocus(sender As Object, e As EventArgs) Handles txtSearchReference.LostFocus
    End Sub

    Private Sub txtSearchReference_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchReference.KeyDown

        Call SeachTextBoxOrList_KeyDown(lstSearchReference, e)

    End Sub

    Private Sub txtSearchReference_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearchReference.KeyUp

        If txtSearchReference.Text.Trim <> "" Then
            ' Filters the reference table fetched at startup by LoadAccountAndReferenceDataTables.
            Call DataTableToSeachList(lstSearchReference, moSearchReference, txtSearchReference.Text.Trim)
        End If

    End Sub

    Private Sub txtSearchSomething_TextChanged(sender As Object, e As EventArgs) Handles txtSearchSomething.TextChanged
    End Sub

    Private Sub txtSearchSomething_GotFocus(sender As Object, e As EventArgs) Handles txtSearchSomething.GotFocus

        ' This box shares lstSearchAnything, whose rows come from a server query built by
        ' LoadSearchAnythigList rather than from a cached table.
        Call ShowProperSearchList(lstSearchAnything)

    End Sub


End Class
