Imports MSTSCLib

Public Class frmLogMeInAccount

    ''' <summary>
    ''' Row index where the next search starts in each list. SearchMyList takes it ByRef, moves it
    ''' just past each hit, and sets it back to 0 when no further match is found.
    ''' </summary>
    Private iLastConnection As Integer = 0
    Private iLastUser As Integer = 0
    ''' <summary>
    ''' Profile account ID saved by LoadTheForm. Every contact query filters the outer accounts.id
    ''' on this value, so it must be set before LoadListOfContactsFromMySQL runs.
    ''' </summary>
    Private MainID As Object = 0
    ''' <summary>
    ''' Last sorted column for each list. It starts at -1, so the first click on any column counts
    ''' as a new column and sorts ascending.
    ''' </summary>
    Private sortColumnConnections As Integer = -1
    Private sortColumnUsers As Integer = -1


    ''' <summary>
    ''' Repeated clicks on the same column toggle between ascending and descending, and a click on a
    ''' different column starts ascending. SortColumn is ByRef so the caller's field keeps the
    ''' column between clicks. For example, clicking column 2 twice gives ascending then descending,
    ''' and clicking column 1 next gives ascending.
    ''' </summary>
    Private Sub SortMyListView(ByVal MyListView As ListView, ByVal e As System.Windows.Forms.ColumnClickEventArgs, ByRef SortColumn As Integer)

        ' Determine whether the column is the same as the last column clicked. 
        If e.Column <> SortColumn Then
            ' Set the sort column to the new column. 
            SortColumn = e.Column
            ' Set the sort order to ascending by default. 
            MyListView.Sorting = SortOrder.Ascending
        Else
            ' Determine what the last sort order was and change it. 
            If MyListView.Sorting = SortOrder.Ascending Then
                MyListView.Sorting = SortOrder.Descending
            Else
                MyListView.Sorting = SortOrder.Ascending
            End If
        End If

        ' Call the sort method to manually sort. 
        MyListView.Sort()
        ' Set the ListViewItemSorter property to a new ListViewItemComparer 
        ' object. Setting this property immediately sorts the 
        ' ListView using the ListViewItemComparer object.    
        MyListView.ListViewItemSorter = New ListViewItemComparer(e.Column, MyListView.Sorting)

    End Sub

    Private Sub lstConnections_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstConnections.ColumnClick
        ' The sender is the clicked ListView itself, passed through as the list to sort.
        Call SortMyListView(sender, e, sortColumnConnections)
    End Sub


    Private Sub lstUsers_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstUsers.ColumnClick
        Call SortMyListView(sender, e, sortColumnUsers)
    End Sub

    ''' <summary>
    ''' The column order set here must match the order in which sub-items are added in
    ''' LoadListOfContactsFromMySQL and cmdGetList_Click. The fixed sub-item indexes read by the
    ''' click, copy and delete handlers also depend on it.
    ''' </summary>
    Private Sub SetList()

        With lstConnections
            .FullRowSelect = True
            .View = View.Details
            .Columns.Clear()
            .Columns.Add("Host ID", 70, HorizontalAlignment.Center)
            .Columns.Add("Connection Name", 232)
            .Columns.Add("Link", 85)
        End With
        With lstUsers
            .FullRowSelect = True
            .View = View.Details
            .Columns.Clear()
            ' A zero width hides the contact id but keeps it in SubItems(0), which the update and
            ' delete code use as the row key.
            .Columns.Add("ID", 0)
            .Columns.Add("Account", 104)
            .Columns.Add("Ref", 63)
            .Columns.Add("Title", 78)
            .Columns.Add("First", 88)
            .Columns.Add("Last", 81)
            .Columns.Add("Address", 104)
            .Columns.Add("Name", 50)
            .Columns.Add("Pass", 50)
        End With
    End Sub

    ''' <summary>
    ''' Shows the form and logs in through the embedded browser, then scrolls the centre frame. It
    ''' then fills the account combo, loads the contacts and reads the connection list from the
    ''' page. Any exception skips the remaining steps and returns False, and True is returned only
    ''' when every step ran.
    ''' </summary>
    Public Function LoadTheForm(ByVal ProfileID As Object, ByVal sEmail As String, ByVal sPassword As String) As Boolean
        Try
            Me.Show()

            ' Set before the contact query, which reads MainID rather than its ID argument.
            MainID = ProfileID
            lblProfileID.Text = ProfileID

            lblAccount.Text = sEmail
            lblPassword.Text = sPassword
            Call ConnectToAccount(sEmail, sPassword)

            TabControl1.SelectedIndex = 0

            ' Scrolls the frame named IFrameInCenterPanel to the bottom, using the body's scroll
            ' height as the y offset. If the frame is absent, this throws and the function returns
            ' False.
            WebBrowser1.Document.Window.Frames("IFrameInCenterPanel").Document.Window.ScrollTo(0, _
                WebBrowser1.Document.Window.Frames("IFrameInCenterPanel").Document.Body.ScrollRectangle.Height)

            cboContact.Items.Clear()
            ' The "_All_" entry with value 0 always sits at index 0. The selection handler treats
            ' index 0 as "no specific account" and enables the copy and create buttons only for
            ' higher indexes.
            cboContact.Items.Add(New ComboBoxItem(0, "_All_"))
            Call PopulateAccountComboInCorporationFromMySQL(ProfileID, cboContact, False)
            Call LoadListOfContactsFromMySQL(ProfileID, "_All_")
            ' Reads the connection list from the page now loaded in the browser, which the
            ' preceding login and scroll steps prepared.
            Call Me.cmdGetList_Click(Nothing, Nothing)

            TabControl1.SelectedIndex = 1
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a quoted MySQL text
    ''' literal. For example, O'Brien\x becomes O''Brien\\x.
    ''' </summary>
    Private Function SqlText(ByVal Value As Object) As String
        Return Replace(Replace(CStr(Value), "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' The joins start from MainID's own account link, go to its corporation, then fan out to every
    ''' account linked to that corporation (the _1 aliases), and from those accounts to their
    ''' contacts. With "_All_", contacts of all sibling accounts are listed. Otherwise only those
    ''' whose account name equals sAccount are listed.
    ''' </summary>
    Private Sub LoadListOfContactsFromMySQL(ByVal ID As String, Optional ByVal sAccount As String = "")

        Dim DT As New DataTable

        Try
            lstUsers.Items.Clear()
            ' Sorting is switched off before rows are added, so they keep the query's ORDER BY
            ' order instead of a leftover column sort.
            lstUsers.Sorting = SortOrder.None

            Dim sSQL As String = ""

            ' Each fragment ends in spaces so the concatenated clauses stay separated.
            sSQL = sSQL & "SELECT 	`contacts`.`id`, `accounts_1`.`name` AS `ReferredToAs`, `accounts_cstm`.`reference_number_c` AS `ReferenceNumber`, `contacts`.`title`, `contacts`.`first_name` AS `FirstName`                "
            sSQL = sSQL & "           , `contacts`.`last_name` AS `LastName`, `contacts_cstm`.`logmein_address_c` AS `LogMeInAddress`, `contacts_cstm`.`logmein_name_c` AS `LogMeInName`, `contacts_cstm`.`logmein_password_c` as `LogMeInPassword`               "
            sSQL = sSQL & "FROM 	    `sugarcrm`.`gr_corporations_accounts_c`                "
            sSQL = sSQL & "LEFT JOIN  `sugarcrm`.`accounts` ON (`gr_corporations_accounts_c`.`gr_corporations_accountsaccounts_idb` = `accounts`.`id`)                "
            sSQL = sSQL & "RIGHT JOIN `sugarcrm`.`gr_corporations` ON (`gr_corporations_accounts_c`.`gr_corporations_accountsgr_corporations_ida` = `gr_corporations`.`id`)                "
            sSQL = sSQL & "LEFT JOIN `sugarcrm`.`gr_corporations_accounts_c` AS `gr_corporations_accounts_c_1` ON (`gr_corporations_accounts_c_1`.`gr_corporations_accountsgr_corporations_ida` = `gr_corporations`.`id`)                "
            sSQL = sSQL & "RIGHT JOIN `sugarcrm`.`accounts` AS `accounts_1`ON (`gr_corporations_accounts_c_1`.`gr_corporations_accountsaccounts_idb` = `accounts_1`.`id`)                "
            sSQL = sSQL & "LEFT JOIN `sugarcrm`.`accounts_contacts` ON (`accounts_contacts`.`account_id` = `accounts_1`.`id`)                 "
            sSQL = sSQL & "LEFT JOIN `sugarcrm`.`contacts` ON (`contacts`.`id` = `accounts_contacts`.`contact_id`)                "
            sSQL = sSQL & "LEFT JOIN `sugarcrm`.`contacts_cstm` ON (`contacts_cstm`.`id_c` = `contacts`.`id`)                "
            ' The inner join drops any sibling account that has no accounts_cstm row, even though
            ' the earlier joins are outer joins.
            sSQL = sSQL & "INNER JOIN `sugarcrm`.`accounts_cstm` ON (`accounts_cstm`.`id_c` = `accounts_1`.`id`)                "

            ' This text matches the caption of the first combo entry, which is how "all accounts"
            ' is chosen.
            If sAccount = "_All_" Then
                sSQL = sSQL & "WHERE (`accounts`.`id` = '" & SqlText(MainID) & "') "
            Else
                sSQL = sSQL & "WHERE (`accounts`.`id` = '" & SqlText(MainID) & "' AND `accounts_1`.`name` = '" & SqlText(sAccount) & "') "
            End If

            sSQL = sSQL & "ORDER BY `ReferredToAs` ASC, `FirstName` ASC, `LastName` ASC;                "

            ' The result's column aliases must match the names read below. Item("ID") still finds
            ' the `id` column because DataTable column lookup falls back to a case-insensitive
            ' match.
            DT = RESTBigGet(sSQL)
            If DT.Rows.Count > 0 Then
                For iRow As Integer = 0 To DT.Rows.Count - 1 Step 1
                    Dim LI As ListViewItem
                    ' The item text is the hidden ID column, and the sub-items follow in the same
                    ' order as SetList's column headers.
                    LI = lstUsers.Items.Add(DT.Rows(iRow).Item("ID").ToString)
                    LI.UseItemStyleForSubItems = True
                    LI.SubItems.Add(DT.Rows(iRow).Item("ReferredToAs").ToString)
                    LI.SubItems.Add(DT.Rows(iRow).Item("ReferenceNumber").ToString)
                    LI.SubItems.Add(DT.Rows(iRow).Item("Title").ToString)
                    LI.SubItems.Add(DT.Rows(iRow).Item("FirstName").ToString)
                    LI.SubItems.Add(DT.Rows(iRow).Item("LastName").ToString)
                    LI.SubItems.Add(DT.Rows(iRow).Item("LogMeInAddress").ToString)
                    LI.SubItems.Add(DT.Rows(iRow).Item("LogMeInName").ToString)
                    LI.SubItems.Add(DT.Rows(iRow).Item("LogMeInPassword").ToString)
                Next
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            ' If RESTBigGet throws, DT still holds the empty table created above, so there is an
            ' object to dispose here.
            DT.Dispose()
            DT = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Adds one combo entry per distinct account name found in column 1 of the contact list. The
    ''' entry's value is that row's contact ID text, and ComboEntryExists skips names that are
    ''' already present.
    ''' </summary>
    Private Sub PopulateContactCombo()
        Try
            For iRow As Integer = 0 To lstUsers.Items.Count Step 1
                If ComboEntryExists(cboContact, lstUsers.Items.Item(iRow).SubItems.Item(1).Text) = True Then Continue For
                cboContact.Items.Add(New ComboBoxItem(lstUsers.Items.Item(iRow).Text, lstUsers.Items.Item(iRow).SubItems.Item(1).Text))
            Next

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Polls WebBrowser1.Tag, which DocumentCompleted sets to each completed URL, while DoEvents
    ''' keeps messages flowing so that event can fire. An exact match is required when WholeString
    ''' is True, otherwise a substring match is enough. After more than 30 seconds it gives up
    ''' without raising, so callers must check Tag themselves.
    ''' </summary>
    Private Sub WaitForPageToComplete(ByVal sUrlToWaitFor As String, ByVal WholeString As Boolean)
        Application.DoEvents()
        Dim dtNow As Date = Now
        If WholeString Then
            Do While Not WebBrowser1.Tag = sUrlToWaitFor
                If DateDiff(DateInterval.Second, dtNow, Now) > 30 Then
                    Exit Do
                End If
                Application.DoEvents()
            Loop
        Else
            Dim bFound As Boolean = False
            Do While Not bFound
                If DateDiff(DateInterval.Second, dtNow, Now) > 30 Then
                    Exit Do
                End If
                If InStr(WebBrowser1.Tag, sUrlToWaitFor) > 0 Then bFound = True
                Application.DoEvents()

            Loop
        End If
        Call Wait(1)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens the login page, waits for any URL containing the login path, fills the email and
    ''' password fields by element ID and clicks btnSubmit. It then waits for the central page. The
    ''' label changes only when Tag equals the central URL exactly, so a timeout or a missing
    ''' element leaves it showing NOT logged on.
    ''' </summary>
    Private Sub ConnectToAccount(ByVal sAcountName As String, ByVal sAccountPassword As String)
        Try
            ' Reset first so a failed or timed-out attempt never keeps a stale "Logged on" state.
            lblLoggedOnAccount.Text = "NOT Logged on Account"
            WebBrowser1.Navigate("https://accounts.logme.in/login.aspx?clusterid=03&returnurl=https%3a%2f%2fsecure.logmein.com%2ffederated%2floginsso.aspx&headerframe=https%3a%2f%2fsecure.logmein.com%2ffederated%2fresources%2fheaderframe.aspx&productframe=https%3a%2f%2fsecure.logmein.com%2fcommon%2fpages%2fcls%2flogin.aspx&lang=en-US&skin=logmein&regtype=R&trackingproducttype=2&trackinguniqueid=9dbe4d61-6962-478b-8e35-655cd8815c81&socialloginenabled=1")
            WaitForPageToComplete("https://accounts.logme.in/login.aspx?", False)

            WebBrowser1.Document.GetElementById("email").SetAttribute("Value", sAcountName)
            WebBrowser1.Document.GetElementById("password").SetAttribute("Value", sAccountPassword)
            WebBrowser1.Document.All.Item("btnSubmit").InvokeMember("click")
            WaitForPageToComplete("https://secure.logmein.com/central/Central.aspx", True)

            If WebBrowser1.Tag = "https://secure.logmein.com/central/Central.aspx" Then lblLoggedOnAccount.Text = "Logged on Account"

        Catch ex As Exception
            lblLoggedOnAccount.Text = "NOT Logged on Account"
            Debug.Print(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Set when the logged-out page loads or when the closing code finishes its own logout.
    ''' FormClosing lets the close proceed only while this is True.
    ''' </summary>
    Private mbOkToClose As Boolean
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' DocumentCompleted also fires for frames, so Tag holds whichever document finished last.
        ' The check below uses the top-level Url instead of e.Url.
        WebBrowser1.Tag = e.Url.ToString
        If WebBrowser1.Url.ToString = "https://secure.logmein.com/loggedout.aspx" Then
            mbOkToClose = True
        End If
    End Sub

    ''' <summary>
    ''' Closing is cancelled until the session is known to be logged out. With no page loaded the
    ''' form is simply disposed. On the central page it logs out in the browser and waits for the
    ''' logged-out page before disposing. On any other page the user is asked to confirm.
    ''' </summary>
    Private Sub frmLogMeInAccount_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If mbOkToClose = True Then
            Call Me.Dispose()
        Else
            e.Cancel = True
            If WebBrowser1.Url Is Nothing Then
                Call Me.Dispose()
                Exit Sub
            End If
            If WebBrowser1.Url.ToString = "https://secure.logmein.com/central/Central.aspx" Then

                ' Shown while the logout navigation and wait run, since closing blocks inside
                ' WaitForPageToComplete.
                GroupBoxWarning.Visible = True

                WebBrowser1.Navigate("https://accounts.logme.in/logout.aspx?clusterid=03&returnurl=https%3a%2f%2fsecure.logmein.com%2ffederated%2floginsso.aspx&headerframe=https%3a%2f%2fsecure.logmein.com%2ffederated%2fresources%2fheaderframe.aspx&productframe=https%3a%2f%2fsecure.logmein.com%2fcommon%2fpages%2fcls%2flogin.aspx&lang=en-US&skin=logmein&regtype=R&trackingproducttype=2&trackinguniqueid=7e76d1f6-54ed-449a-b1c0-c211ee172595&socialloginenabled=0")
                Call WaitForPageToComplete("https://secure.logmein.com/loggedout.aspx", True)

                WebBrowser1.Navigate("about:blank")
                ' Clearing a WithEvents field detaches its Handles procedures, so no further
                ' DocumentCompleted events reach this form.
                WebBrowser1 = Nothing
                ' Set before Close so the re-entered FormClosing takes the first branch instead of
                ' cancelling again.
                mbOkToClose = True

                Call Me.Dispose()
                Me.Close()
            Else
                ' Answering No leaves e.Cancel True, so the form stays open.
                If MsgBox("Is the Account Logged Out?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    mbOkToClose = True
                    Call Me.Dispose()
                    Me.Close()
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Columns are built before any data is added. The delete menu is shown only when gbUsingMySQL
    ''' is False.
    ''' </summary>
    Private Sub frmLogMeInAccount_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call SetList()

        DeleteToolStripMenuItem.Visible = Not gbUsingMySQL
    End Sub

    ''' <summary>
    ''' Walks the li elements under the element with ID "target" in the centre frame. The id of each
    ''' li, minus its first four characters, becomes the host ID. The text between the first "&gt;"
    ''' after "name inliner" and the next "&lt;" becomes the connection name. For example, id
    ''' "abcd1234" gives "1234".
    ''' </summary>
    Private Sub cmdGetList_Click(sender As System.Object, e As System.EventArgs) Handles cmdGetList.Click
        ' On any error, the row count and message go to debug output and execution resumes at the
        ' statement after the failing one, so the loop carries on.
        On Error GoTo ExitMe

        Dim iRow As Integer = 0
        Dim ThisHTML As String = ""
        Dim iStartingPosition As Integer, iLenToGet As Integer, iStartingEndTag As Integer

        lstConnections.Items.Clear()
        lstConnections.Sorting = SortOrder.None


        For iRow2 As Integer = 0 To WebBrowser1.Document.Window.Frames("IFrameInCenterPanel").Document.GetElementById("target").GetElementsByTagName("li").Count - 1 Step 1
            ' A one-based count of items visited, shown in the count label and in error output.
            iRow = iRow + 1
            Dim sConnectionName As String = ""
            Dim sLink As String = ""


            sLink = WebBrowser1.Document.Window.Frames("IFrameInCenterPanel").Document.GetElementById("target").GetElementsByTagName("li")(iRow2).Id.Substring(4)
            ThisHTML = WebBrowser1.Document.Window.Frames("IFrameInCenterPanel").Document.GetElementById("target").GetElementsByTagName("li")(iRow2).InnerHtml
            iStartingPosition = InStr(1, ThisHTML, "name inliner")
            ' For inner HTML such as <span class="name inliner">Office PC</span>, the start lands
            ' just after ">" and the next "<" ends the name, giving "Office PC". InStr and Mid are
            ' both one-based, so the positions line up.
            iStartingPosition = InStr(iStartingPosition, ThisHTML, ">") + 1

            iStartingEndTag = InStr(iStartingPosition, ThisHTML, "<")
            iLenToGet = iStartingEndTag - iStartingPosition

            sConnectionName = Mid(ThisHTML, iStartingPosition, iLenToGet)
            Dim LI As ListViewItem
            LI = lstConnections.Items.Add(sLink)
            LI.UseItemStyleForSubItems = True
            LI.SubItems.Add(sConnectionName)
            LI.SubItems.Add("")
        Next
        lblListCount.Text = "List Count = " & iRow

        Exit Sub
ExitMe:
        Debug.Print(iRow & " / " & Err.Description)
        Resume Next
    End Sub

    ''' <summary>
    ''' Bolds the clicked row and shows its host ID and name. With nothing selected,
    ''' SelectedItems(0) throws and the message is shown instead.
    ''' </summary>
    Private Sub lstConnections_Click(sender As Object, e As System.EventArgs) Handles lstConnections.Click
        Try

            ListViewBoldMyRow(sender)
            lblSource.Text = "Source: " & sender.items(sender.SelectedItems(0).Index).SubItems(0).text & ", " & sender.items(sender.SelectedItems(0).Index).SubItems(1).text

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub lstConnections_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstConnections.DoubleClick
    End Sub

    ''' <summary>
    ''' Performs a case-insensitive substring search over each row's text and all its sub-items,
    ''' starting at iStartingRow. The first matching row is selected and scrolled into view. For
    ''' example, with matches at rows 2 and 5, successive searches select 2, then 5, then find
    ''' nothing and reset to 0, so the next search selects 2 again.
    ''' </summary>
    Private Sub SearchMyList(ByVal MyListView As ListView, ByVal MyText As String, ByRef iStartingRow As Integer)
        Dim iRow As Integer = 0, iItem As Integer = 0

        Call SelectUnselectListViewItems(MyListView, False)

        ' If the list has shrunk below iStartingRow, this loop does not run and the start resets
        ' to 0.
        For iRow = iStartingRow To MyListView.Items.Count - 1 Step 1
            If InStr(MyListView.Items.Item(iRow).Text.ToUpper, MyText.ToUpper) > 0 Then
                MyListView.Items.Item(iRow).Selected = True
                MyListView.Items.Item(iRow).EnsureVisible()

                iStartingRow = iRow + 1
                Exit Sub
            End If
            For iItem = 0 To MyListView.Items.Item(iRow).SubItems.Count - 1 Step 1
                If InStr(MyListView.Items.Item(iRow).SubItems.Item(iItem).Text.ToUpper, MyText.ToUpper) > 0 Then
                    MyListView.Items.Item(iRow).Selected = True
                    MyListView.Items.Item(iRow).EnsureVisible()

                    iStartingRow = iRow + 1
                    Exit Sub
                End If
            Next
        Next
        iStartingRow = 0
    End Sub

    Private Sub cmdSearchConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearchConnection.Click
        ' The connection search trims its text, and the contact search below does not.
        Call SearchMyList(lstConnections, txtSearchConnection.Text.Trim, iLastConnection)
    End Sub

    Private Sub cmdSearchContact_Click(sender As System.Object, e As System.EventArgs) Handles cmdSearchContact.Click
        Call SearchMyList(lstUsers, txtSearchContact.Text, iLastUser)
    End Sub

    ''' <summary>
    ''' Reloads contacts for the chosen entry, passing its value and its caption as the account
    ''' filter. Only a specific account (index above 0) enables the create and copy buttons.
    ''' </summary>
    Private Sub cboContact_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboContact.SelectedIndexChanged
        If cboContact.SelectedIndex >= 0 Then Call LoadListOfContactsFromMySQL(cboContact.Items.Item(cboContact.SelectedIndex).Value, cboContact.Items.Item(cboContact.SelectedIndex).Text)

        cmdCreateContact.Enabled = cboContact.SelectedIndex > 0
        If cboContact.SelectedIndex > 0 Then
            cmdCopyIDToAccount.Enabled = True
            cmdCopyIDToAccount.Text = "Copy ID to " & cboContact.Items.Item(cboContact.SelectedIndex).Text
        Else
            cmdCopyIDToAccount.Enabled = False
            cmdCopyIDToAccount.Text = "Copy ID to Account"
        End If

    End Sub


    ''' <summary>
    ''' Shows account, reference number, first name and last name, from sub-items 1, 2, 4 and 5.
    ''' </summary>
    Private Sub lstUsers_Click(sender As Object, e As System.EventArgs) Handles lstUsers.Click
        Try

            ListViewBoldMyRow(sender)
            lblTarget.Text = "Target: " & sender.items(sender.SelectedItems(0).Index).SubItems(1).text & ", " _
            & sender.items(sender.SelectedItems(0).Index).SubItems(2).text & ", " _
            & sender.items(sender.SelectedItems(0).Index).SubItems(4).text & " " & sender.items(sender.SelectedItems(0).Index).SubItems(5).text

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' THis is used to write the remote ID (address) stored in the connections list, to the selected contact in the contacts list
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdCopyIdToContact_Click(sender As System.Object, e As System.EventArgs) Handles cmdCopyIdToContact.Click
        Try
            Call CopyIdToContactOnMySQL()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the selected connection's host ID, or an empty string when bUnlink is True, into the
    ''' selected contact's address column. The row is keyed on the hidden ID column, and the list is
    ''' reloaded afterwards. A contact must be selected, and a connection too unless unlinking, or
    ''' the indexing throws and a message box appears.
    ''' </summary>
    Private Sub CopyIdToContactOnMySQL(Optional ByVal bUnlink As Boolean = False)
        Try
            Dim sSQL As String = ""
            sSQL = sSQL & " UPDATE 	`sugarcrm`.`contacts` "
            sSQL = sSQL & " INNER JOIN `sugarcrm`.`contacts_cstm` ON (`contacts`.`id` = `contacts_cstm`.`id_c`)   "
            sSQL = sSQL & " SET   "
            If bUnlink Then
                sSQL = sSQL & " `contacts_cstm`.`logmein_address_c` = ''   "
            Else
                sSQL = sSQL & " `contacts_cstm`.`logmein_address_c` = '" & SqlText(lstConnections.SelectedItems(0).SubItems(0).Text) & "'   "
            End If
            sSQL = sSQL & "  WHERE (`contacts`.`id` = '" & SqlText(lstUsers.SelectedItems(0).SubItems(0).Text) & "')  "
            RESTUpdateFromStatement(sSQL)

            ' Reloading makes the Address column show the stored value.
            Call cboContact_SelectedIndexChanged(Nothing, Nothing)

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
        End Try

    End Sub


    ''' <summary>
    ''' Reloads the contact list for the current combo selection. Errors go to debug output only.
    ''' </summary>
    Private Sub EditToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Try
            Call cboContact_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

    End Sub

    Private Sub lstUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUsers.DoubleClick
    End Sub

    ''' <summary>
    ''' Reloads the browser's current page on each timer tick.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        WebBrowser1.Refresh()
    End Sub

    Private Sub UnLinkToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UnLinkToolStripMenuItem.Click
        Try
            Call CopyIdToContactOnMySQL(True)
            Call cboContact_SelectedIndexChanged(Nothing, Nothing)

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Requires a selected contact and two separate confirmations before deleting the row in
    ''' tblProfilesContacts by its hidden ID. The list is then reloaded.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        If lstUsers.SelectedItems.Count > 0 AndAlso ConfirmDeletion("") Then
            If ConfirmDeletion("ARE YOU SURE ??") Then
                Call DeleteMyRow("tblProfilesContacts", lstUsers.SelectedItems(0).SubItems(0).Text)
                Call cboContact_SelectedIndexChanged(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub txtSearchConnection_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSearchConnection.KeyUp
        ' Pressing Enter repeats the search, so each press steps to the next match.
        If e.KeyCode = Keys.Enter Then Call cmdSearchConnection_Click(Nothing, Nothing)
    End Sub

    Private Sub txtSearchContact_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSearchContact.KeyUp
        If e.KeyCode = Keys.Enter Then Call cmdSearchContact_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Does nothing unless gbUsingMySQL is True.
    ''' </summary>
    Private Sub cmdCopyIDToAccount_Click(sender As System.Object, e As System.EventArgs) Handles cmdCopyIDToAccount.Click
        If gbUsingMySQL Then
            Call CopyIdToAccountOnMySQL()
        End If
    End Sub

    ''' <summary>
    ''' Writes the selected connection's host ID into the address column of the account whose id is
    ''' the selected combo entry's value. The button is enabled only for an index above 0, so the
    ''' "_All_" entry's value is never used from here.
    ''' </summary>
    Private Sub CopyIdToAccountOnMySQL(Optional ByVal bUnlink As Boolean = False)
        Try
            Dim sSQL As String = ""
            sSQL = sSQL & " UPDATE 	`sugarcrm`.`accounts_cstm` "
            sSQL = sSQL & " SET   "
            If bUnlink Then
                sSQL = sSQL & " `accounts_cstm`.`logmein_address_c` = ''   "
            Else
                sSQL = sSQL & " `accounts_cstm`.`logmein_address_c` = '" & SqlText(lstConnections.SelectedItems(0).SubItems(0).Text) & "'   "
            End If
            sSQL = sSQL & "  WHERE (`accounts_cstm`.`id_c` = '" & SqlText(cboContact.Items.Item(cboContact.SelectedIndex).value) & "')  "
            RESTUpdateFromStatement(sSQL)

            Call cboContact_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Clicking the status label retries the login with the account and password stored in the
    ''' labels.
    ''' </summary>
    Private Sub lblLoggedOnAccount_Click(sender As System.Object, e As System.EventArgs) Handles lblLoggedOnAccount.Click
        Call ConnectToAccount(lblAccount.Text, lblPassword.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds the combo as "_All_" plus the accounts for the profile ID shown in the label.
    ''' </summary>
    Private Sub cmdReLoad_Click(sender As System.Object, e As System.EventArgs) Handles cmdReLoad.Click
        cboContact.Items.Clear()
        cboContact.Items.Add(New ComboBoxItem(0, "_All_"))
        Call PopulateAccountComboInCorporationFromMySQL(lblProfileID.Text, cboContact, False)
    End Sub

    ''' <summary>
    ''' Orders ListView items by the text of a single sub-item column, for use as
    ''' ListViewItemSorter.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer

        Private col As Integer
        Private order As SortOrder

        ''' <summary>
        ''' Defaults to the first column in ascending order.
        ''' </summary>
        Public Sub New()
            col = 0
            order = SortOrder.Ascending
        End Sub

        Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
            col = column
            Me.order = order
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim returnVal As Integer = -1
            ' String.Compare is text-based and culture-aware, so numbers sort as text. For
            ' example, "10" comes before "9" in ascending order.
            returnVal = String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
            ' Reverse the result when sorting in descending order.
            If order = SortOrder.Descending Then returnVal = returnVal * -1
            Return returnVal
        End Function
    End Class
End Class
