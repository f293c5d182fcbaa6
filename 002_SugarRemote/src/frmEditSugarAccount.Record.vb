' Loads one account from the account database into this edit form and shows it. LoadTheForm stores
' the account ID in lblID and fills the company list. LoadTheRecord then reads the account through
' RESTBigGet and, when a row comes back, fills the fields, colours them for reading, and calls
' LoadContactList and LoadMiscList to build the two lists. All three queries read the ID from
' lblID.Text, so it must be set before any of them runs. Other members set the button states and
' field colours, blank the fields, filter the miscellaneous list as the search text changes, and
' mask or unmask the password boxes.
Imports SugarRemote.modProgram
Imports SugarRemote.modMySQL
Imports SugarRemote.modErrorHandling
Imports SugarRemote.modREST

Partial Public Class frmEditSugarAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the name holds non-blank text; a blank or whitespace-only name, or
    ''' any exception, returns False.
    ''' </summary>
    Private Function ValidateControls() As Boolean
        Dim bReturn As Boolean = False

        Try
            ' The errors are counted instead of returning at the first one, so further checks can
            ' add to the same total; txtName is the only field checked.
            Dim ValidateControls_TotalErrors As Int32 = 0

            If txtName.Text.Trim = "" Then
                ValidateControls_TotalErrors = ValidateControls_TotalErrors + 1
                ' Pink flags the blank name, the same colour SetControlsColor gives every field in
                ' the Locked state.
                txtName.BackColor = Color.LightPink
            Else
                ' Setting Window here overrides the Read colour that SetControlsColor gave
                ' txtName, so after a passing check the name box stays white in any state.
                txtName.BackColor = SystemColors.Window
            End If

            If ValidateControls_TotalErrors = 0 Then bReturn = True
        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "ValidateControls", ex.Message, Erl())
        End Try

        Return bReturn
    End Function

    ''' <summary>
    ''' cmdNew is always enabled and cmdOpen always disabled; the states differ only in cmdEdit and
    ''' cmdSave. Edit allows saving, Read allows switching to edit, and Locked allows neither. A
    ''' value not listed leaves every button as it was.
    ''' </summary>
    Private Sub SetFormState(ByVal FormState As FormState_e)
        Try
            Select Case FormState
                Case FormState_e.Edit
                    cmdNew.Enabled = True
                    cmdOpen.Enabled = False
                    cmdEdit.Enabled = False
                    cmdSave.Enabled = True
                Case FormState_e.Locked
                    cmdNew.Enabled = True
                    cmdOpen.Enabled = False
                    cmdEdit.Enabled = False
                    cmdSave.Enabled = False
                Case FormState_e.Read
                    cmdNew.Enabled = True
                    cmdOpen.Enabled = False
                    cmdEdit.Enabled = True
                    cmdSave.Enabled = False
            End Select
        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "SetFormState", ex.Message, Erl())
        End Try
    End Sub

    Private Sub frmEditSugarAccount_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub frmEditSugarAccount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Returns True only when the record loads and mbOK is True once the form has been shown. ID
    ''' and CallingForm are passed ByRef but are only read here. ID goes into lblID, and CallingForm
    ''' becomes the owner of the modal dialog.
    ''' </summary>
    Public Function LoadTheForm(ByRef ID As String, ByRef CallingForm As Form) As Boolean
        Dim bReturn As Boolean = False

        Try
            ' mbOK is reset first, so a value left from an earlier use of this form cannot make
            ' the result True.
            mbOK = False

            ' The hide button starts hidden, so only the show button is offered, which is the
            ' state ShowPasswords(False) leaves.
            cmdHidePassword.Visible = False
            ' Every query in this form reads the account ID from lblID.Text, so it must be set
            ' before LoadTheRecord runs.
            lblID.Text = ID

            ' The company list is filled before the record is read, so the company name set from
            ' the record lands on a combo box that already holds its choices.
            modMySQL.PopulateComboBoxFromMySQL(cboCompany, "gr_corporations", "id", "name")

            If LoadTheRecord() = True Then
                If gbEditModally = True Then
                    ' ShowDialog blocks until the form closes, so the mbOK test below sees
                    ' whatever happened while the user had the form open.
                    ShowDialog(CallingForm)
                Else
                    ' Show returns at once, so in this path the mbOK test runs straight away,
                    ' before the user has done anything; TopMost keeps the modeless form above
                    ' other windows.
                    TopMost = True
                    Show()
                End If

                If mbOK = True Then
                    bReturn = True
                End If
            Else
                ' When the record cannot be read, the user is told, the form closes, and the
                ' result stays False.
                MsgBox("Unable to open the record")
                Close()
            End If
        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl())
        End Try

        Return bReturn
    End Function

    ''' <summary>
    ''' Edit uses the normal window colour, Locked uses light pink and Read uses lemon chiffon. Any
    ''' other value keeps the Window default set first. The radio buttons, both lists and the search
    ''' box are not recoloured.
    ''' </summary>
    Private Sub SetControlsColor(ByVal MyMode As FormState_e)
        Try
            Dim cColor As System.Drawing.Color = SystemColors.Window

            Select Case MyMode
                Case FormState_e.Edit
                    cColor = SystemColors.Window
                Case FormState_e.Locked
                    cColor = Color.LightPink
                Case FormState_e.Read
                    cColor = Color.LemonChiffon
            End Select

            txtReference.BackColor = cColor
            cboAccountType.BackColor = cColor
            txtName.BackColor = cColor
            cboCompany.BackColor = cColor
            txtAddress.BackColor = cColor
            txtAddress2.BackColor = cColor
            txtCity.BackColor = cColor
            txtProvince.BackColor = cColor
            txtCountry.BackColor = cColor
            txtPostalCode.BackColor = cColor
            txtPhone.BackColor = cColor
            txtFax.BackColor = cColor
            txtPoller.BackColor = cColor
            txtData.BackColor = cColor
            txtDataName.BackColor = cColor
            txtCell.BackColor = cColor
            txtCellName.BackColor = cColor
            txtPager.BackColor = cColor
            txtPagerName.BackColor = cColor
            txtOther.BackColor = cColor
            txtOtherName.BackColor = cColor

            txtNotes.BackColor = cColor


            txtServerIp.BackColor = cColor
            txtServerUser.BackColor = cColor
            txtServerPass.BackColor = cColor

            txtAnyDeskID.BackColor = cColor
            txtAnyDeskPass.BackColor = cColor
            txtVncID.BackColor = cColor
            txtVncPassword.BackColor = cColor
            txtTvID.BackColor = cColor
            txtTvPass.BackColor = cColor
            txtRustDeskID.BackColor = cColor
            txtRustDeskPassword.BackColor = cColor
            txtLmiID.BackColor = cColor
            txtLmiUser.BackColor = cColor
            txtLmiPass.BackColor = cColor

            txtHs_P.BackColor = cColor
            txtHs_S.BackColor = cColor
            txtHs_W.BackColor = cColor
            txtDns_P.BackColor = cColor
            txtDns_S.BackColor = cColor
            txtDns_W.BackColor = cColor
            txtIp_P.BackColor = cColor
            txtIp_S.BackColor = cColor
            txtIp_W.BackColor = cColor

            txtInternetLogonName_P.BackColor = cColor
            txtInternetLogonName_S.BackColor = cColor
            txtInternetLogonName_W.BackColor = cColor

            txtInternetLogonPass_P.BackColor = cColor
            txtInternetLogonPass_S.BackColor = cColor
            txtInternetLogonPass_W.BackColor = cColor

            txtDomain_P.BackColor = cColor
            txtDomain_S.BackColor = cColor
            txtDomain_W.BackColor = cColor
            txtInternetMemo.BackColor = cColor
        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "SetControlsColor", ex.Message, Erl())
        End Try
    End Sub

    ''' <summary>
    ''' Blanks every text field and both lists. The count labels, lblID and the Tag values are left
    ''' as they are.
    ''' </summary>
    Private Sub ClearControls()
        Try
            txtReference.Text = ""
            cboAccountType.Text = ""
            txtName.Text = ""
            cboCompany.Text = ""

            ' Both radio buttons are unchecked, so the form shows neither answer rather than
            ' defaulting to one.
            rbIsCustomerYes.Checked = False
            rbIsCustomerNo.Checked = False

            txtAddress.Text = ""
            txtAddress2.Text = ""
            txtCity.Text = ""
            txtProvince.Text = ""
            txtCountry.Text = ""
            txtPostalCode.Text = ""
            txtPhone.Text = ""
            txtFax.Text = ""
            txtPoller.Text = ""
            txtData.Text = ""
            txtDataName.Text = ""
            txtCell.Text = ""
            txtCellName.Text = ""
            txtPager.Text = ""
            txtPagerName.Text = ""
            txtOther.Text = ""
            txtOtherName.Text = ""

            lstContacts.Items.Clear()
            lstMisc.Items.Clear()

            txtNotes.Text = ""

            txtServerIp.Text = ""
            txtServerUser.Text = ""
            txtServerPass.Text = ""

            txtAnyDeskID.Text = ""
            txtAnyDeskPass.Text = ""

            txtVncID.Text = ""
            txtVncPassword.Text = ""

            txtTvID.Text = ""
            txtTvPass.Text = ""

            txtRustDeskID.Text = ""
            txtRustDeskPassword.Text = ""

            txtLmiID.Text = ""
            txtLmiUser.Text = ""
            txtLmiPass.Text = ""

            txtHs_P.Text = ""
            txtHs_S.Text = ""
            txtHs_W.Text = ""
            txtDns_P.Text = ""
            txtDns_S.Text = ""
            txtDns_W.Text = ""
            txtIp_P.Text = ""
            txtIp_S.Text = ""
            txtIp_W.Text = ""

            txtInternetLogonName_P.Text = ""
            txtInternetLogonName_S.Text = ""
            txtInternetLogonName_W.Text = ""

            txtInternetLogonPass_P.Text = ""
            txtInternetLogonPass_S.Text = ""
            txtInternetLogonPass_W.Text = ""

            txtDomain_P.Text = ""
            txtDomain_S.Text = ""
            txtDomain_W.Text = ""
            txtInternetMemo.Text = ""

        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "ClearControls", ex.Message, Erl())
        End Try
    End Sub

    ''' <summary>
    ''' Reads the account whose ID is in lblID through RESTBigGet, copies each column into its
    ''' control and, when a row is found, switches the colours to Read and loads both lists.
    ''' </summary>
    Private Function LoadTheRecord() As Boolean
        Dim bReturn As Boolean = False

        Dim sugarData As DataTable = New DataTable

        Try
            ' The wait cursor is put back to the default in the Finally block, so it is restored
            ' even if the query throws.
            Me.Cursor = Cursors.WaitCursor

            Dim sqlSELECT As String = ""
            ' The AS aliases are the names the loop reads with Item. Columns without an alias,
            ' such as name and is_customer_c, are read by their own names, so a renamed alias or
            ' column needs the matching Item name changed below.
            sqlSELECT += " SELECT `accounts_cstm`.`reference_number_c` AS `Reference`, `accounts`.`account_type` AS `AccountType`, `accounts`.`name` "
            sqlSELECT += "     , `gr_corporations`.`name` AS `Corporation`, `accounts_cstm`.`is_customer_c`, `accounts`.`billing_address_street` AS `Address` "
            sqlSELECT += "     , `accounts`.`billing_address_city` AS `City`, `accounts`.`billing_address_state` AS `Province`, `accounts`.`billing_address_country` AS `Country` "
            sqlSELECT += "     , `accounts`.`billing_address_postalcode` AS `PostalCode`, `accounts`.`phone_office` AS `Phone`, `accounts`.`phone_fax` AS `Fax` "
            sqlSELECT += "     , `accounts_cstm`.`poller_id_c` AS `Poller`, `accounts_cstm`.`phone_data_c` AS `Data`, `accounts_cstm`.`phone_data_extension_c` AS `DataName` "
            sqlSELECT += "     , `accounts_cstm`.`phone_mobile_c` AS `Cell`, `accounts_cstm`.`phone_mobile_name_c` AS `CellName`, `accounts_cstm`.`phone_pager_c` AS `Pager` "
            sqlSELECT += "     , `accounts_cstm`.`phone_pager_name_c` AS `PagerName`, `accounts`.`phone_alternate` AS `Other`, `accounts_cstm`.`phone_alternate_name_c` AS `OtherName` "
            sqlSELECT += "     , `accounts`.`description` AS `Notes`, `accounts`.`website` AS `ServerIp`, `accounts_cstm`.`server_logon_name_c` AS `ServerUser` "
            sqlSELECT += "     , `accounts_cstm`.`server_logon_password_c` AS `ServerPassword`, `accounts_cstm`.`anydeskid_c` AS `AnyDeskID`, `accounts_cstm`.`anydeskpassword_c` AS `AnyDeskPassword` "
            sqlSELECT += "     , `accounts_cstm`.`vnc_port_c` AS `VncID`, `accounts_cstm`.`vnc_logon_password_c` AS `VncPassword`, `accounts_cstm`.`teamviewer_id_c` AS `TVId` "
            sqlSELECT += "     , `accounts_cstm`.`teamviewer_password_c` AS `TVPassword`, `accounts_cstm`.`rustdesk_id_c` AS `RustDeskID`, `accounts_cstm`.`rustdesk_password_c` AS `RustDeskPassword` "
            sqlSELECT += "     , `accounts_cstm`.`logmein_address_c` AS `LmiID`, `accounts_cstm`.`logmein_name_c` AS `LmiUser`, `accounts_cstm`.`logmein_password_c` AS `LmiPassword` "
            sqlSELECT += "     , `accounts_cstm`.`highspeed_internet_number_c`, `accounts_cstm`.`highspeed_internet_numbers_c`, `accounts_cstm`.`highspeed_internet_numberw_c`   "
            sqlSELECT += "     , `accounts_cstm`.`internet_dns_c`, `accounts_cstm`.`internet_dnss_c`, `accounts_cstm`.`internet_dnsw_c` "
            sqlSELECT += "     , `accounts_cstm`.`internet_ip_address_c`, `accounts_cstm`.`internet_ip_addresss_c`, `accounts_cstm`.`internet_ip_addressw_c` "
            sqlSELECT += "     , `accounts_cstm`.`internet_logon_name_c`, `accounts_cstm`.`internet_logon_names_c`, `accounts_cstm`.`internet_logon_namew_c` "
            sqlSELECT += "     , `accounts_cstm`.`internet_logon_password_c`, `accounts_cstm`.`internet_logon_passwords_c`, `accounts_cstm`.`internet_logon_passwordw_c` "
            sqlSELECT += "     , `accounts_cstm`.`internet_memo_c`, `accounts_cstm`.`internet_domain_name_c`, `accounts_cstm`.`internet_domain_names_c`, `accounts_cstm`.`internet_domain_namew_c` "
            sqlSELECT += " FROM `sugarcrm`.`accounts` "
            ' The inner join drops an account that has no custom row, so no row comes back. The
            ' left joins keep an account with no company, whose null Corporation becomes an empty
            ' string through ToString.
            sqlSELECT += "     INNER JOIN `sugarcrm`.`accounts_cstm` ON (`accounts`.`id` = `accounts_cstm`.`id_c`) "
            sqlSELECT += "     LEFT JOIN `sugarcrm`.`gr_corporations_accounts_c` ON (`accounts`.`id` = `gr_corporations_accounts_c`.`gr_corporations_accountsaccounts_idb`) "
            sqlSELECT += "     LEFT JOIN `sugarcrm`.`gr_corporations` ON (`gr_corporations_accounts_c`.`gr_corporations_accountsgr_corporations_ida` = `gr_corporations`.`id`) "
            ' Backslashes are doubled, then single quotes are doubled, before the ID is placed
            ' inside the quotes; for example ab'c becomes ab''c.
            sqlSELECT += " WHERE (`accounts`.`id` = '" & lblID.Text.Replace("\", "\\").Replace("'", "''") & "'); "

            sugarData = RESTBigGet(sqlSELECT)

            ' With no rows, the fields keep what they held, and neither the colours nor the lists
            ' are loaded.
            If sugarData.Rows.Count > 0 Then

                Dim ctr As Int32

                ' More than one row comes back when the account is linked to several companies
                ' through the link table. Each pass overwrites the same controls, so the last
                ' row's values remain; with two linked companies, cboCompany ends up showing the
                ' second.
                For ctr = 0 To sugarData.Rows.Count - 1
                    txtReference.Text = sugarData.Rows(ctr).Item("Reference").ToString

                    cboAccountType.Text = sugarData.Rows(ctr).Item("AccountType").ToString

                    ' The Tag keeps the value as loaded, alongside the editable text.
                    cboAccountType.Tag = cboAccountType.Text

                    txtName.Text = sugarData.Rows(ctr).Item("name").ToString

                    ' The window caption follows the loaded name, for example Edit Account: plus
                    ' the account's name.
                    Text = "Edit Account: " & txtName.Text


                    cboCompany.Text = sugarData.Rows(ctr).Item("Corporation").ToString
                    cboCompany.Tag = cboCompany.Text


                    ' A value of 1 checks Yes and 0 checks No. Anything else, including null
                    ' (which reads as an empty string), leaves both unchecked.
                    rbIsCustomerYes.Checked = (sugarData.Rows(ctr).Item("is_customer_c").ToString = "1")
                    rbIsCustomerNo.Checked = (sugarData.Rows(ctr).Item("is_customer_c").ToString = "0")


                    txtAddress.Text = sugarData.Rows(ctr).Item("Address").ToString
                    ' The query has no column for a second address line, so this box is always
                    ' blank after loading.
                    txtAddress2.Text = ""
                    txtCity.Text = sugarData.Rows(ctr).Item("City").ToString
                    txtProvince.Text = sugarData.Rows(ctr).Item("Province").ToString
                    txtCountry.Text = sugarData.Rows(ctr).Item("Country").ToString
                    txtPostalCode.Text = sugarData.Rows(ctr).Item("PostalCode").ToString
                    txtPhone.Text = sugarData.Rows(ctr).Item("Phone").ToString
                    txtFax.Text = sugarData.Rows(ctr).Item("Fax").ToString
                    txtPoller.Text = sugarData.Rows(ctr).Item("Poller").ToString
                    txtData.Text = sugarData.Rows(ctr).Item("Data").ToString
                    txtDataName.Text = sugarData.Rows(ctr).Item("DataName").ToString
                    txtCell.Text = sugarData.Rows(ctr).Item("Cell").ToString
                    txtCellName.Text = sugarData.Rows(ctr).Item("CellName").ToString
                    txtPager.Text = sugarData.Rows(ctr).Item("Pager").ToString
                    txtPagerName.Text = sugarData.Rows(ctr).Item("PagerName").ToString
                    txtOther.Text = sugarData.Rows(ctr).Item("Other").ToString
                    txtOtherName.Text = sugarData.Rows(ctr).Item("OtherName").ToString

                    txtNotes.Text = sugarData.Rows(ctr).Item("Notes").ToString

                    txtServerIp.Text = sugarData.Rows(ctr).Item("ServerIp").ToString
                    txtServerUser.Text = sugarData.Rows(ctr).Item("ServerUser").ToString
                    txtServerPass.Text = sugarData.Rows(ctr).Item("ServerPassword").ToString

                    txtAnyDeskID.Text = sugarData.Rows(ctr).Item("AnyDeskID").ToString
                    txtAnyDeskPass.Text = sugarData.Rows(ctr).Item("AnyDeskPassword").ToString

                    txtVncID.Text = sugarData.Rows(ctr).Item("VncID").ToString
                    txtVncPassword.Text = sugarData.Rows(ctr).Item("VncPassword").ToString


                    txtTvID.Text = sugarData.Rows(ctr).Item("TVId").ToString
                    txtTvPass.Text = sugarData.Rows(ctr).Item("TVPassword").ToString

                    txtRustDeskID.Text = sugarData.Rows(ctr).Item("RustDeskID").ToString
                    txtRustDeskPassword.Text = sugarData.Rows(ctr).Item("RustDeskPassword").ToString

                    txtLmiID.Text = sugarData.Rows(ctr).Item("LmiID").ToString
                    txtLmiUser.Text = sugarData.Rows(ctr).Item("LmiUser").ToString
                    txtLmiPass.Text = sugarData.Rows(ctr).Item("LmiPassword").ToString

                    txtHs_P.Text = sugarData.Rows(ctr).Item("highspeed_internet_number_c").ToString
                    txtHs_S.Text = sugarData.Rows(ctr).Item("highspeed_internet_numbers_c").ToString
                    txtHs_W.Text = sugarData.Rows(ctr).Item("highspeed_internet_numberw_c").ToString


                    txtDns_P.Text = sugarData.Rows(ctr).Item("internet_dns_c").ToString
                    txtDns_S.Text = sugarData.Rows(ctr).Item("internet_dnss_c").ToString
                    txtDns_W.Text = sugarData.Rows(ctr).Item("internet_dnsw_c").ToString


                    txtIp_P.Text = sugarData.Rows(ctr).Item("internet_ip_address_c").ToString
                    txtIp_S.Text = sugarData.Rows(ctr).Item("internet_ip_addresss_c").ToString
                    txtIp_W.Text = sugarData.Rows(ctr).Item("internet_ip_addressw_c").ToString


                    txtInternetLogonName_P.Text = sugarData.Rows(ctr).Item("internet_logon_name_c").ToString
                    txtInternetLogonName_S.Text = sugarData.Rows(ctr).Item("internet_logon_names_c").ToString
                    txtInternetLogonName_W.Text = sugarData.Rows(ctr).Item("internet_logon_namew_c").ToString

                    txtInternetLogonPass_P.Text = sugarData.Rows(ctr).Item("internet_logon_password_c").ToString
                    txtInternetLogonPass_S.Text = sugarData.Rows(ctr).Item("internet_logon_passwords_c").ToString
                    txtInternetLogonPass_W.Text = sugarData.Rows(ctr).Item("internet_logon_passwordw_c").ToString

                    txtDomain_P.Text = sugarData.Rows(ctr).Item("internet_domain_name_c").ToString
                    txtDomain_S.Text = sugarData.Rows(ctr).Item("internet_domain_names_c").ToString
                    txtDomain_W.Text = sugarData.Rows(ctr).Item("internet_domain_namew_c").ToString

                    txtInternetMemo.Text = sugarData.Rows(ctr).Item("internet_memo_c").ToString

                Next

                bReturn = True

                ' Fields are coloured for reading only once the record has actually been found.
                SetControlsColor(FormState_e.Read)


                ' The contact and miscellaneous lists are loaded only for an account that was
                ' found, and both use the same lblID value.
                LoadContactList()
                LoadMiscList()
            End If


            bReturn = True
        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "LoadTheRecord", ex.Message, Erl())
        Finally
            ' The table is disposed whether or not the query or the copying failed.
            sugarData.Dispose()
            sugarData = Nothing

            Me.Cursor = Cursors.Default
        End Try

        Return bReturn
    End Function


    ''' <summary>
    ''' Rebuilds lstContacts from the account's non-deleted contacts, ordered by first name and then
    ''' last name, and returns True unless an exception is logged.
    ''' </summary>
    Private Function LoadContactList() As Boolean
        Dim bReturn As Boolean = False

        Dim sugarData As DataTable = New DataTable

        Try

            ' The list is cleared first, so repeated calls, such as after adding a contact,
            ' replace the items instead of appending duplicates.
            lstContacts.Items.Clear()

            Dim sqlSELECT As String = ""

            sqlSELECT += " SELECT `contacts`.`id`, `contacts`.`title`, `contacts`.`first_name`, `contacts`.`last_name`, `contacts_cstm`.`phone_extention_c` "
            sqlSELECT += "     , `contacts`.`phone_mobile`, `email_addresses`.`email_address`, `contacts_cstm`.`contact_ip_address_c`, `contacts_cstm`.`logmein_address_c` "
            sqlSELECT += "     , `contacts_cstm`.`anydeskid_c`, `contacts_cstm`.`teamviewer_id_c`, `contacts_cstm`.`rustdesk_id_c` "
            sqlSELECT += " FROM `sugarcrm`.`accounts_contacts` "
            sqlSELECT += " INNER JOIN `sugarcrm`.`contacts` ON (`accounts_contacts`.`contact_id` = `contacts`.`id`) "
            sqlSELECT += " INNER JOIN `sugarcrm`.`contacts_cstm` ON (`contacts`.`id` = `contacts_cstm`.`id_c`) "
            ' Because of the left joins, a contact with no email address is still listed with a
            ' blank email. A contact with two addresses yields two rows, and therefore two list
            ' items with the same id.
            sqlSELECT += " LEFT JOIN `sugarcrm`.`email_addr_bean_rel` ON (`contacts`.`id` = `email_addr_bean_rel`.`bean_id`) "
            sqlSELECT += " LEFT JOIN `sugarcrm`.`email_addresses` ON (`email_addr_bean_rel`.`email_address_id` = `email_addresses`.`id`) "
            ' The account ID gets the same backslash and quote doubling as in LoadTheRecord. The
            ' deleted flag is tested only on the contact, not on the account link.
            sqlSELECT += " WHERE (`accounts_contacts`.`account_id` = '" & lblID.Text.Replace("\", "\\").Replace("'", "''") & "' AND `contacts`.`deleted` =0) "
            sqlSELECT += " ORDER BY `contacts`.`first_name` ASC, `contacts`.`last_name` ASC; "

            sugarData = RESTBigGet(sqlSELECT)

            If sugarData.Rows.Count > 0 Then

                Dim ctr As Int32

                For ctr = 0 To sugarData.Rows.Count - 1
                    ' The contact id becomes the item's own text in the first column. The
                    ' sub-items follow in the order added here, so that order decides which column
                    ' each value appears in.
                    Dim newItem As New ListViewItem(sugarData.Rows(ctr).Item("id").ToString)
                    newItem.SubItems.Add(sugarData.Rows(ctr).Item("title").ToString)
                    newItem.SubItems.Add(sugarData.Rows(ctr).Item("first_name").ToString)
                    newItem.SubItems.Add(sugarData.Rows(ctr).Item("last_name").ToString)
                    newItem.SubItems.Add(sugarData.Rows(ctr).Item("phone_extention_c").ToString)
                    newItem.SubItems.Add(sugarData.Rows(ctr).Item("phone_mobile").ToString)
                    newItem.SubItems.Add(sugarData.Rows(ctr).Item("email_address").ToString)


                    newItem.SubItems.Add(sugarData.Rows(ctr).Item("contact_ip_address_c").ToString)
                    newItem.SubItems.Add(sugarData.Rows(ctr).Item("logmein_address_c").ToString)
                    newItem.SubItems.Add(sugarData.Rows(ctr).Item("anydeskid_c").ToString)
                    newItem.SubItems.Add(sugarData.Rows(ctr).Item("teamviewer_id_c").ToString)
                    newItem.SubItems.Add(sugarData.Rows(ctr).Item("rustdesk_id_c").ToString)


                    lstContacts.Items.Add(newItem)
                Next

            End If


            bReturn = True
        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "LoadContactList", ex.Message, Erl())
        Finally
            sugarData.Dispose()
            sugarData = Nothing
            ' The count is set in Finally, so it matches whatever the list holds even after a
            ' failure: zero, or the items added before the error.
            lblContactListCount.Text = "List Count: " & lstContacts.Items.Count
        End Try

        Return bReturn
    End Function

    ''' <summary>
    ''' Rebuilds lstMisc from the account's non-deleted miscellaneous entries, narrowed to those whose
    ''' descriptor or values hold the text of txtMiscSearch when it has any.
    ''' </summary>
    Private Function LoadMiscList() As Boolean
        Dim bReturn As Boolean = False

        Dim sugarData As DataTable = New DataTable

        Try
            lstMisc.Items.Clear()

            Dim sqlSELECT As String = ""

            sqlSELECT += " SELECT `gr_miscellaneous`.`id`, `gr_miscellaneous`.`name`, `gr_miscellaneous`.`value_1`, `gr_miscellaneous`.`value_2` "
            sqlSELECT += " FROM `sugarcrm`.`gr_miscellaneous_accounts_c` "
            sqlSELECT += " INNER JOIN `sugarcrm`.`gr_miscellaneous` ON (`gr_miscellaneous_accounts_c`.`gr_miscellaneous_accountsgr_miscellaneous_idb` = `gr_miscellaneous`.`id`) "
            ' The account ID and the search text are passed through SqlText before being placed
            ' inside quotes.
            sqlSELECT += " WHERE (`gr_miscellaneous_accounts_c`.`gr_miscellaneous_accountsaccounts_ida` = '" & SqlText(lblID.Text) & "' "
            sqlSELECT += "     AND `gr_miscellaneous_accounts_c`.`deleted` = 0 AND `gr_miscellaneous`.`deleted` = 0) "
            ' A blank or whitespace-only search adds no filter, so every linked entry is listed.
            If txtMiscSearch.Text.Trim <> "" Then
                ' CONCAT_WS joins the descriptor and both values with single spaces and skips
                ' nulls, and the trimmed search text must appear anywhere in the result. For
                ' example, name Router with value_1 admin gives Router admin, so the search text
                ' "Router admin" matches across the two fields.
                sqlSELECT += " AND (CONCAT_WS(' ', `gr_miscellaneous`.`name`, `gr_miscellaneous`.`value_1`, `gr_miscellaneous`.`value_2`) LIKE '%" & SqlText(txtMiscSearch.Text.Trim) & "%') "
            End If
            sqlSELECT += " ORDER BY `gr_miscellaneous`.`name` ASC; "

            sugarData = RESTBigGet(sqlSELECT)

            ' With no rows the loop simply runs zero times, so no separate row check is needed
            ' before it.
            For ctr As Int32 = 0 To sugarData.Rows.Count - 1
                Dim newItem As New ListViewItem(sugarData.Rows(ctr).Item("id").ToString)
                newItem.SubItems.Add(sugarData.Rows(ctr).Item("name").ToString)
                newItem.SubItems.Add(sugarData.Rows(ctr).Item("value_1").ToString)
                newItem.SubItems.Add(sugarData.Rows(ctr).Item("value_2").ToString)
                lstMisc.Items.Add(newItem)
            Next

            ' True means the query ran and the list was rebuilt, even if it ended up empty.
            bReturn = True
        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "LoadMiscList", ex.Message, Erl())
        Finally
            sugarData.Dispose()
            sugarData = Nothing
            ' The count label is updated in Finally, so it always reflects the list after the
            ' attempt, including zero after a failed query.
            lblMiscListCount.Text = "List Count: " & lstMisc.Items.Count
        End Try

        Return bReturn
    End Function

    ''' <summary>
    ''' The search button reruns the same filtered query as the text box events below.
    ''' </summary>
    Private Sub cmdMiscListSearch_Click(sender As Object, e As EventArgs) Handles cmdMiscListSearch.Click
        LoadMiscList()
    End Sub

    Private Sub txtMiscSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMiscSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress keeps the Enter key from reaching the text box, so pressing it only
            ' triggers the search.
            e.SuppressKeyPress = True
            LoadMiscList()
        End If
    End Sub

    ''' <summary>
    ''' Every change to the search text rebuilds the list, so each keystroke sends a new query
    ''' through RESTBigGet.
    ''' </summary>
    Private Sub txtMiscSearch_TextChanged(sender As Object, e As EventArgs) Handles txtMiscSearch.TextChanged
        LoadMiscList()
    End Sub

    Private Sub cmdNewContact_Click(sender As Object, e As EventArgs) Handles cmdNewContact.Click
        Try
            ' The account ID and name are passed to the contact editor. The contact list is
            ' reloaded only when that editor returns True; otherwise it is left unchanged.
            If frmEditContact.LoadTheForm("", lblID.Text, txtName.Text) Then
                LoadContactList()
            End If
        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "cmdNewContact_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub cmdShowPassword_Click(sender As Object, e As EventArgs) Handles cmdShowPassword.Click
        ShowPasswords(True)
    End Sub

    Private Sub cmdHidePassword_Click(sender As Object, e As EventArgs) Handles cmdHidePassword.Click
        ShowPasswords(False)
    End Sub

    ''' <summary>
    ''' Shows the masked passwords in plain text (True) or masks them again (False); only the button
    ''' that does the opposite stays visible.
    ''' </summary>
    Private Sub ShowPasswords(ByVal bShow As Boolean)
        Try
            ' A Nothing Char is the null character, which a TextBox treats as no masking, so True
            ' reveals the text and False masks each character with an asterisk.
            Dim cPasswordChar As Char = If(bShow, Nothing, "*"c)
            ' Only these nine boxes are affected; any other field keeps its own PasswordChar
            ' setting.
            For Each MyTextBox As TextBox In New TextBox() {txtServerPass, txtAnyDeskPass, txtVncPassword, txtTvPass, txtRustDeskPassword, txtLmiPass, txtInternetLogonPass_P, txtInternetLogonPass_S, txtInternetLogonPass_W}
                MyTextBox.PasswordChar = cPasswordChar
            Next
            ' The two buttons are always opposite, so only the action that would change the
            ' current state is offered.
            cmdShowPassword.Visible = Not bShow
            cmdHidePassword.Visible = bShow
        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "ShowPasswords", ex.Message, Erl())
        End Try
    End Sub

    Private Sub rbIsCustomerYes_CheckedChanged(sender As Object, e As EventArgs) Handles rbIsCustomerYes.CheckedChanged
        ' The pair changes together, so both are marked: the chosen one green, the other plain.
        CheckBoxToGreen(rbIsCustomerYes)
        CheckBoxToGreen(rbIsCustomerNo)
    End Sub

End Class
