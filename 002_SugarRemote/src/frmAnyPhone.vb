Option Explicit On

''' <summary>
''' Modal search dialog. LoadTheForm puts the caller's text in the box and shows the form. Timer1
''' runs the first search, and Enter in the box runs later ones. A double-click on a row closes the
''' form and hands the two hidden IDs back through the ByRef arguments.
''' </summary>
Public Class frmAnyPhone

    ''' <summary>
    ''' Holds a clone of the double-clicked row. LoadTheForm reads its sub-items 0 and 1, the
    ''' zero-width ID columns, after ShowDialog returns.
    ''' </summary>
    Dim mlitem As ListViewItem
    ''' <summary>
    ''' Only the double-click handler sets this True. It is reset at the start of each LoadTheForm
    ''' call, so closing the dialog any other way makes that call return False.
    ''' </summary>
    Dim FormOK As Boolean = False
    ''' <summary>
    ''' Checked after each row is added. Escape or the Stop button sets it, and LoadTheRightList
    ''' clears it before each load.
    ''' </summary>
    Dim mbStopLoadingTheList As Boolean = False
    ''' <summary>
    ''' Set True on Enter in the text box and back to False on any other key there.
    ''' </summary>
    Dim mbPressedEnter As Boolean = False
    ''' <summary>
    ''' Goes up by one per load. Each load keeps its own number and quits once a newer load has
    ''' started.
    ''' </summary>
    Dim miLoadCount As Integer = 0

    ''' <summary>
    ''' Column order here must match the order of values added per row in LoadTheListFromMySQL. The
    ''' MySQL layout has 17 columns, and each loaded row gets its text plus 16 sub-items, 17 values
    ''' in all. LoadTheForm relies on positions 0 and 1 being the IDs.
    ''' </summary>
    Private Sub SetList()
        With lstAccounts

            .Items.Clear()
            .MultiSelect = False 'Only One item is allowed 
            .FullRowSelect = True
            .View = View.Details

            .Columns.Clear()

            If gbUsingMySQL Then

                .Columns.Add("AccountID", 0) 'This is an invisible column with the unique ID
                .Columns.Add("ContactID", 0) 'This is an invisible column with the unique ID
                .Columns.Add("Reference", 50)
                .Columns.Add("Account Name", 150)
                .Columns.Add("Contact Name", 150)
                .Columns.Add("Office Phone", 150)
                .Columns.Add("Fax", 100)
                .Columns.Add("Altern.", 100)
                .Columns.Add("Data", 100)
                .Columns.Add("Mobile", 100)
                .Columns.Add("Pager", 100)
                .Columns.Add("C_Home", 100)
                .Columns.Add("C_Cell", 100)
                .Columns.Add("C_Work", 100)
                .Columns.Add("C_Other", 100)
                .Columns.Add("C_Fax", 100)
                .Columns.Add("C_Assist.", 100)

            Else
                .Columns.Add("ProfileID", 0) 'This is an invisible column with the unique ID
                .Columns.Add("ContactID", 0) 'This is an invisible column with the unique ID
                .Columns.Add("Reference", 50)
                .Columns.Add("Account Name", 150)
                .Columns.Add("Contact Name", 150)
                .Columns.Add("Office Phone", 150)
                .Columns.Add("Fax", 100)
                .Columns.Add("Data", 100)
                .Columns.Add("Other", 100)
                .Columns.Add("Cell", 100)
                .Columns.Add("Cell_Name", 100)
                .Columns.Add("Pager", 100)
                .Columns.Add("Pager_N", 100)
                .Columns.Add("C_Cell", 100)
            End If

        End With

    End Sub
    ''' <summary>
    ''' Blocks until the dialog closes. On True, AccountID and ContactID receive the chosen row's ID
    ''' strings. On False, or after an error (shown in a message box), they are left as the caller
    ''' passed them.
    ''' </summary>
    Public Function LoadTheForm(ByVal StartingString As String, ByRef AccountID As Object, ByRef ContactID As Object) As Boolean

        Dim lbRetVal As Boolean = False

        Try

            FormOK = False
            ' The double-click handler replaces this with a clone before setting FormOK.
            mlitem = New ListViewItem
            txtAnyPhone.Text = StartingString
            My.Application.DoEvents()

            ' ShowDialog blocks this method, so the first search is started from the timer tick
            ' once the form is up.
            Timer1.Enabled = True

            'We need the Modal form
            Me.ShowDialog()

            If FormOK Then
                If mlitem Is Nothing Then
                    'Do nothing
                Else
                    ' SubItems(0) is the item's own text, the AccountID column. The values arrive
                    ' as strings even though the parameters are Object.
                    AccountID = mlitem.SubItems(0).Text
                    ContactID = mlitem.SubItems(1).Text
                End If

                lbRetVal = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message & " from frmAnyPhone\LoadTheForm")
            Return False
        Finally

        End Try

        Return lbRetVal

    End Function
    ''' <summary>
    ''' Fills the list with every account/contact row whose corporation name, account name, contact
    ''' first or last name, or any account or contact phone field contains the box text. Rows are
    ''' added one at a time with DoEvents in between, so the user can stop or restart the load.
    ''' </summary>
    Private Sub LoadTheListFromMySQL()


        Dim ldt As New DataTable
        ' A load started from DoEvents below ends this one, so their rows are not mixed.
        miLoadCount += 1
        Dim iThisLoad As Integer = miLoadCount

        Me.Cursor = Cursors.WaitCursor

        Try

            lstAccounts.Items.Clear()

            ' Turns sorting off before filling so rows appear in the order the query returns them.
            lstAccounts.Sorting = SortOrder.None
            ' Removing % keeps the user from adding wildcards. Backslashes and single quotes are
            ' doubled so they stay literal inside the quoted LIKE pattern. Example: "O'Neil %"
            ' becomes "O''Neil". An empty box gives LIKE '%%', which matches any row where a
            ' tested column is not NULL.
            Dim s As String = txtAnyPhone.Text.Replace("%", "").Trim.Replace("\", "\\").Replace("'", "''")


            Dim lsSQL As String = ""

            ' The two phone_fax columns get separate aliases because the DataTable needs distinct
            ' column names. The names read below must equal these aliases.
            lsSQL = lsSQL & "SELECT " & vbTab & "`accounts`.`id` as AccountID, `contacts`.`id` as ContactID, `accounts_cstm`.`reference_number_c`, `accounts`.`name`, `accounts`.`phone_office`, `accounts`.`phone_fax` as accounts_phone_fax, `accounts`.`phone_alternate`, `accounts_cstm`.`phone_data_c`, `accounts_cstm`.`phone_mobile_c`                "
            lsSQL = lsSQL & "           , `accounts_cstm`.`phone_pager_c`, `contacts`.`phone_home`, `contacts`.`phone_mobile`, `contacts`.`phone_work`, `contacts`.`phone_other`, `contacts`.`phone_fax` as contacts_phone_fax, `contacts`.`assistant_phone`, CONCAT (`contacts`.`first_name`, ' ', `contacts`.`last_name`) AS fullname                "
            lsSQL = lsSQL & "FROM `sugarcrm`.`accounts`                "
            ' The inner join drops accounts with no accounts_cstm row. The left joins keep
            ' accounts without a corporation or contacts, and an account with several contacts
            ' gives one row per contact.
            lsSQL = lsSQL & "    INNER JOIN `sugarcrm`.`accounts_cstm` ON (`accounts`.`id` = `accounts_cstm`.`id_c`) "
            lsSQL = lsSQL & "    LEFT JOIN `sugarcrm`.`gr_corporations_accounts_c` ON (`accounts`.`id` = `gr_corporations_accounts_c`.`gr_corporations_accountsaccounts_idb`) "
            lsSQL = lsSQL & "    LEFT JOIN `sugarcrm`.`accounts_contacts` ON (`accounts_cstm`.`id_c` = `accounts_contacts`.`account_id`) "
            lsSQL = lsSQL & "    LEFT JOIN `sugarcrm`.`contacts` ON (`accounts_contacts`.`contact_id` = `contacts`.`id`)  "
            lsSQL = lsSQL & "    LEFT JOIN `sugarcrm`.`gr_corporations` ON (`gr_corporations_accounts_c`.`gr_corporations_accountsgr_corporations_ida` = `gr_corporations`.`id`)  "
            ' The conditions are ORed, so one matching field is enough for a row to appear.
            lsSQL = lsSQL & "WHERE (`gr_corporations`.`name` LIKE '%" & s & "%')  "
            lsSQL = lsSQL & "OR     (`accounts`.`name` LIKE '%" & s & "%')                "
            lsSQL = lsSQL & "OR     (`accounts`.`phone_office` LIKE '%" & s & "%')                "
            lsSQL = lsSQL & "OR     (`accounts`.`phone_fax` LIKE '%" & s & "%')                "
            lsSQL = lsSQL & "OR     (`accounts`.`phone_alternate` LIKE '%" & s & "%')                "
            lsSQL = lsSQL & "OR     (`accounts_cstm`.`phone_data_c` LIKE '%" & s & "%')                "
            lsSQL = lsSQL & "OR     (`accounts_cstm`.`phone_mobile_c` LIKE '%" & s & "%')                "
            lsSQL = lsSQL & "OR     (`accounts_cstm`.`phone_pager_c` LIKE '%" & s & "%')                 "

            lsSQL = lsSQL & "OR     (`contacts`.`phone_home` LIKE '%" & s & "%')                "
            lsSQL = lsSQL & "OR     (`contacts`.`phone_mobile` LIKE '%" & s & "%')                "
            lsSQL = lsSQL & "OR     (`contacts`.`phone_work` LIKE '%" & s & "%')                "
            lsSQL = lsSQL & "OR     (`contacts`.`phone_other` LIKE '%" & s & "%')                "
            lsSQL = lsSQL & "OR     (`contacts`.`phone_fax` LIKE '%" & s & "%')                "
            lsSQL = lsSQL & "OR     (`contacts`.`assistant_phone` LIKE '%" & s & "%')                "


            lsSQL = lsSQL & "OR     (`contacts`.`first_name` LIKE '%" & s & "%')                "
            lsSQL = lsSQL & "OR     (`contacts`.`last_name` LIKE '%" & s & "%')                "


            ' Column values that are NULL come back as DBNull, whose ToString is an empty string.
            ' Accounts with no contact therefore show blank contact cells.
            ldt = RESTBigGet(lsSQL)

            If ldt.Rows.Count > 0 Then

                For lnRowCount As Integer = 0 To ldt.Rows.Count - 1

                    ' The row's own text becomes column 0 (AccountID). The sub-items then follow
                    ' SetList's column order.
                    Dim itmx As ListViewItem = lstAccounts.Items.Add(ldt.Rows(lnRowCount).Item("AccountID").ToString)
                    itmx.UseItemStyleForSubItems = True
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("ContactID").ToString)
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("reference_number_c").ToString)
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("name").ToString)
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("fullname").ToString)
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("phone_office").ToString)
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("accounts_phone_fax").ToString)
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("phone_alternate").ToString)
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("phone_data_c").ToString)
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("phone_mobile_c").ToString)
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("phone_pager_c").ToString)
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("phone_home").ToString)
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("phone_mobile").ToString)
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("phone_work").ToString)
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("phone_other").ToString)
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("contacts_phone_fax").ToString)
                    itmx.SubItems.Add(ldt.Rows(lnRowCount).Item("assistant_phone").ToString)


                    ' Lets Escape, the Stop button and Enter be handled while the list is filling.
                    ' Enter here runs a whole new load before control returns.
                    My.Application.DoEvents()

                    ' Example: load 1 is at row 30 when Enter starts load 2, which raises
                    ' miLoadCount to 2 and refills the list. Back in load 1, 1 <> 2, so it exits
                    ' instead of appending its remaining rows.
                    If mbStopLoadingTheList Or iThisLoad <> miLoadCount Then
                        Exit For
                    End If

                Next lnRowCount

            End If

        Catch ex As Exception
            MsgBox(ex.Message & " from frmAnyPhone\LoadTheListFromMySQL")
        Finally

            ' Runs on error as well, so the table is released whether or not the load finished.
            ldt.Dispose()
            ldt = Nothing

        End Try

        ' Reached after an error too, because the Catch shows the message and does not rethrow.
        Me.Cursor = Cursors.Default


    End Sub
    ''' <summary>
    ''' Any exception from the sort helper is ignored, so a failed sort leaves the list as it was.
    ''' </summary>
    Private Sub lstAccounts_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstAccounts.ColumnClick
        Try
            SortMyListViewByColumn(lstAccounts, e.Column, False)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub lstAccounts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAccounts.DoubleClick

        Try

            With lstAccounts
                If .SelectedItems.Count > 0 Then
                    ' The clone is kept in mlitem so LoadTheForm can read it after the form has
                    ' closed.
                    mlitem = .SelectedItems(0).Clone()
                    FormOK = True
                    Me.Close()
                End If


            End With

        Catch ex As Exception
            MsgBox(ex.Message & " from frmAnyPhone\lstAccounts_DoubleClick")
        Finally

        End Try

    End Sub
    ''' <summary>
    ''' Enter starts a new search. SuppressKeyPress stops the key from reaching the text box. Escape
    ''' only sets the stop flag, which the running load sees after its next row.
    ''' </summary>
    Private Sub txtAnyPhone_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAnyPhone.KeyDown
        If e.KeyCode = Keys.Enter Then
            mbPressedEnter = True
            e.SuppressKeyPress = True
            LoadTheRightList()
        Else
            If e.KeyCode = Keys.Escape Then
                mbStopLoadingTheList = True
            End If
            'Reset
            mbPressedEnter = False
        End If
    End Sub

    Private Sub frmAnyPhone_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing


    End Sub

    ''' <summary>
    ''' Same stop flag as the text box's Escape, for when the key reaches the form itself.
    ''' </summary>
    Private Sub frmAnyPhone_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            mbStopLoadingTheList = True
        Else

        End If
    End Sub

    Private Sub frmAnyPhone_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetList()
    End Sub
    ''' <summary>
    ''' Clears the stop flag first so an earlier stop does not end this load at once. The Stop
    ''' button is visible only while the load runs, and the Finally hides it again. The MySQL loader
    ''' is called in every case.
    ''' </summary>
    Private Sub LoadTheRightList()
        Try
            mbStopLoadingTheList = False

            cmdStop.Visible = True

            LoadTheListFromMySQL()

        Catch ex As Exception

        Finally
            cmdStop.Visible = False
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Disabled first so the timer fires once per LoadTheForm call.
        Timer1.Enabled = False
        ' Focus moves to the list before the initial load starts.
        lstAccounts.Focus()
        LoadTheRightList()
    End Sub

    Private Sub txtAnyPhone_TextChanged(sender As Object, e As EventArgs) Handles txtAnyPhone.TextChanged

    End Sub

    Private Sub lstAccounts_KeyDown(sender As Object, e As KeyEventArgs) Handles lstAccounts.KeyDown
    End Sub

    Private Sub lstAccounts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAccounts.SelectedIndexChanged

    End Sub

    Private Sub cmdStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        ' The running load checks this flag after its next DoEvents and stops adding rows.
        mbStopLoadingTheList = True
        cmdStop.Visible = False
    End Sub
End Class
