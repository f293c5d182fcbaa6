''' <summary>
''' A modal dialog that edits one gr_miscellaneous row and links it to an account. LoadTheForm fills
''' the descriptor list, stores the account ID in lblAccountID, and calls LoadTheRecord, which
''' stores the record ID in lblID and fills the fields; it then shows itself over the calling form.
''' SaveTheRecord reads both labels back, so they carry the state between loading and saving.
''' LoadTheForm returns mOK, which only cmdSave_Click sets True, and only after a successful save.
''' </summary>
Public Class frmMiscEdit
    Dim msModuleName As String = "frmMiscEdit"
    Private mOK As Boolean = False
    Private MakeMoveTransparent As New TransparentMoveResize_class(Me)

    Private Sub frmMiscEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmMiscEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Function LoadTheForm(ByRef ID As String, ByRef AccountID As String, ByRef CallingForm As Form) As Boolean
        LoadTheForm = False

        Try
            ' Reset on every call so a earlier successful save on this instance can't make a
            ' cancelled edit report True.
            mOK = False
            Dim sSQL As String

            lblAccountID.Text = AccountID

            sSQL = ""
            sSQL = sSQL & " SELECT DISTINCT `name`, `id` "
            sSQL = sSQL & " FROM `sugarcrm`.`gr_misc_descriptors` "
            sSQL = sSQL & " WHERE (`deleted` =0) "
            sSQL = sSQL & " ORDER BY `name` ASC; "
            PopulateComboBoxFromMySQL(cboDescriptor, "gr_misc_descriptors", "id", "name", sSQL)

            ' LoadTheRecord also returns True when no row matches, so a blank ID opens an empty
            ' form for a new record; the dialog is skipped only if loading throws.
            If LoadTheRecord(ID) = True Then
                Me.ShowDialog(CallingForm)
            End If

            LoadTheForm = mOK

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl)
        End Try
    End Function

    Public Function LoadTheRecord(ByRef ID As String) As Boolean
        LoadTheRecord = False

        Dim sSQL As String
        Dim oData As DataTable = New DataTable

        Try

            Me.Cursor = Cursors.WaitCursor
            lblID.Text = ID

            sSQL = ""
            sSQL = sSQL & " Select * "
            sSQL = sSQL & " from gr_miscellaneous "
            ' Backslashes and single quotes are doubled before the ID goes inside the quoted
            ' literal, e.g. O'B becomes O''B; a Nothing ID becomes an empty string.
            sSQL = sSQL & " where id = '" & If(ID, "").Replace("\", "\\").Replace("'", "''") & "' "
            sSQL = sSQL & "  "

            oData = RESTBigGet(sSQL)

            If oData.Rows.Count > 0 Then
                ' If several rows came back, the fields end up holding the last row's values.
                For Y = 0 To oData.Rows.Count - 1
                    cboDescriptor.Text = oData.Rows(Y)("name").ToString
                    txtValue1.Text = oData.Rows(Y)("value_1").ToString
                    txtValue2.Text = oData.Rows(Y)("value_2").ToString
                    txtValue3.Text = oData.Rows(Y)("value_3").ToString
                Next
                LoadTheRecord = True
            End If

            LoadTheRecord = True

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheRecord", ex.Message, Erl)
        Finally
            ' Runs whether or not the query failed, so the wait cursor is always restored.
            oData.Dispose()
            oData = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Function

    Private Sub frmMiscEdit_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Try
            ' Inputs stay 100 pixels narrower than the form, e.g. a 400-wide form gives 300-wide
            ' inputs; at 100 or below the widths are left alone.
            If Me.Width > 100 Then
                cboDescriptor.Width = Me.Width - 100
                txtValue1.Width = Me.Width - 100
                txtValue2.Width = Me.Width - 100
                txtValue3.Width = Me.Width - 100
            End If
            ' Only the third value box grows vertically, e.g. a form 500 high gives it a height of
            ' 350.
            If Me.Height > 379 Then
                txtValue3.Height = Me.Height - 150
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmMiscEdit_ResizeEnd", ex.Message, Erl())
        End Try
    End Sub

    Private Sub frmMiscEdit_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Reuses the ResizeEnd layout so every size change, not just a finished drag, re-lays out
        ' the controls.
        frmMiscEdit_ResizeEnd(Nothing, Nothing)
    End Sub

    Private Sub cmdReload_Click(sender As Object, e As EventArgs) Handles cmdReload.Click
        ' Re-reads from the stored ID, discarding any unsaved edits.
        LoadTheRecord(lblID.Text)
    End Sub

    Private Function SaveTheRecord() As Boolean
        SaveTheRecord = False

        Try
            Dim sTableName As String = "gr_miscellaneous"
            Dim bSuccess As Boolean = False
            Dim ssugarID As String = lblID.Text
            ' An empty lblID marks a new record; it gets a generated ID before the insert.
            Dim bNewRecord As Boolean = ssugarID = ""

            If bNewRecord = True Then
                ssugarID = GenerateSugarID()
            End If

            'Now Update or insert
            Dim oValueCollection As New Collections.Specialized.NameValueCollection
            oValueCollection.Add("id", ssugarID)
            oValueCollection.Add("name", cboDescriptor.Text)
            oValueCollection.Add("value_1", txtValue1.Text)
            oValueCollection.Add("value_2", txtValue2.Text)
            oValueCollection.Add("value_3", txtValue3.Text)
            ' UTC time as text in the yyyy-MM-dd HH:mm:ss form.
            oValueCollection.Add("date_modified", Format(DateTime.UtcNow, "yyyy-MM-dd HH:mm:ss"))
            oValueCollection.Add("deleted", CStr(0))
            oValueCollection.Add("modified_user_id", gsUserID)

            If bNewRecord = True Then
                oValueCollection.Add("date_entered", Format(DateTime.UtcNow, "yyyy-MM-dd HH:mm:ss"))
                oValueCollection.Add("created_by", gsUserID)
                oValueCollection.Add("assigned_user_id", gsUserID)
                'INSERT
                ssugarID = RESTInsert(sTableName, oValueCollection)
                ' The insert counts as successful only if the returned ID is 31 to 39 characters
                ' long, e.g. 36; anything else is a failure.
                If ssugarID.Length > 30 And ssugarID.Length < 40 Then
                    bSuccess = True
                Else
                    bSuccess = False
                End If
            Else
                'Update
                bSuccess = MakeZeroIfNull(RESTUpdate(sTableName, ssugarID, oValueCollection, "id"), "") = 1
            End If


            'update the relationship to account
            If bSuccess = True Then
                ' Looks up an existing account link for this record. An empty result makes the
                ' last argument True.
                Dim sIDB As String = GetSugarID("gr_miscellaneous_accounts_c", "gr_miscellaneous_accountsgr_miscellaneous_idb", ssugarID, "id")
                If InsertOrUpdateSugarRelation("gr_miscellaneous_accounts_c", "gr_miscellaneous_accountsaccounts_ida", lblAccountID.Text, "gr_miscellaneous_accountsgr_miscellaneous_idb", ssugarID, sIDB, sIDB = "") = True Then
                    ' True only when both the record save and the account link succeed.
                    SaveTheRecord = True
                End If
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SaveTheRecord", ex.Message, Erl())
        End Try


    End Function

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If SaveTheRecord() = True Then
            ' Set before closing so LoadTheForm returns True. A failed save leaves the dialog
            ' open.
            mOK = True
            Me.Close()
        End If
    End Sub
End Class
