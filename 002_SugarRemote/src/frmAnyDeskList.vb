''' <summary>
''' Shows a searchable list of remote-desktop client records fetched with a SQL query sent through
''' modREST, and lets the user copy a record or connect to its machine. On load, SetList builds the
''' columns, then LoadTheList fills them; Refresh, the cmd button and Enter in the search box all
''' run LoadTheList again. The column order set in SetList must match the order of SubItems added in
''' LoadTheList, because the copy and connect handlers read the client ID by fixed sub-item index 2.
''' ConnectToSelected writes a temporary batch file, runs it, then deletes it, and
''' QuoteBatchArgument makes the ID safe to put on that command line.
''' </summary>
Public Class frmAnyDeskList
#Region " Variables "
    ''' <summary>
    ''' Passed as the module name to every log call in this form.
    ''' </summary>
    Private msModuleName As String = "frmAnyDeskList"
    Dim MakeMoveTransparent As New TransparentMoveResize_class(Me)
#End Region
#Region "Form Events"
    ''' <summary>
    ''' Column 0 holds the record ID at width 0, so it stays hidden but keeps sub-item indexes
    ''' aligned: "AnyDesk ID" is index 2, which the copy and connect handlers use.
    ''' </summary>
    Private Sub SetList()
        Try
            With ListView1
                .View = View.Details
                .MultiSelect = False
                .FullRowSelect = True

                .Columns.Clear()
                .Columns.Add("ID", 0) '0
                .Columns.Add("Date Created", 123)  '1
                .Columns.Add("AnyDesk ID", 77)
                .Columns.Add("Alias", 147)
                .Columns.Add("PC Name", 125)
                .Columns.Add("IP Address", 126)
                .Columns.Add("User", 93)
                .Columns.Add("Domain", 132)
                .Columns.Add("Windows", 208)
                .Columns.Add("Location", 136)
            End With
        Catch ex As Exception
            modErrorHandling.WriteToLog(msModuleName, "SetList", ex.Message, Erl)
        End Try
    End Sub
    Private Sub frmAnyDeskList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            SetList()
            ' Selecting the first limit entry before the first load means the LIMIT clause built
            ' from cboLimit.Text has a value.
            cboLimit.SelectedIndex = 0
            LoadTheList()
        Catch ex As Exception
            modErrorHandling.WriteToLog(msModuleName, "frmAnyDeskList_Load", ex.Message, Erl)
        End Try
    End Sub
#End Region

#Region "Functions"
    Private Sub LoadTheList()
        Dim dt As New DataTable
        Try
            ' Sorting is switched off so the rows keep the query's newest-first order instead of
            ' an order left over from an earlier column-header sort.
            ListView1.Items.Clear()
            ListView1.Sorting = SortOrder.None
            Dim sSql As String = ""
            ' Backslashes are doubled, then single quotes are doubled, so the text stays inside
            ' the quoted LIKE patterns. For example, O'Brien becomes O''Brien and a\b becomes
            ' a\\b.
            Dim sSearch As String = txtSearch.Text.Trim.Replace("\", "\\").Replace("'", "''")
            sSql = sSql & " Select * "
            sSql = sSql & " FROM `evbevio`.`tblanydesk` "
            ' The filter is added only when the trimmed search text is not empty. Each listed
            ' column is a substring match, joined with OR, so a hit in any column keeps the row.
            If txtSearch.Text.Trim <> "" Then
                sSql = sSql & " WHERE (`DateCreated` LIKE '%" & sSearch & "%') "
                sSql = sSql & "    OR (`AnyDeskID` LIKE '%" & sSearch & "%') "
                sSql = sSql & "    OR (`AnyDeskName` LIKE '%" & sSearch & "%') "
                sSql = sSql & "    OR (`AnyDeskLocation` LIKE '%" & sSearch & "%') "
                sSql = sSql & "    OR (`ComputerName` LIKE '%" & sSearch & "%') "
                sSql = sSql & "    OR (`IpAddress` LIKE '%" & sSearch & "%') "
                sSql = sSql & "    OR (`CurrentUser` LIKE '%" & sSearch & "%') "
                sSql = sSql & "    OR (`Domain` LIKE '%" & sSearch & "%') "
                sSql = sSql & "    OR (`OS` LIKE '%" & sSearch & "%') "
            End If
            sSql = sSql & " ORDER BY `DateCreated` DESC "
            sSql = sSql & " LIMIT " & cboLimit.Text
            dt = modREST.RESTBigGet(sSql)

            ' Each row adds one item with the ID as its text, then one sub-item per visible
            ' column, in the same order as SetList. The sub-item index therefore equals the column
            ' index.
            For iRow As Integer = 0 To dt.Rows.Count - 1
                Dim oListViewItem As ListViewItem = ListView1.Items.Add(dt.Rows(iRow).Item("ID").ToString)
                oListViewItem.UseItemStyleForSubItems = True
                oListViewItem.SubItems.Add(dt.Rows(iRow).Item("DateCreated").ToString)
                oListViewItem.SubItems.Add(dt.Rows(iRow).Item("AnyDeskID").ToString) '2
                oListViewItem.SubItems.Add(dt.Rows(iRow).Item("AnyDeskName").ToString)
                oListViewItem.SubItems.Add(dt.Rows(iRow).Item("ComputerName").ToString)
                oListViewItem.SubItems.Add(dt.Rows(iRow).Item("IpAddress").ToString)
                oListViewItem.SubItems.Add(dt.Rows(iRow).Item("CurrentUser").ToString)
                oListViewItem.SubItems.Add(dt.Rows(iRow).Item("Domain").ToString)
                oListViewItem.SubItems.Add(dt.Rows(iRow).Item("OS").ToString)
                oListViewItem.SubItems.Add(dt.Rows(iRow).Item("AnyDeskLocation").ToString)
            Next

        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "LoadTheList", ex.Message, Erl)
        Finally
            ' This runs on both success and failure. The count label shows however many rows were
            ' added before any error.
            dt.Dispose()
            dt = Nothing

            lblListCount.Text = "List Count: " & ListView1.Items.Count
        End Try
    End Sub


