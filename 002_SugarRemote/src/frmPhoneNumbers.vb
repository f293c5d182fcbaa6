''' <summary>
''' Builds a list of phone numbers for one account, or the current user's call log, and dials the
''' row the user picks. LoadTheForm runs one REST query for the call log, or two for an account: the
''' account's own numbers, then the numbers of its non-deleted contacts. It passes each row to
''' AddNumber, which stores six columns: name, label, number, date, account ID and contact ID. The
''' Dial handler reads those same column positions back and passes them to DialMyNumberFromAnyWhere.
''' Setting the label and date column widths to zero or a fixed size lets one list serve both modes.
''' </summary>
Public Class frmPhoneNumbers

    Private msModuleName As String = "frmPhoneNumbers"

    ''' <summary>
    ''' For an account ID, lists the account's numbers and its contacts' numbers; for 0, lists the
    ''' user's call log from `calls`, newest first. A row is dialled by double-click or Dial.
    ''' </summary>
    Public Function LoadTheForm(ByVal sAccountID As String) As Boolean
        Dim bReturnValue As Boolean = False
        Dim dt As New DataTable
        Try
            lstNumbers.Items.Clear()
            ' The ID is compared as text. An Integer 0 passed by a caller converts to "0" and so
            ' takes the call-log branch.
            If sAccountID = "0" Then
                Me.Text = "Call Log"
                ' In call-log mode AddNumber receives an empty label, so that column is hidden and
                ' the date column is shown instead.
                colPhone.Width = 0
                colDate.Width = 130
                ' Only calls assigned to the current user are listed, newest first. gsUserID goes
                ' through SqlText before it is placed inside the quotes.
                dt = RESTBigGet("SELECT `name`, `phone_number`, `date_start`, `parent_id`, `contact_id` FROM `sugarcrm`.`calls` WHERE (`assigned_user_id` = '" & SqlText(gsUserID) & "') ORDER BY `date_start` DESC;")
                For Each dr As DataRow In dt.Rows
                    AddNumber(dr("name").ToString, "", dr("phone_number").ToString, DateTimeFromAnything(dr("date_start"), True, False, True, False, ""), dr("parent_id").ToString, dr("contact_id").ToString)
                Next
            Else
                Me.Text = "Select Phone to Dial"
                colPhone.Width = 100
                colDate.Width = 0
                Dim sSQL As String = ""
                sSQL += " SELECT `accounts`.`name`, `accounts`.`phone_office`, `accounts`.`phone_alternate`, `accounts_cstm`.`phone_alternate_name_c`, `accounts`.`phone_fax` "
                sSQL += "     , `accounts_cstm`.`phone_data_c`, `accounts_cstm`.`phone_data_extension_c`, `accounts_cstm`.`phone_mobile_c`, `accounts_cstm`.`phone_mobile_name_c` "
                sSQL += "     , `accounts_cstm`.`phone_pager_c`, `accounts_cstm`.`phone_pager_name_c` "
                sSQL += " FROM `sugarcrm`.`accounts` "
                sSQL += "     INNER JOIN `sugarcrm`.`accounts_cstm` ON (`accounts`.`id` = `accounts_cstm`.`id_c`) "
                sSQL += " WHERE (`accounts`.`id` = '" & SqlText(sAccountID) & "'); "
                dt = RESTBigGet(sSQL)
                For Each dr As DataRow In dt.Rows
                    ' Every AddNumber call for the account's own numbers passes an empty contact
                    ' ID. The dial handler later sends that empty ID as "NULL".
                    AddNumber(dr("name").ToString, "Office", dr("phone_office").ToString, "", sAccountID, "")
                    ' A custom name column replaces the default label only when it is not empty.
                    ' For example, an empty phone_alternate_name_c gives the label "Alternate".
                    AddNumber(dr("name").ToString, IIf(dr("phone_alternate_name_c").ToString = "", "Alternate", dr("phone_alternate_name_c").ToString), dr("phone_alternate").ToString, "", sAccountID, "")
                    AddNumber(dr("name").ToString, "Fax", dr("phone_fax").ToString, "", sAccountID, "")
                    AddNumber(dr("name").ToString, IIf(dr("phone_data_extension_c").ToString = "", "Data", dr("phone_data_extension_c").ToString), dr("phone_data_c").ToString, "", sAccountID, "")
                    AddNumber(dr("name").ToString, IIf(dr("phone_mobile_name_c").ToString = "", "Mobile", dr("phone_mobile_name_c").ToString), dr("phone_mobile_c").ToString, "", sAccountID, "")
                    AddNumber(dr("name").ToString, IIf(dr("phone_pager_name_c").ToString = "", "Pager", dr("phone_pager_name_c").ToString), dr("phone_pager_c").ToString, "", sAccountID, "")
                Next

                sSQL = ""
                sSQL += " SELECT `contacts`.`id`, `contacts`.`first_name`, `contacts`.`last_name`, `contacts`.`phone_work`, `contacts`.`phone_mobile` "
                sSQL += " FROM `sugarcrm`.`accounts_contacts` "
                sSQL += "     INNER JOIN `sugarcrm`.`contacts` ON (`accounts_contacts`.`contact_id` = `contacts`.`id`) "
                sSQL += " WHERE (`accounts_contacts`.`account_id` = '" & SqlText(sAccountID) & "' AND `accounts_contacts`.`deleted` = 0 AND `contacts`.`deleted` = 0) "
                sSQL += " ORDER BY `contacts`.`first_name` ASC, `contacts`.`last_name` ASC; "
                dt = RESTBigGet(sSQL)
                For Each dr As DataRow In dt.Rows
                    ' Trim removes the joining space when one name part is empty. For example,
                    ' first name "Ann" with no last name gives "Ann".
                    Dim sContactName As String = (dr("first_name").ToString & " " & dr("last_name").ToString).Trim
                    AddNumber(sContactName, "Work", dr("phone_work").ToString, "", sAccountID, dr("id").ToString)
                    AddNumber(sContactName, "Cell", dr("phone_mobile").ToString, "", sAccountID, dr("id").ToString)
                Next
            End If
            Me.Show()
            Me.BringToFront()
            bReturnValue = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl)
        End Try
        Return bReturnValue
    End Function

    ' Blank numbers are left out.
    Private Sub AddNumber(sName As String, sPhone As String, sNumber As String, sDate As String, sAccountID As String, sContactID As String)
        ' A number made only of spaces counts as blank, because it is trimmed before the test.
        If sNumber.Trim = "" Then Exit Sub
        With lstNumbers.Items.Add(sName)
            .SubItems.Add(sPhone)
            .SubItems.Add(sNumber)
            .SubItems.Add(sDate)
            .SubItems.Add(sAccountID)
            .SubItems.Add(sContactID)
        End With
    End Sub

    ''' <summary>
    ''' This one handler serves both the list double-click and the Dial button. It does nothing when
    ''' no row is selected.
    ''' </summary>
    Private Sub lstNumbers_DoubleClick(sender As Object, e As EventArgs) Handles lstNumbers.DoubleClick, cmdDial.Click
        Try
            If lstNumbers.SelectedItems.Count > 0 Then
                With lstNumbers.SelectedItems(0)
                    ' Sub-item 2 is the number, 4 the account ID and 5 the contact ID. The third
                    ' argument is True when the number contains the ",,," extension separator.
                    DialMyNumberFromAnyWhere(.Text, .SubItems(2).Text, .SubItems(2).Text.Contains(",,,"), .SubItems(4).Text, IIf(.SubItems(5).Text = "", "NULL", .SubItems(5).Text), False)
                End With
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "lstNumbers_DoubleClick", ex.Message, Erl)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
