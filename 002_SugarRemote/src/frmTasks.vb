''' <summary>
''' Shows the project tasks assigned to the logged-on user (gsUserID) in ListView1. Load builds the
''' seven columns, then LoadTheList queries project_task through RESTBigGet and adds one item per
''' row, most recently modified first. Refresh reruns the same query, and a column click hands
''' sorting to SortMyListViewByColumn.
''' </summary>
Public Class frmTasks

    Private msModuleName As String = "frmTasks"
    Private MakeMoveTransparent As New TransparentMoveResize_class(Me)

    Private Sub frmTasks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Columns in the order of ProjectTask_e
            With ListView1
                .Columns.Clear()
                ' Zero width hides the id while keeping it as each item's Text, the first value
                ' LoadTheList adds per row.
                .Columns.Add("ID", 0)
                .Columns.Add("Entered", 130)
                .Columns.Add("Modified", 130)
                .Columns.Add("Task", 250)
                .Columns.Add("Status", 90)
                .Columns.Add("% Complete", 85)
                .Columns.Add("Priority", 60)
            End With
            LoadTheList()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmTasks_Load", ex.Message, Erl())
        End Try
    End Sub

    ''' <summary>
    ''' Lists the project tasks assigned to the logged-on user, last modified first.
    ''' </summary>
    Private Sub LoadTheList()
        Dim dt As New DataTable
        Try
            ListView1.Items.Clear()
            ' Cleared so that a sort order left set does not reorder items as they are added,
            ' which keeps the query's date_modified DESC order.
            ListView1.Sorting = SortOrder.None
            Dim sSQL As String = ""
            sSQL += " SELECT `id`, `date_entered`, `date_modified`, `name`, `status`, `percent_complete`, `priority` "
            sSQL += " FROM `sugarcrm`.`project_task` "
            sSQL += " WHERE `deleted` = 0 AND `assigned_user_id` = '" & SqlText(gsUserID) & "' "
            sSQL += " ORDER BY `date_modified` DESC "
            dt = RESTBigGet(sSQL)
            For x As Integer = 0 To dt.Rows.Count - 1
                ' Subitems are added in the same order as the columns built in Load. Item throws
                ' for a column name the query did not return, which ends the loop with the rows
                ' already added kept.
                Dim oItem As ListViewItem = ListView1.Items.Add(dt.Rows(x).Item("id").ToString())
                oItem.SubItems.Add(dt.Rows(x).Item("date_entered").ToString())
                oItem.SubItems.Add(dt.Rows(x).Item("date_modified").ToString())
                oItem.SubItems.Add(dt.Rows(x).Item("name").ToString())
                oItem.SubItems.Add(dt.Rows(x).Item("status").ToString())
                oItem.SubItems.Add(dt.Rows(x).Item("percent_complete").ToString())
                oItem.SubItems.Add(dt.Rows(x).Item("priority").ToString())
            Next x
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheList", ex.Message, Erl())
        Finally
            dt.Dispose()
            dt = Nothing
            ' This runs in Finally, so the count is shown even after a failed query, when it reads
            ' 0 because the list was cleared first.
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
