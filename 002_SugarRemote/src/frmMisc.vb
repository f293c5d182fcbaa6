''' <summary>
''' Lists miscellaneous entries, either for one account or for all accounts, with a text search.
''' LoadTheForm stores the account ID and shows the form; the Load event then sets the header and
''' the New button from that ID and fills the list. Double-clicking an entry or pressing New opens
''' frmMiscEdit. When the editor returns True, the list is reloaded and the edited entry is selected
''' again. Reload and Search both rebuild the list from the current filter and search text.
''' </summary>
Public Class frmMisc
    Private msModuleName As String = "frmMisc"
    ' The account whose entries are listed; "" lists the entries of all accounts.
    Private msAccountID As String = ""

    ''' <summary>
    ''' Shows the miscellaneous entries of one account beside the calling form.
    ''' </summary>
    Public Function LoadTheForm(ByVal CallingForm As Form, ByVal AccountID As String) As Boolean
        LoadTheForm = False
        Try
            ' This has to be set before Show, because the Load event raised by the first Show
            ' reads it.
            msAccountID = AccountID
            Me.Show(CallingForm)
            LoadTheForm = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl())
        End Try
    End Function

    Private Sub frmMisc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblAccountID.Text = If(msAccountID = "", "All accounts", msAccountID)
        ' A new entry belongs to an account, so it can only be added from an account's list.
        cmdNew.Enabled = (msAccountID <> "")
        LoadMiscList()
    End Sub

    Private Function LoadMiscList() As Boolean
        LoadMiscList = False

        Dim oData As DataTable = New DataTable

        Try
            Me.Cursor = Cursors.WaitCursor
            lstMisc.Items.Clear()

            Dim sSQL As String = ""
            sSQL += " SELECT `gr_miscellaneous`.`id`, `gr_miscellaneous`.`name`, `gr_miscellaneous`.`value_1`, `gr_miscellaneous`.`value_2` "
            sSQL += "     , `accounts`.`id` AS `account_id`, `accounts`.`name` AS `account_name` "
            sSQL += " FROM `sugarcrm`.`gr_miscellaneous` "
            ' LEFT JOINs keep entries that have no account link; with an account filter, the WHERE
            ' clause on the link column drops those entries.
            sSQL += "     LEFT JOIN `sugarcrm`.`gr_miscellaneous_accounts_c` ON (`gr_miscellaneous`.`id` = `gr_miscellaneous_accounts_c`.`gr_miscellaneous_accountsgr_miscellaneous_idb` AND `gr_miscellaneous_accounts_c`.`deleted` = 0) "
            sSQL += "     LEFT JOIN `sugarcrm`.`accounts` ON (`gr_miscellaneous_accounts_c`.`gr_miscellaneous_accountsaccounts_ida` = `accounts`.`id`) "
            sSQL += " WHERE (`gr_miscellaneous`.`deleted` = 0) "
            If msAccountID <> "" Then
                sSQL += " AND (`gr_miscellaneous_accounts_c`.`gr_miscellaneous_accountsaccounts_ida` = '" & SqlText(msAccountID) & "') "
            End If
            If txtSearch.Text.Trim <> "" Then
                ' The search text is matched as a substring of the name, both values and the
                ' account name joined by spaces; CONCAT_WS skips NULLs, so entries without an
                ' account can still match.
                sSQL += " AND (CONCAT_WS(' ', `gr_miscellaneous`.`name`, `gr_miscellaneous`.`value_1`, `gr_miscellaneous`.`value_2`, `accounts`.`name`) LIKE '%" & SqlText(txtSearch.Text.Trim) & "%') "
            End If
            ' Entries without an account have a NULL account name, which MySQL puts first in
            ' ascending order.
            sSQL += " ORDER BY `accounts`.`name` ASC, `gr_miscellaneous`.`name` ASC; "

            oData = RESTBigGet(sSQL)

            For i As Integer = 0 To oData.Rows.Count - 1
                ' Column 0 holds the entry ID, which ReselectListViewItem searches; the Tag keeps
                ' the account ID for editing.
                With lstMisc.Items.Add(oData.Rows(i)("id").ToString)
                    .SubItems.Add(oData.Rows(i)("name").ToString)
                    .SubItems.Add(oData.Rows(i)("value_1").ToString)
                    .SubItems.Add(oData.Rows(i)("value_2").ToString)
                    .SubItems.Add(oData.Rows(i)("account_name").ToString)
                    .Tag = oData.Rows(i)("account_id").ToString
                End With
            Next

            LoadMiscList = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadMiscList", ex.Message, Erl())
        Finally
            oData.Dispose()
            oData = Nothing
            ' The count is updated even after a failed load, so it shows however many rows were
            ' added.
            lblListCount.Text = "List Count: " & lstMisc.Items.Count
            Me.Cursor = Cursors.Default
        End Try
    End Function

    Private Sub EditMisc(ByVal sID As String, ByVal sAccountID As String)
        Try
            Dim frmMyMiscEdit As New frmMiscEdit
            ' Only a True result from the editor causes a reload, after which the entry with this
            ' ID is selected again in column 0.
            If frmMyMiscEdit.LoadTheForm(sID, sAccountID, Me) Then
                LoadMiscList()
                ReselectListViewItem(lstMisc, sID, 0)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "EditMisc", ex.Message, Erl())
        End Try
    End Sub

    Private Sub lstMisc_DoubleClick(sender As Object, e As EventArgs) Handles lstMisc.DoubleClick
        If lstMisc.SelectedItems.Count > 0 Then
            ' The Tag is passed as the account ID; for an entry without an account, the NULL
            ' converted by ToString gives "".
            EditMisc(lstMisc.SelectedItems(0).Text, lstMisc.SelectedItems(0).Tag)
        End If
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        ' A new entry always belongs to the account this form was opened for.
        EditMisc("", msAccountID)
    End Sub

    Private Sub cmdReload_Click(sender As Object, e As EventArgs) Handles cmdReload.Click
        LoadMiscList()
    End Sub

    Private Sub cmdSearch_Click(sender As Object, e As EventArgs) Handles cmdSearch.Click
        LoadMiscList()
    End Sub
End Class
