''' <summary>
''' Edits or creates one contact of an account in a modal dialog. LoadTheForm puts the contact and
''' account ids into lblID and lblAccountID, fills the fields through LoadTheRecord for an existing
''' contact, and shows the dialog. Save runs SaveTheRecord, which validates, writes the contacts and
''' contacts_cstm rows, links a new contact to the account, then calls SaveTheEmail. The labels
''' carry the ids between these steps, and mbOK carries the outcome back to the caller.
''' </summary>
Public Class frmEditContact
    Private msModuleName As String = "frmEditContact"
    Private mbOK As Boolean = False

    Private Sub frmEditContact_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The form is disposed on every close, so each instance serves one LoadTheForm call.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Opens one contact of the account for editing, or a new one when ID is "". Returns True when
    ''' the contact was saved.
    ''' </summary>
    Public Function LoadTheForm(ByVal ID As String, ByVal AccountID As String, ByVal AccountName As String) As Boolean
        LoadTheForm = False
        Try
            mbOK = False
            ' An empty ID marks a new contact, and SaveTheRecord reads lblID to choose between
            ' insert and update.
            lblID.Text = ID
            lblAccountID.Text = AccountID
            Me.Text = "Contact of " & AccountName

            ' OrElse skips the query for a new contact. When an existing id finds no row, the
            ' dialog is never shown and False is returned.
            If ID = "" OrElse LoadTheRecord(ID) = True Then
                Me.ShowDialog()
            End If

            ' ShowDialog blocks until the form closes, so mbOK here reflects whether Save
            ' succeeded.
            LoadTheForm = mbOK
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl())
        End Try
    End Function

    Private Function LoadTheRecord(ByVal ID As String) As Boolean
        LoadTheRecord = False

        Dim oData As DataTable = New DataTable

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim sSQL As String = ""
            sSQL += " SELECT `contacts`.`title`, `contacts`.`first_name`, `contacts`.`last_name`, `contacts`.`phone_work`, `contacts`.`phone_mobile` "
            sSQL += "     , `contacts`.`phone_home`, `contacts`.`phone_other`, `contacts`.`description`, `email_addresses`.`email_address` "
            sSQL += "     , `contacts_cstm`.`phone_extention_c`, `contacts_cstm`.`internet_ip_address_c`, `contacts_cstm`.`windows_logon_name_c` "
            sSQL += "     , `contacts_cstm`.`windows_logon_password_c`, `contacts_cstm`.`anydeskid_c`, `contacts_cstm`.`rustdesk_id_c` "
            sSQL += " FROM `sugarcrm`.`contacts` "
            sSQL += "     LEFT JOIN `sugarcrm`.`contacts_cstm` ON (`contacts`.`id` = `contacts_cstm`.`id_c`) "
            ' The deleted flag sits in the join condition, so a contact whose only email link is
            ' deleted still returns a row with an empty address.
            sSQL += "     LEFT JOIN `sugarcrm`.`email_addr_bean_rel` ON (`contacts`.`id` = `email_addr_bean_rel`.`bean_id` AND `email_addr_bean_rel`.`deleted` = 0) "
            sSQL += "     LEFT JOIN `sugarcrm`.`email_addresses` ON (`email_addr_bean_rel`.`email_address_id` = `email_addresses`.`id`) "
            sSQL += " WHERE (`contacts`.`id` = '" & SqlText(ID) & "'); "

            oData = RESTBigGet(sSQL)

            If oData.Rows.Count > 0 Then
                ' Only the first row is read. A contact with several linked addresses returns one
                ' row per address, and the rest are ignored.
                With oData.Rows(0)
                    txtTitle.Text = .Item("title").ToString
                    txtFirstName.Text = .Item("first_name").ToString
                    txtLastName.Text = .Item("last_name").ToString
                    txtEmail.Text = .Item("email_address").ToString
                    txtPhoneWork.Text = .Item("phone_work").ToString
                    txtExtension.Text = .Item("phone_extention_c").ToString
                    txtPhoneMobile.Text = .Item("phone_mobile").ToString
                    txtPhoneHome.Text = .Item("phone_home").ToString
                    txtPhoneOther.Text = .Item("phone_other").ToString
                    txtIP.Text = .Item("internet_ip_address_c").ToString
                    txtUserName.Text = .Item("windows_logon_name_c").ToString
                    txtPassword.Text = .Item("windows_logon_password_c").ToString
                    txtAnyDeskID.Text = .Item("anydeskid_c").ToString
                    txtRustDeskID.Text = .Item("rustdesk_id_c").ToString
                    txtNotes.Text = .Item("description").ToString
                End With
                LoadTheRecord = True
            Else
                MsgBox("Unable to open the record")
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheRecord", ex.Message, Erl())
        Finally
            oData.Dispose()
            oData = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' A contact needs a first or a last name; both empty are marked LightPink and refused.
    ''' </summary>
    Private Function ValidateControls() As Boolean
        ' Trim makes a name of spaces count as empty, and one filled name is enough.
        Dim bNoName As Boolean = (txtFirstName.Text.Trim = "" And txtLastName.Text.Trim = "")
        txtFirstName.BackColor = If(bNoName, Color.LightPink, SystemColors.Window)
        txtLastName.BackColor = txtFirstName.BackColor
        Return Not bNoName
    End Function

    Private Function SaveTheRecord() As Boolean
        SaveTheRecord = False

        Try
            ' Leaving here returns False, with the empty name fields already marked.
            If ValidateControls() = False Then Exit Function

            Dim ssugarID As String = lblID.Text
            Dim bNewRecord As Boolean = ssugarID = ""
            Dim bSuccess As Boolean = False
            ' The time is UTC in 24-hour form, so 2:05:09 PM becomes 14:05:09. It stamps both the
            ' contact and its email rows.
            Dim sNow As String = Format(DateTime.UtcNow, "yyyy-MM-dd HH:mm:ss")

            ' The generated id goes into both collections, so the contacts_cstm row's id_c matches
            ' the contact's id.
            If bNewRecord = True Then ssugarID = GenerateSugarID()

            Dim oContact As New Collections.Specialized.NameValueCollection
            oContact.Add("id", ssugarID)
            oContact.Add("title", txtTitle.Text)
            oContact.Add("first_name", txtFirstName.Text)
            oContact.Add("last_name", txtLastName.Text)
            oContact.Add("phone_work", txtPhoneWork.Text)
            oContact.Add("phone_mobile", txtPhoneMobile.Text)
            oContact.Add("phone_home", txtPhoneHome.Text)
            oContact.Add("phone_other", txtPhoneOther.Text)
            oContact.Add("description", txtNotes.Text)
            oContact.Add("date_modified", sNow)
            oContact.Add("modified_user_id", gsUserID)
            oContact.Add("deleted", CStr(0))

            Dim oCustom As New Collections.Specialized.NameValueCollection
            oCustom.Add("id_c", ssugarID)
            oCustom.Add("phone_extention_c", txtExtension.Text)
            oCustom.Add("internet_ip_address_c", txtIP.Text)
            oCustom.Add("windows_logon_name_c", txtUserName.Text)
            oCustom.Add("windows_logon_password_c", txtPassword.Text)
            oCustom.Add("anydeskid_c", txtAnyDeskID.Text)
            oCustom.Add("rustdesk_id_c", txtRustDeskID.Text)

            If bNewRecord = True Then
                oContact.Add("date_entered", sNow)
                oContact.Add("created_by", gsUserID)
                oContact.Add("assigned_user_id", gsUserID)
                ' The id returned by the insert replaces the generated one. Only a result of 31 to
                ' 39 characters is taken as an id; otherwise bSuccess stays False.
                ssugarID = RESTInsert("contacts", oContact)
                If ssugarID.Length > 30 And ssugarID.Length < 40 Then
                    Dim sRelationID As String = ""
                    ' AndAlso adds the account link only after the custom row was inserted.
                    bSuccess = RESTInsert("contacts_cstm", oCustom) <> "" _
                        AndAlso InsertOrUpdateSugarRelation("accounts_contacts", "contact_id", ssugarID, "account_id", lblAccountID.Text, sRelationID, True)
                End If
            Else
                ' The contacts update result must come out as 1 through MakeZeroIfNull. Only then
                ' is contacts_cstm updated, and that update must return non-empty text.
                bSuccess = MakeZeroIfNull(RESTUpdate("contacts", ssugarID, oContact, "id"), "") = 1 _
                    AndAlso RESTUpdate("contacts_cstm", ssugarID, oCustom, "id_c") <> ""
            End If

            If bSuccess = True Then
                ' Storing the id in lblID means a later Save on the same form updates this contact
                ' instead of inserting it again.
                lblID.Text = ssugarID
                ' If the email step fails, the contact is already stored, but Save reports False
                ' and the form stays open.
                SaveTheRecord = SaveTheEmail(ssugarID, sNow)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SaveTheRecord", ex.Message, Erl())
        End Try
    End Function

    ''' <summary>
    ''' Updates the contact's linked address, or adds an address and its link when there is none and
    ''' txtEmail holds text.
    ''' </summary>
    Private Function SaveTheEmail(ByVal sContactID As String, ByVal sNow As String) As Boolean
        SaveTheEmail = False
        Try
            ' Looks up the id of an address already linked to this contact; an empty result means
            ' none is linked.
            Dim sEmailID As String = GetSugarID("email_addr_bean_rel", "bean_id", sContactID, "email_address_id")
            Dim bNewEmail As Boolean = sEmailID = ""

            ' With no linked address and an empty box there is nothing to write, so this counts as
            ' success.
            If bNewEmail And txtEmail.Text.Trim = "" Then Return True
            If bNewEmail Then sEmailID = GenerateSugarID()

            Dim oEmail As New Collections.Specialized.NameValueCollection
            oEmail.Add("id", sEmailID)
            oEmail.Add("email_address", txtEmail.Text.Trim)
            oEmail.Add("email_address_caps", txtEmail.Text.Trim.ToUpper)
            oEmail.Add("date_modified", sNow)
            oEmail.Add("deleted", CStr(0))

            ' An existing address is updated in place, even to an empty value, and its link is
            ' left as it is. Success needs the result to come out as 1.
            If bNewEmail = False Then
                Return MakeZeroIfNull(RESTUpdate("email_addresses", sEmailID, oEmail, "id"), "") = 1
            End If

            oEmail.Add("date_created", sNow)
            ' As with the contact, the id returned by the insert is used, and only a 31 to 39
            ' character result counts as an id before the link is made.
            sEmailID = RESTInsert("email_addresses", oEmail)
            If sEmailID.Length > 30 And sEmailID.Length < 40 Then
                Dim oRelation As New Collections.Specialized.NameValueCollection
                ' The link gets its own fresh id, joins the address to the contact and marks it as
                ' the primary address.
                oRelation.Add("id", GenerateSugarID())
                oRelation.Add("email_address_id", sEmailID)
                oRelation.Add("bean_id", sContactID)
                oRelation.Add("bean_module", "Contacts")
                oRelation.Add("primary_address", CStr(1))
                oRelation.Add("date_created", sNow)
                oRelation.Add("date_modified", sNow)
                oRelation.Add("deleted", CStr(0))
                SaveTheEmail = RESTInsert("email_addr_bean_rel", oRelation) <> ""
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SaveTheEmail", ex.Message, Erl())
        End Try
    End Function

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' When the save fails, the form stays open with the user's input, so Save can be tried
        ' again.
        If SaveTheRecord() = True Then
            ' mbOK becomes True only after a successful save, and LoadTheForm returns it.
            mbOK = True
            Me.Close()
        End If
    End Sub
End Class
