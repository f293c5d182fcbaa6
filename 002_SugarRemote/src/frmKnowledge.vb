''' <summary>
''' Shows and edits one knowledge record through the SugarCRM REST helpers. LoadTheForm clears the
''' fields and picks a mode from the ID. A blank ID opens a modal dialog for a new record. Any other
''' ID has LoadTheRecord fill in the name, the description and the linked document names, and then
''' shows the form without blocking. cmdSave_Click inserts or updates the record and closes the form
''' on success. msKnowledgeID and mbSaved link these steps: the ID chooses insert or update, and
''' mbSaved is what the new-record dialog call returns.
''' </summary>
Public Class frmKnowledge

    Private msModuleName As String = "frmKnowledge"
    Private MakeMoveTransparent As New TransparentMoveResize_class(Me)
    Private msKnowledgeID As String = ""
    Private mbSaved As Boolean = False

    ''' <summary>
    ''' ID "" opens a new record as a dialog and returns True once it is saved; a listed ID opens
    ''' the record in its own window, captioned with its name, and returns True once it is loaded.
    ''' </summary>
    Public Function LoadTheForm(ByVal ID As String, ByRef CallingForm As Form) As Boolean
        Dim bReturnValue As Boolean = False
        Try
            ' Everything a previous call may have left is reset, so a reused instance never shows
            ' an old name, old documents or an old saved flag.
            msKnowledgeID = ID
            mbSaved = False
            txtName.Text = ""
            txtDescription.Text = ""
            lstDocuments.Items.Clear()
            lblStatus.Text = ""
            If ID = "" Then
                Me.Text = "New Knowledge"
                ' ShowDialog blocks until the form closes, so the next line reads mbSaved only
                ' after the user has saved or cancelled.
                Me.ShowDialog(CallingForm)
                bReturnValue = mbSaved
            Else
                ' For an existing record the result only says whether the main row was found; the
                ' form is shown modeless, so any later save is not reported to the caller.
                bReturnValue = LoadTheRecord()
                Me.Show()
                Me.BringToFront()
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl())
        End Try
        Return bReturnValue
    End Function

    Private Function LoadTheRecord() As Boolean
        Dim bReturnValue As Boolean = False
        Dim dt As New DataTable
        Try
            ' The ID is passed through SqlText once and the result is used in both queries.
            Dim sID As String = SqlText(msKnowledgeID)
            Dim sSQL As String = ""
            sSQL += " SELECT `gr_knowledge`.`name`, `gr_knowledge`.`description` "
            sSQL += " FROM `sugarcrm`.`gr_knowledge` "
            sSQL += " WHERE `gr_knowledge`.`id` = '" & sID & "' "
            dt = RESTBigGet(sSQL)
            ' When no row matches, the name and description stay blank and the result stays False,
            ' but the document query below still runs.
            If dt.Rows.Count > 0 Then
                txtName.Text = dt.Rows(0).Item("name").ToString()
                txtDescription.Text = dt.Rows(0).Item("description").ToString()
                Me.Text = txtName.Text
                bReturnValue = True
            End If

            sSQL = ""
            sSQL += " SELECT `documents`.`document_name` "
            sSQL += " FROM `sugarcrm`.`gr_knowledge_documents_c` "
            ' The link table joins records to documents; both the link and the document must have
            ' deleted = 0, and the names are listed in alphabetical order.
            sSQL += " INNER JOIN `sugarcrm`.`documents` ON (`gr_knowledge_documents_c`.`gr_knowledge_documentsdocuments_idb` = `documents`.`id`) "
            sSQL += " WHERE `gr_knowledge_documents_c`.`gr_knowledge_documentsgr_knowledge_ida` = '" & sID & "' "
            sSQL += " AND `gr_knowledge_documents_c`.`deleted` = 0 AND `documents`.`deleted` = 0 "
            sSQL += " ORDER BY `documents`.`document_name` "
            dt = RESTBigGet(sSQL)
            For x As Integer = 0 To dt.Rows.Count - 1
                lstDocuments.Items.Add(dt.Rows(x).Item("document_name").ToString())
            Next x
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheRecord", ex.Message, Erl())
        Finally
            dt.Dispose()
            dt = Nothing
        End Try
        Return bReturnValue
    End Function

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            ' A name of only spaces counts as empty; the form stays open with the message shown.
            If txtName.Text.Trim = "" Then
                lblStatus.Text = "Please enter a name."
                txtName.Focus()
                Exit Sub
            End If

            Dim sFields As New Collections.Specialized.NameValueCollection
            sFields.Add("name", txtName.Text.Trim)
            sFields.Add("description", txtDescription.Text)
            ' Timestamps are taken in UTC and written in "yyyy-MM-dd HH:mm:ss" form.
            sFields.Add("date_modified", Format(DateTime.UtcNow, "yyyy-MM-dd HH:mm:ss"))
            sFields.Add("modified_user_id", gsUserID)

            If msKnowledgeID = "" Then
                Dim sID As String = GenerateSugarID()
                sFields.Add("id", sID)
                sFields.Add("date_entered", Format(DateTime.UtcNow, "yyyy-MM-dd HH:mm:ss"))
                sFields.Add("created_by", gsUserID)
                sFields.Add("assigned_user_id", gsUserID)
                sFields.Add("deleted", 0)
                ' The insert counts as saved only when RESTInsert returns the same ID that was
                ' generated; storing it in msKnowledgeID makes any later save an update.
                If RESTInsert("gr_knowledge", sFields) = sID Then
                    msKnowledgeID = sID
                    mbSaved = True
                End If
            Else
                ' An update counts as saved only when the result is exactly 1; a null result
                ' becomes 0 through MakeZeroIfNull and so counts as a failure.
                mbSaved = MakeZeroIfNull(RESTUpdate("gr_knowledge", msKnowledgeID, sFields, "id")) = 1
            End If

            If mbSaved Then
                Me.Text = txtName.Text.Trim
                ' Closing the form ends ShowDialog in new-record mode, and LoadTheForm then
                ' returns True.
                Me.Close()
            Else
                lblStatus.Text = "The record could not be saved."
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdSave_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
