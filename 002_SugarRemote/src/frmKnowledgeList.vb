''' <summary>
''' Lists knowledge entries from the sugarcrm database, each with the names of its linked documents,
''' and lets the user search them or open one. LoadTheList builds a MySQL query from the words in
''' txtSearch, fetches rows through RESTBigGet and merges each entry's rows into one ListView line.
''' Pressing Enter or clicking the open or search buttons reruns the full search sorted by name,
''' while LoadTheForm first shows the 15 newest entries. Double-clicking a row opens or reuses a
''' knowledge form, and creating a new entry refreshes the list afterwards.
''' </summary>
Public Class frmKnowledgeList

    Private msModuleName As String = "frmKnowledgeList"
    Private MakeMoveTransparent As New TransparentMoveResize_class(Me)

    Private Sub frmKnowledgeList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            Me.Dispose()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmKnowledgeList_FormClosing", ex.Message, Erl())
        End Try
    End Sub

    Private Sub frmKnowledgeList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Public Function LoadTheForm(ByRef ID As String, ByRef CallingForm As Form) As Boolean
        Dim bReturnValue As Boolean = False
        Try
            Me.Show()
            Me.BringToFront()
            ' The first view asks for the 15 newest entries by date_entered; any text already in
            ' txtSearch still filters them.
            LoadTheList(True)
            txtSearch.Focus()

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl())
        End Try
        LoadTheForm = bReturnValue
    End Function

    Private Function LoadTheList(Optional OnlyShowLast15 As Boolean = False) As Boolean
        Dim bReturnValue As Boolean = False
        Dim dt As New DataTable
        Try

            ListView1.Items.Clear()

            Dim sSQL As String = ""

            ' The two LEFT JOINs give one row per linked document, or a single row with empty
            ' document fields when an entry has no documents, so entries without documents still
            ' appear.
            sSQL += " SELECT `gr_knowledge`.`id` AS `KnowledgeID`,`gr_knowledge`.`name`,`gr_knowledge`.`description`, `documents`.`id` AS `DocumentID`,`documents`.`document_name`,`documents`.`description` AS `DocumentDescription` "
            sSQL += " FROM `sugarcrm`.`gr_knowledge` "
            sSQL += " LEFT JOIN `sugarcrm`.`gr_knowledge_documents_c` ON (`gr_knowledge`.`id` = `gr_knowledge_documents_c`.`gr_knowledge_documentsgr_knowledge_ida`) "
            sSQL += " LEFT JOIN `sugarcrm`.`documents` ON (`gr_knowledge_documents_c`.`gr_knowledge_documentsdocuments_idb` = `documents`.`id`) "
            sSQL += " WHERE (`gr_knowledge`.`deleted` =0) "


            ' An empty search box adds no filter, so every entry that is not deleted qualifies.
            If txtSearch.Text = "" Then
            Else
                sSQL += " AND ( "

                ' Words are split on single spaces and every word must match, for example "pump
                ' seal" gives (…'%pump%'…) AND (…'%seal%'…); a double space yields an empty word
                ' and a '%%' pattern.
                Dim arrWords() As String = txtSearch.Text.Split(" "c)
                Dim iCounter As Integer = 0
                For Each sWord As String In arrWords
                    iCounter += 1
                    ' Each word is matched against the entry name, the entry description or a
                    ' document name, with backslashes doubled and single quotes doubled so they
                    ' stay literal inside the quoted LIKE string.
                    sSQL += $" {IIf(iCounter = 1, "", " AND ")} (`gr_knowledge`.`name` like '%{sWord.Replace("\", "\\").Replace("'", "''")}%' OR `gr_knowledge`.`description` like '%{sWord.Replace("\", "\\").Replace("'", "''")}%' OR `documents`.`document_name` like '%{sWord.Replace("\", "\\").Replace("'", "''")}%'  ) "
                Next sWord

                sSQL += " ) "
            End If

            If OnlyShowLast15 Then
                sSQL += " ORDER BY `gr_knowledge`.`date_entered` DESC "
                sSQL += " LIMIT 15 "
            Else
                sSQL += " ORDER BY `gr_knowledge`.`name`; "
            End If


            dt = RESTBigGet(sSQL)

            ' Rows for one entry are merged only when they arrive one after another with the same
            ' KnowledgeID.
            If dt.Rows.Count > 0 Then
                Dim LastKnowledgeID As String = ""
                For x As Integer = 0 To dt.Rows.Count - 1

                    Dim sKnowledgeID As String = dt.Rows(x).Item("KnowledgeID").ToString()
                    ' A blank ID skips the row; a repeated ID appends its document_name to column
                    ' 3 of the last item, so documents A then B give "A, B".
                    If dt.Rows(x).Item("KnowledgeID").ToString() = "" Then
                        'Ignore the Record if the ID is blank
                    ElseIf sKnowledgeID = LastKnowledgeID Then
                        'Add to the existing records list of documents
                        ListView1.Items(ListView1.Items.Count - 1).SubItems(3).Text += ", " & dt.Rows(x).Item("document_name").ToString()
                    Else
                        ' Columns are ID, name, description and document names, matching the
                        ' SubItems indexes used when merging and on double-click.
                        Dim oItem As New ListViewItem(dt.Rows(x).Item("KnowledgeID").ToString())
                        oItem.SubItems.Add(dt.Rows(x).Item("name").ToString())
                        oItem.SubItems.Add(dt.Rows(x).Item("description").ToString())
                        oItem.SubItems.Add(dt.Rows(x).Item("document_name").ToString())
                        ListView1.Items.Add(oItem)
                    End If
                    ' Tracking the last ID after every row, blank ones included, is what detects
                    ' the next repeat.
                    LastKnowledgeID = sKnowledgeID
                Next x
                bReturnValue = True
            End If


            If OnlyShowLast15 Then
                lblStatus.Text = "Showing the last 15 entries..."
            Else
                ' Spaces are shown as AND to mirror how the words were combined, so "pump seal"
                ' reads [pump AND seal].
                lblStatus.Text = "Showing search result of [" & txtSearch.Text.Replace(" ", " AND ") & "]"
            End If
            ' The count is of merged entries, not of rows returned by the query.
            lblListCount.Text = CStr(ListView1.Items.Count)

            bReturnValue = True


        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheList", ex.Message, Erl())

        Finally
            dt.Dispose()
            dt = Nothing
        End Try
        Return bReturnValue
    End Function

    Private Sub cmdOpen_Click(sender As Object, e As EventArgs) Handles cmdOpen.Click
        LoadTheList()
    End Sub

    Private Sub cmdnew_Click(sender As Object, e As EventArgs) Handles cmdnew.Click

        Try

            If frmKnowledge.LoadTheForm("", Me) Then

                LoadTheList()


            End If


        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdnew_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub txtSearch_Click(sender As Object, e As EventArgs) Handles txtSearch.Click

    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Try
            If ListView1.SelectedItems.Count > 0 Then
                ' SubItems(1) holds the name column, and that value is what ShowMyForm receives.
                Dim sID As String = ListView1.SelectedItems(0).SubItems(1).Text
                If ShowMyForm(sID) Then

                Else
                    Dim f As New frmKnowledge
                    ' When ShowMyForm returns False, a new form is loaded with the ID from the
                    ' first column.
                    f.LoadTheForm(ListView1.SelectedItems(0).Text, Me)
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ListView1_DoubleClick", ex.Message, Erl())
        End Try
    End Sub


    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then
                ' Marking the key handled and suppressing the key press keeps Enter from reaching
                ' the text box after it starts a search.
                e.Handled = True
                e.SuppressKeyPress = True
                LoadTheList()
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "txtSearch_KeyDown", ex.Message, Erl())
        End Try
    End Sub

    Private Sub cmdSearch_Click(sender As Object, e As EventArgs) Handles cmdSearch.Click
        LoadTheList()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        frmInfo.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        frmInfo.Dispose()
    End Sub
End Class
