''' <summary>
''' Shows the open, non-deleted cases with each case's account name, newest first. Load defines the
''' columns and fills the list, Refresh reruns the same query and rebuilds the list, and a column
''' click hands sorting to SortMyListViewByColumn. The case id rides in each item's text, and a
''' label reports how many rows are listed.
''' </summary>
Public Class frmCases

    Private msModuleName As String = "frmCases"
    Private MakeMoveTransparent As New TransparentMoveResize_class(Me)

    Private Sub frmCases_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            With ListView1
                .Columns.Clear()
                ' Width 0 hides this column, but the id is still held in each item's text.
                .Columns.Add("ID", 0)
                .Columns.Add("Number", 60)
                .Columns.Add("Date Entered", 130)
                .Columns.Add("Subject", 250)
                .Columns.Add("Account", 180)
                .Columns.Add("Status", 90)
                .Columns.Add("Priority", 60)
            End With
            LoadTheList()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmCases_Load", ex.Message, Erl())
        End Try
    End Sub

    ''' <summary>
    ''' Lists the open cases with their accounts, newest first.
    ''' </summary>
    Private Sub LoadTheList()
        Dim dt As New DataTable
        Try
            ListView1.Items.Clear()
            ' Turning automatic sorting off keeps the rows in the query's newest-first order as
            ' they are added.
            ListView1.Sorting = SortOrder.None
            Dim sSQL As String = ""
            sSQL += " SELECT `cases`.`id`, `cases`.`case_number`, `cases`.`date_entered`, `cases`.`name`, `accounts`.`name` AS `AccountName`, `cases`.`status`, `cases`.`priority` "
            sSQL += " FROM `sugarcrm`.`cases` "
            sSQL += " LEFT JOIN `sugarcrm`.`accounts` ON (`cases`.`account_id` = `accounts`.`id`) "
            ' NOT LIKE 'Closed%' drops every status that starts with Closed, and the LEFT JOIN
            ' above keeps cases with no account, showing an empty Account.
            sSQL += " WHERE `cases`.`deleted` = 0 AND `cases`.`status` NOT LIKE 'Closed%' "
            sSQL += " ORDER BY `cases`.`date_entered` DESC "
            dt = RESTBigGet(sSQL)
            For x As Integer = 0 To dt.Rows.Count - 1
                Dim oItem As ListViewItem = ListView1.Items.Add(dt.Rows(x).Item("id").ToString())
                oItem.SubItems.Add(dt.Rows(x).Item("case_number").ToString())
                oItem.SubItems.Add(dt.Rows(x).Item("date_entered").ToString())
                oItem.SubItems.Add(dt.Rows(x).Item("name").ToString())
                oItem.SubItems.Add(dt.Rows(x).Item("AccountName").ToString())
                oItem.SubItems.Add(dt.Rows(x).Item("status").ToString())
                oItem.SubItems.Add(dt.Rows(x).Item("priority").ToString())
            Next x
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheList", ex.Message, Erl())
        Finally
            dt.Dispose()
            dt = Nothing
            ' This is set in Finally so the count shows even after an error, counting only the
            ' rows added before it.
            lblListCount.Text = "List Count: " & ListView1.Items.Count
        End Try
    End Sub

    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click
        LoadTheList()
    End Sub

    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        SortMyListViewByColumn(ListView1, e.Column, False)
    End Sub

End Class