#End Region

    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click
        LoadTheList()
    End Sub

    Private Sub cmd_Click(sender As Object, e As EventArgs) Handles cmd.Click
        LoadTheList()
    End Sub

    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Sorts by the clicked column index. Because LoadTheList resets Sorting, a reload returns
        ' to date order.
        modControls.SortMyListViewByColumn(ListView1, e.Column, False)
    End Sub
    Private Sub CopyIDToMemoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyIDToMemoryToolStripMenuItem.Click
        Try
            If (ListView1.SelectedItems.Count > 0) Then
                ' Index 2 is the client ID column; column 0 is the hidden database ID.
                My.Computer.Clipboard.SetText(ListView1.SelectedItems.Item(0).SubItems(2).Text)
            End If
        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "CopyIDToMemoryToolStripMenuItem_Click", ex.Message, Erl)
        End Try
    End Sub

    Private Sub CopyAllToMemoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyAllToMemoryToolStripMenuItem.Click
        Try
            If ListView1.SelectedItems.Count > 0 Then
                Dim sCopy As String = ""
                ' Starting at 1 skips the hidden ID column. Each line reads "header = value", for
                ' example "PC Name = value" followed by CRLF.
                For x As Integer = 1 To ListView1.Columns.Count - 1
                    sCopy &= ListView1.Columns(x).Text & " = " & ListView1.SelectedItems.Item(0).SubItems(x).Text & vbCrLf
                Next
                My.Computer.Clipboard.SetText(sCopy)
            End If
        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "CopyAllToMemoryToolStripMenuItem_Click", ex.Message, Erl)
        End Try
    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                ' Suppressing the key press stops Enter from reaching the text box as input once
                ' the search has started.
                e.SuppressKeyPress = True
                LoadTheList()
            End If
        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "txtSearch_KeyDown", ex.Message, Erl)
        End Try
    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        ' Double-click asks for confirmation first; the context-menu path below connects straight
        ' away.
        If MsgBox("Do you want to connect to this PC?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ConnectToSelected()
        End If
    End Sub

    Private Sub ConnectToIDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConnectToIDToolStripMenuItem.Click
        ConnectToSelected()
    End Sub

    Private Sub ConnectToSelected()
        Try
            If (ListView1.SelectedItems.Count > 0) Then

                Dim sThisID As String = ListView1.SelectedItems.Item(0).SubItems(2).Text

                'create bat file
                Dim sCommand As String = ""
                Dim sBatFile As String = System.IO.Path.GetTempPath() & "ConnectToMyAnyDeskClient.bat"
                ' Builds a single command line: a fixed text is echoed into the configured
                ' executable's standard input, followed by the quoted ID and the --with-password
                ' switch.
                sCommand = "echo ANYDESK_PASSWORD_PLACEHOLDER | " & modProgram.gsAnyDeskPath & " " & QuoteBatchArgument(sThisID) & " --with-password"

                IO.File.WriteAllText(sBatFile, sCommand)
                modWindows.RunMyProccess(sBatFile, "", False, False, "", False, 0)
                ' The pause keeps the batch file in place for the started process before the file
                ' is deleted.
                modWindows.Wait(2)
                IO.File.Delete(sBatFile)

            End If
        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "ConnectToSelected", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Quotes, CR, LF and NUL are rejected because they would end the quoted argument or the
    ''' command line. The exception is caught and logged in ConnectToSelected, so no connection is
    ''' attempted. Percent signs are doubled so batch variable expansion leaves them as literals;
    ''' for example, 12%3 becomes "12%%3".
    ''' </summary>
    Private Function QuoteBatchArgument(ByVal sValue As String) As String
        If sValue.IndexOfAny(New Char() {""""c, ChrW(13), ChrW(10), ChrW(0)}) >= 0 Then
            Throw New ArgumentException("The selected ID contains characters that cannot be passed on the command line.")
        End If
        Return """" & sValue.Replace("%", "%%") & """"
    End Function

End Class
