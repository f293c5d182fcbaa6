''' <summary>
''' A modal picker that lets the caller choose one account, contact or user and get back its ID and
''' display text. LoadTheForm stores the kind and account ID, sets the title, builds and runs a
''' query through RESTBigGet, then shows the form over the calling form. The result table is kept in
''' moDT and rebuilt into ListView1 on every search keystroke, filtered on its second column. OK, a
''' double-click or Enter sets mbOK and closes the form. LoadTheForm then reads the selected row's
''' first two columns into its ByRef arguments.
''' </summary>
Public Class frmSelect

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Instance globals
    Private msModuleName As String = "frmSelect"                                         ' Form name variable

    ''' <summary>
    ''' Set True only by the accept paths and reset to False before each showing, so closing the
    ''' form any other way counts as a cancel.
    ''' </summary>
    Private mbOK As Boolean = False
    Private moWhatToSelect As WhatToSelect_enum
    ''' <summary>
    ''' Only the Contact queries use this; the Account and User queries ignore it.
    ''' </summary>
    Private msAccountID As String = ""
    ''' <summary>
    ''' Holds the last query result so filtering can rebuild the list without querying again;
    ''' disposed and cleared when the form closes.
    ''' </summary>
    Private moDT As DataTable
    Private MakeMoveTransparent As New TransparentMoveResize_class(Me)
    Enum WhatToSelect_enum
        Account_e = 0
        Contact_e = 1
        User_e = 2
    End Enum

    Private Sub frmSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Returns True only when the user accepted with a row selected; otherwise SelectedID and
    ''' SelectedText keep whatever the caller passed in. Each call reloads the list, so the form can
    ''' be reused after it was closed.
    ''' </summary>
    Public Function LoadTheForm(ByRef SelectedID As String, ByRef SelectedText As String, ByVal WhatToSelect As WhatToSelect_enum, ByRef CallingForm As Form, Optional ByVal AccountID As String = "") As Boolean
        Dim lbRetVal As Boolean = False
        Try
            moWhatToSelect = WhatToSelect
            msAccountID = AccountID
            Call SetFormText()
            txtSearch.Text = ""
            mbOK = False
            Call LoadTheList()
            ' Timer1 fires once after the modal dialog is up and moves focus to the search box.
            Timer1.Enabled = True
            ShowDialog(CallingForm)
            If mbOK = True Then
                If ListView1.SelectedItems.Count > 0 Then
                    lbRetVal = True
                    ' SubItems(0) is the item's own Text, which holds the row's first column, the
                    ' id.
                    SelectedID = ListView1.SelectedItems(0).SubItems(0).Text
                    SelectedText = ListView1.SelectedItems(0).SubItems(1).Text
                End If
            End If
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl)
        End Try
        Return lbRetVal
    End Function


    Private Sub SetFormText()
        Try
            Select Case moWhatToSelect
                Case WhatToSelect_enum.Account_e
                    Text = "Select Account"
                Case WhatToSelect_enum.Contact_e
                    Text = "Select Contact"
                Case WhatToSelect_enum.User_e
                    Me.Text = "Select User"
            End Select
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "SetFormText", ex.Message, Erl)
        End Try
    End Sub


    Private Function LoadTheList() As Boolean
        Dim lbRetVal As Boolean = False
        Try
            ListView1.Items.Clear()
            Dim lsSQL As String = ""
            ' A Nothing ID becomes empty, and backslashes and single quotes are doubled so the
            ' value can sit inside the quoted SQL literal below. For example O'Brien becomes
            ' O''Brien.
            Dim lsAccountID As String = If(msAccountID, "").Replace("\", "\\").Replace("'", "''")
            Select Case moWhatToSelect
                Case WhatToSelect_enum.Account_e
                    lsSQL += " SELECT `id`, `name` FROM `sugarcrm`.`accounts` WHERE (`deleted` =0) ORDER BY `name` ASC; "
                Case WhatToSelect_enum.Contact_e
                    ' When checked, the query lists contacts of every account that shares a
                    ' gr_corporations link with the given account, by going through the link table
                    ' twice. When unchecked, it lists only contacts joined directly to that
                    ' account.
                    If chkRelated.Checked = True Then
                        lsSQL += " SELECT  `contacts`.`id`, CONCAT(`contacts`.`first_name`,' ' , `contacts`.`last_name`) AS FullName, `accounts`.`name` "
                        lsSQL += " FROM `sugarcrm`.`accounts_contacts` "
                        lsSQL += " LEFT JOIN `sugarcrm`.`contacts` ON (`accounts_contacts`.`contact_id` = `contacts`.`id`) "
                        lsSQL += " LEFT JOIN `sugarcrm`.`accounts` ON (`accounts`.`id` = `accounts_contacts`.`account_id`) "
                        lsSQL += " LEFT JOIN `sugarcrm`.`gr_corporations_accounts_c` AS `gr_corporations_accounts_c_1` ON (`gr_corporations_accounts_c_1`.`gr_corporations_accountsaccounts_idb` = `accounts`.`id`) "
                        lsSQL += " LEFT JOIN `sugarcrm`.`gr_corporations_accounts_c` ON (`gr_corporations_accounts_c`.`gr_corporations_accountsgr_corporations_ida` = `gr_corporations_accounts_c_1`.`gr_corporations_accountsgr_corporations_ida`) "
                        lsSQL += " WHERE (`gr_corporations_accounts_c`.`gr_corporations_accountsaccounts_idb` = '" & lsAccountID & "') "
                        lsSQL += " ORDER BY `contacts`.`first_name` ASC; "
                    Else
                        lsSQL += " SELECT `contacts`.`id`,  CONCAT(`contacts`.`first_name`,' ' , `contacts`.`last_name`) AS FullName, `accounts`.`name` "
                        lsSQL += " FROM `sugarcrm`.`accounts_contacts` "
                        lsSQL += " INNER JOIN `sugarcrm`.`contacts` ON (`accounts_contacts`.`contact_id` = `contacts`.`id`) "
                        lsSQL += " INNER JOIN `sugarcrm`.`accounts` ON (`accounts_contacts`.`account_id` = `accounts`.`id`) "
                        lsSQL += " WHERE (`contacts`.`deleted` =0 AND `accounts_contacts`.`account_id` = '" & lsAccountID & "') "
                        lsSQL += " ORDER BY `contacts`.`first_name` ASC; "
                    End If
                Case WhatToSelect_enum.User_e
                    lsSQL += " SELECT `id`, CONCAT(`first_name`,' ', `last_name`) AS FullName "
                    lsSQL += " FROM `sugarcrm`.`users` "
                    lsSQL += " WHERE (`deleted` =0 AND `status` = 'Active' AND `first_name` <> 'System') "
                    lsSQL += " ORDER BY `first_name` ASC; "

            End Select
            ' Every branch puts the id first and the display name second, which is what the search
            ' filter and LoadTheForm rely on. Any further columns, such as the account name,
            ' become extra sub-items.
            moDT = RESTBigGet(lsSQL)
            DataTableToSeachList()
            lbRetVal = True
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "LoadTheList", ex.Message, Erl)
        Finally

        End Try

        Return lbRetVal
    End Function

    ''' <summary>
    ''' Matching is a case-insensitive substring test on the trimmed search text, so "ann" matches
    ''' "Joanne Smith". Blank search text shows every row.
    ''' </summary>
    Public Function DataTableToSeachList() As Boolean
        Dim lbRetVal As Boolean = False
        Try
            ListView1.Items.Clear()
            ' Layout is suspended while items are added and resumed after the loop, so the list is
            ' laid out once rather than per row.
            ListView1.SuspendLayout()
            For Each oDR As DataRow In moDT.Rows
                If txtSearch.Text.Trim = "" Then
                    Dim oLI As New ListViewItem
                    oLI.Text = oDR(0).ToString
                    For x As Integer = 1 To oDR.ItemArray.Length - 1
                        oLI.SubItems.Add(oDR(x).ToString)
                    Next
                    ListView1.Items.Add(oLI)
                Else
                    If oDR(1).ToString.ToUpper.Contains(txtSearch.Text.Trim.ToUpper) Then
                        Dim oLI As New ListViewItem
                        oLI.Text = oDR(0).ToString
                        For x As Integer = 1 To oDR.ItemArray.Length - 1
                            oLI.SubItems.Add(oDR(x).ToString)
                        Next
                        ListView1.Items.Add(oLI)
                    End If
                End If
            Next
            ' Pre-selecting the top row lets Enter in the search box accept the first match
            ' straight away.
            If ListView1.Items.Count > 0 Then
                ListView1.Items(0).Selected = True
            End If
            ListView1.ResumeLayout()
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "DataTableToSeachList", ex.Message, Erl)
        End Try
        Return lbRetVal
    End Function
    Private Sub chkRelated_CheckedChanged(sender As Object, e As EventArgs)
        Call LoadTheList()
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs)
        mbOK = True
        Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs)
        mbOK = False
        Close()
    End Sub

    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Only the clicked column and ForceAscending set to False are passed; the sort order
        ' itself is decided by SortMyListViewByColumn.
        Call SortMyListViewByColumn(ListView1, e.Column, ForceAscending:=False)
    End Sub

    ''' <summary>
    ''' A double-click with nothing selected does nothing and leaves the form open.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        If ListView1.SelectedItems.Count > 0 Then
            mbOK = True
            Me.Close()
        End If
    End Sub


    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        ' The Down arrow hands focus to the list so the user can move through the matches with the
        ' keyboard.
        If e.KeyCode = Keys.Down Then
            ListView1.Focus()
        End If
    End Sub

    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress and Handled are set so the Enter key is not processed further, and
            ' then the double-click path is reused to accept the selection.
            e.SuppressKeyPress = True
            e.Handled = True
            ListView1_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        DataTableToSeachList()
    End Sub

    Private Sub frmSelect_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The list items survive this disposal, which is why LoadTheForm can still read the
        ' selection after ShowDialog returns.
        If moDT IsNot Nothing Then moDT.Dispose()
        moDT = Nothing
    End Sub

    Private Sub chkRelated_CheckedChanged_1(sender As Object, e As EventArgs) Handles chkRelated.CheckedChanged
        ' Toggling the related option reruns the query. The current search text stays in place and
        ' is applied to the new rows.
        Call LoadTheList()
    End Sub

    Private Sub ListView1_KeyUp(sender As Object, e As KeyEventArgs) Handles ListView1.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            e.Handled = True
            ' Enter in the list accepts the highlighted row in the same way as a double-click.
            ListView1_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        txtSearch.Focus()
        ' The timer disables itself after the first tick, so focus is set only once per showing.
        Timer1.Enabled = False
    End Sub
End Class
