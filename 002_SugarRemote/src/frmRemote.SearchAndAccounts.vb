' Loads the CRM search lists and the accounts list by building MySQL statements as strings,
' running them through RESTBigGet, and copying the returned DataTable rows into ListViews. SetList
' sets the columns that LoadSearchAnythigList later fills by position.
' LoadAccountAndReferenceDataTables caches the account and reference lookups in the form fields
' moSearchAccount and moSearchReference. LoadList_Accounts fills lstAccounts with the given
' account, or with every account of its corporation, and can then hand the same id to
' LoadList_Contacts. Errors are caught inside each method and logged, so callers see only a False
' result or an unchanged list.
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Net.NetworkInformation

Imports SugarRemote.modMySQL

Partial Public Class frmRemote
    Inherits System.Windows.Forms.Form

#Region "Control Functions"
    ''' <summary>
    ''' Writes the text to the program log and to lblStatus. It returns True only when every step
    ''' finishes without an exception.
    ''' </summary>
    Public Function SetStatus(ByVal sText As String, Optional ByVal cBackColor As System.Drawing.Color = Nothing) As Boolean
        Dim bReturn As Boolean = False
        Try
            WriteToProgramLog(sText)
            lblStatus.Text = sText
            ' When the colour is omitted, it arrives as the default Color value, so the label goes
            ' back to ButtonFace instead of keeping the previous status colour.
            If cBackColor = Nothing Then
                lblStatus.BackColor = SystemColors.ButtonFace
            Else
                lblStatus.BackColor = cBackColor
            End If
            ' Invalidate followed by Refresh repaints the form at once. The new status therefore
            ' shows even while the caller's own synchronous work blocks the message loop.
            lblStatus.Invalidate()
            Refresh()
            bReturn = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SetStatus", ex.Message, Erl())
        End Try
        Return bReturn
    End Function
    ''' <summary>
    ''' Sets the column layout that LoadSearchAnythigList fills in SELECT order. Changing the order
    ''' or the number of columns here or in that query moves values under the wrong headers.
    ''' </summary>
    Private Sub SetList()
        With lstSearchAnything
            .MultiSelect = False
            .Items.Clear()
            .FullRowSelect = True
            .View = View.Details
            .Columns.Clear()
            ' The zero-width id columns keep the account id as the item text and the contact id as
            ' the first subitem, without showing either one.
            .Columns.Add("AccountID", 0)
            .Columns.Add("ContactID", 0)
            .Columns.Add("Corp", 128)
            .Columns.Add("Ref", 50)
            .Columns.Add("Account", 137)
            .Columns.Add("First Name", 110)
            .Columns.Add("Last Name", 113)
            .Columns.Add("Phone", 100)
            .Columns.Add("Fax", 100)
            .Columns.Add("Alt Name", 100)
            .Columns.Add("Alt", 100)
            .Columns.Add("Data Ext", 100)
            .Columns.Add("Data", 100)
            .Columns.Add("Mob. Name", 100)
            .Columns.Add("Mobile", 100)
            .Columns.Add("Pag. Name", 100)
            .Columns.Add("Pager", 100)
            .Columns.Add("Phone Hom.", 100)
            .Columns.Add("Phone Mob.", 100)
            .Columns.Add("Phone Wor.", 100)
            .Columns.Add("Phone Oth.", 100)
            .Columns.Add("Phone Fax", 100)
            .Columns.Add("Extension", 100)
        End With
    End Sub
    ''' <summary>
    ''' Returns a whole SQL statement for the chosen lookup. Any enum value not handled below, or an
    ''' exception, gives an empty string.
    ''' </summary>
    Private Function ReturnSearchStatement(ByVal WhatToSearch As SearchEnum) As String
        Dim sReturn As String = ""
        Try
            Select Case WhatToSearch
                Case SearchEnum.Account
                    sReturn += " SELECT `id`, `name`  "
                    sReturn += " FROM `sugarcrm`.`accounts`  "
                    sReturn += " WHERE (`name` IS NOT NULL AND `deleted` =0) "
                    sReturn += " ORDER BY `name` ASC;  "
                Case SearchEnum.Contact
                    sReturn += " SELECT `contacts`.`id`, `accounts`.`name`, `contacts`.`first_name`, `contacts`.`last_name`  "
                    sReturn += " FROM `sugarcrm`.`contacts`  "
                    sReturn += " LEFT JOIN `sugarcrm`.`accounts_contacts` ON (`contacts`.`id` = `accounts_contacts`.`contact_id`)  "
                    sReturn += " LEFT JOIN `sugarcrm`.`accounts` ON (`accounts_contacts`.`account_id` = `accounts`.`id`)  "
                    sReturn += " WHERE (`first_name` IS NOT NULL AND `contacts`.`deleted` =0) "
                    sReturn += " ORDER BY `first_name`, `last_name`  ASC;  "
                ' Reference numbers come only from accounts that have an accounts_cstm row, a
                ' non-empty reference and deleted = 0, because of the inner join and the WHERE
                ' filter.
                Case SearchEnum.Reference
                    sReturn = "           SELECT `accounts_cstm`.`id_c`, `accounts_cstm`.`reference_number_c`  "
                    sReturn += " FROM `sugarcrm`.`accounts_cstm` INNER JOIN `sugarcrm`.`accounts` ON (`accounts_cstm`.`id_c` = `accounts`.`id`)  "
                    sReturn += " WHERE (`accounts_cstm`.`reference_number_c` <> '' AND `accounts`.`deleted` = 0)  "
                    sReturn += " ORDER BY `accounts_cstm`.`reference_number_c` ASC;  "
            End Select
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ReturnSearchStatement", ex.Message, Erl())
        End Try
        Return sReturn
    End Function
    ''' <summary>
    ''' Prepares text for use inside a single-quoted MySQL literal. For example, O'Brien becomes
    ''' O''Brien and a\b becomes a\\b. Backslashes are doubled because MySQL treats them as escapes
    ''' by default, so a trailing backslash would otherwise swallow the closing quote. A null value
    ''' gives an empty literal.
    ''' </summary>
    Private Shared Function EscapeSqlLiteral(ByVal sText As String) As String
        If sText Is Nothing Then Return ""
        Return sText.Replace("\", "\\").Replace("'", "''")
    End Function
    ''' <summary>
    ''' Runs a free-text search over accounts, their contacts, corporations and email addresses, and
    ''' lists every matching joined row.
    ''' </summary>
    Private Sub LoadSearchAnythigList()
        Dim MysqlTable As New DataTable
        Try
            ' Blank or whitespace-only input leaves the method before the list is cleared, so the
            ' previous results stay on screen. The Finally block still runs.
            If txtSearchSomething.Text.Trim = "" Then Exit Sub
            lstSearchAnything.Items.Clear()
            lstSearchAnything.View = View.Details
            ' Only the backslashes here: BuildMyWhereStatement doubles the quotes.
            Dim str As String = txtSearchSomething.Text.Replace("\", "\\")
            Dim sSelectStatement As String = ""
            sSelectStatement += " SELECT `accounts`.`id` AS AccountID, `contacts`.`id` AS `ContactID`, `gr_corporations`.`name` AS `CorpName`, `accounts_cstm`.`reference_number_c`, `accounts`.`name` AS `AccountName`, `contacts`.`first_name`, `contacts`.`last_name`, `accounts`.`phone_office`, `accounts`.`phone_fax` AS `AccountFax`, `accounts_cstm`.`phone_alternate_name_c`, `accounts`.`phone_alternate`  "
            sSelectStatement += "     , `accounts_cstm`.`phone_data_extension_c`, `accounts_cstm`.`phone_data_c`, `accounts_cstm`.`phone_mobile_name_c`, `accounts_cstm`.`phone_mobile_c`, `accounts_cstm`.`phone_pager_name_c`, `accounts_cstm`.`phone_pager_c`, `contacts`.`phone_home`, `contacts`.`phone_mobile`, `contacts`.`phone_work`, `contacts`.`phone_other`, `contacts`.`phone_fax`, `contacts_cstm`.`phone_extention_c`, `email_addresses`.`email_address`  "
            sSelectStatement += " FROM `sugarcrm`.`accounts`  "
            sSelectStatement += " LEFT JOIN `sugarcrm`.`accounts_cstm` ON (`accounts`.`id` = `accounts_cstm`.`id_c`)  "
            sSelectStatement += " LEFT JOIN `sugarcrm`.`gr_corporations_accounts_c` ON (`gr_corporations_accounts_c`.`gr_corporations_accountsaccounts_idb` = `accounts`.`id`)  "
            sSelectStatement += " LEFT JOIN `sugarcrm`.`accounts_contacts` ON (`accounts`.`id` = `accounts_contacts`.`account_id`)  "
            sSelectStatement += " LEFT JOIN `sugarcrm`.`gr_corporations` ON (`gr_corporations`.`id` = `gr_corporations_accounts_c`.`gr_corporations_accountsgr_corporations_ida`)  "
            sSelectStatement += " LEFT JOIN `sugarcrm`.`contacts` ON (`accounts_contacts`.`contact_id` = `contacts`.`id`)  "
            sSelectStatement += " LEFT JOIN `sugarcrm`.`contacts_cstm` ON (`contacts`.`id` = `contacts_cstm`.`id_c`)  "
            sSelectStatement += " LEFT JOIN `sugarcrm`.`email_addr_bean_rel` ON (`contacts`.`id` = `email_addr_bean_rel`.`bean_id`) "
            sSelectStatement += " LEFT JOIN `sugarcrm`.`email_addresses` ON (`email_addr_bean_rel`.`email_address_id` = `email_addresses`.`id`) "
            ' The searched column list is wider than the SELECT list: description, IP address,
            ' AnyDesk id and the logon fields can produce a match even though their values are not
            ' shown.
            sSelectStatement += BuildMyWhereStatement("`gr_corporations`.`name`,`accounts_cstm`.`reference_number_c`,`accounts`.`name`,`contacts`.`first_name`,`contacts`.`last_name`,`accounts`.`phone_office`,`accounts`.`phone_fax`,`accounts_cstm`.`phone_alternate_name_c`,`accounts`.`phone_alternate`,`accounts_cstm`.`phone_data_extension_c`,`accounts_cstm`.`phone_data_c`,`accounts_cstm`.`phone_mobile_name_c`,`accounts_cstm`.`phone_mobile_c`,`accounts_cstm`.`phone_pager_name_c`,`accounts_cstm`.`phone_pager_c`,`contacts`.`phone_home`,`contacts`.`phone_mobile`,`contacts`.`phone_work`,`contacts`.`phone_other`,`contacts`.`phone_fax`,`contacts_cstm`.`internet_ip_address_c`,`contacts_cstm`.`anydeskid_c`,`contacts_cstm`.`phone_extention_c`, `contacts_cstm`.`windows_logon_name_c`, `contacts_cstm`.`windows_logon_password_c`, `contacts`.`description`, `email_addresses`.`email_address`", str)
            ' AccountName is the alias from the SELECT list. Rows for one account therefore group
            ' together, with their contacts sorted by first name and then last name.
            sSelectStatement += " ORDER BY `AccountName` ASC, `contacts`.`first_name` ASC, `contacts`.`last_name` ASC; "
            MysqlTable = RESTBigGet(sSelectStatement)
            If MysqlTable.Rows.Count > 0 Then
                For R As Integer = 0 To MysqlTable.Rows.Count - 1
                    ' Column 0 (AccountID) becomes the item text and every later column becomes a
                    ' subitem, so the SELECT order must match SetList's header order.
                    Dim oListViewItem As ListViewItem = lstSearchAnything.Items.Add(MysqlTable.Rows(R).Item(0).ToString)
                    For C As Integer = 1 To MysqlTable.Columns.Count - 1
                        oListViewItem.SubItems.Add(MysqlTable.Rows(R).Item(C).ToString)
                    Next
                Next
            Else
                ' The placeholder row has an empty id. Its two texts fill subitems 1 and 2, so
                ' under SetList's layout "0 Found" appears under Corp and "Nothing" sits in the
                ' hidden ContactID column.
                Dim oListViewItem As ListViewItem = lstSearchAnything.Items.Add("")
                oListViewItem.SubItems.Add("Nothing")
                oListViewItem.SubItems.Add("0 Found")
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadSearchAnythigList", ex.Message, Erl())
        Finally
            ' Disposes whichever table RESTBigGet returned, whether the method ends normally or by
            ' an exception.
            MysqlTable.Dispose()
            MysqlTable = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the cached account and reference lookup tables with fresh query results, but only
    ''' when RESTCheck returns True. Otherwise the existing tables are left as they were.
    ''' </summary>
    Private Function LoadAccountAndReferenceDataTables() As Boolean
        Dim bReturn As Boolean = False
        Try
            If RESTCheck() = True Then
                moSearchAccount = New DataTable
                moSearchContact = New DataTable
                moSearchReference = New DataTable
                moSearchAccount = RESTBigGet(ReturnSearchStatement(SearchEnum.Account))
                moSearchReference = RESTBigGet(ReturnSearchStatement(SearchEnum.Reference))
            End If
            ' The method reports True whenever no exception occurred. This includes the case where
            ' RESTCheck was False and nothing was reloaded.
            bReturn = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadAccountAndReferenceDataTables", ex.Message, Erl())
        End Try
        Return bReturn
    End Function
    ''' <summary>
    ''' Every list is hidden, given a height of 300 and sent behind the other controls, so none of
    ''' them stays over the form after a search closes.
    ''' </summary>
    Private Sub HideTheSearchLists()
        Try
            lstSearchAnything.Visible = False
            lstSearchAnything.Height = 300
            lstSearchAnything.SendToBack()

            lstSearchAccount.Visible = False
            lstSearchAccount.Height = 300
            lstSearchAccount.SendToBack()

            lstSearchContact.Visible = False
            lstSearchContact.Height = 300
            lstSearchContact.SendToBack()

            lstSearchReference.Visible = False
            lstSearchReference.Height = 300
            lstSearchReference.SendToBack()

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "HideTheSearchLists", ex.Message, Erl())
        End Try
    End Sub
    ''' <summary>
    ''' Fills lstAccounts for one account id, shows the row count and, by default, loads that
    ''' account's contacts. It returns False when any step throws an exception.
    ''' </summary>
    Friend Function LoadList_Accounts(ByRef AccountID As String, Optional ByVal LoadListContactsAfter As Boolean = True) As Boolean
        Dim bReturn As Boolean = False
        Dim MysqlTable As New DataTable
        ' The wait cursor is set before Try so that the Finally block always restores it, even on
        ' the early Return in the Catch.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Sorting takes a SortOrder value, and False converts to SortOrder.None, so rows keep
            ' the order of the query.
            lstAccounts.Sorting = False
            lstAccounts.Items.Clear()
            Dim sSelectStatement As String = ""
            ' For an account linked to a corporation, the query walks from the account to its
            ' corporation and back through a second link alias. For example, account A in a
            ' corporation with accounts A, B and C yields three rows, sorted by name.
            If CorporationExistsFromAccountID(AccountID) = True Then
                sSelectStatement += "SELECT `accounts_1`.`id`, `accounts_1`.`phone_office` AS `PhoneNumber`, `gr_corporations`.`name` AS `CorporationName`, `gr_corporations`.`pollerid` AS `PollerID`, `accounts_cstm`.`reference_number_c` AS `ReferenceNumber`, `accounts_1`.`name` AS `ReferredToAs`, `accounts_cstm`.`internet_ip_address_c` AS `InternetIpAddress` "
                sSelectStatement += "    , `accounts_cstm`.`ftp_logon_name_c` AS `FtpLogonName`, `accounts_cstm`.`ftp_logon_password_c` AS `FtpLogonPassword`, `accounts_cstm`.`logmein_address_c` AS `LogMeInAddress`, `accounts_cstm`.`logmein_name_c` AS `LogMeInName` "
                sSelectStatement += "    , `accounts_cstm`.`logmein_password_c` AS `LogMeInPassword`, `accounts_cstm`.`teamviewer_id_c` AS `TeamViewerID`, `accounts_cstm`.`teamviewer_password_c` AS `TeamViewerPassword`, `accounts_cstm`.`vnc_port_c` AS `VncPort` "
                sSelectStatement += "    , `accounts_cstm`.`vnc_logon_password_c` AS `VncLogonPassword`, `accounts_cstm`.`rustdesk_id_c` AS `RustDeskID`, `accounts_cstm`.`rustdesk_password_c` AS `RustDeskPassword`, `accounts_cstm`.`administrator_password_c` AS `AdministratorPassword`, `accounts_cstm`.`anydeskid_c` AS `AnyDeskID`, `accounts_cstm`.`anydeskpassword_c` AS `AnyDeskPassword`, `accounts_cstm`.`defaultconnectiontype_c` AS `DefaultConnectionType` "
                sSelectStatement += "FROM `sugarcrm`.`gr_corporations_accounts_c`  "
                sSelectStatement += "INNER JOIN `sugarcrm`.`accounts` ON (`gr_corporations_accounts_c`.`gr_corporations_accountsaccounts_idb` = `accounts`.`id`) "
                sSelectStatement += "INNER JOIN `sugarcrm`.`gr_corporations` ON (`gr_corporations_accounts_c`.`gr_corporations_accountsgr_corporations_ida` = `gr_corporations`.`id`) "
                sSelectStatement += "INNER JOIN `sugarcrm`.`gr_corporations_accounts_c` AS `gr_corporations_accounts_c_1` ON (`gr_corporations_accounts_c_1`.`gr_corporations_accountsgr_corporations_ida` = `gr_corporations`.`id`) "
                sSelectStatement += "INNER JOIN `sugarcrm`.`accounts` AS `accounts_1` ON (`gr_corporations_accounts_c_1`.`gr_corporations_accountsaccounts_idb` = `accounts_1`.`id`) "
                sSelectStatement += "INNER JOIN `sugarcrm`.`accounts_cstm` ON (`accounts_cstm`.`id_c` = `accounts_1`.`id`) "
                ' The id is escaped before it is placed in the quoted literal. The deleted filter
                ' applies to the starting account, not to its sibling accounts_1 rows.
                sSelectStatement += "WHERE (`accounts`.`id` ='" & EscapeSqlLiteral(AccountID) & "' and `accounts`.`deleted` = 0) "
                sSelectStatement += "ORDER BY `ReferredToAs` ASC; "
            Else
                'Not a corp
                sSelectStatement += " SELECT `accounts`.`id`, `accounts_cstm`.`reference_number_c` AS `ReferenceNumber`, `accounts`.`name` AS `ReferredToAs`, `accounts_cstm`.`internet_ip_address_c` AS `InternetIPAddress`  "
                sSelectStatement += "  , `accounts_cstm`.`ftp_logon_name_c` AS `FtpLogonName`, `accounts_cstm`.`ftp_logon_password_c` AS `FtpLogonPassword`, `accounts_cstm`.`administrator_password_c` AS `AdministratorPassword` "
                sSelectStatement += "  , `accounts_cstm`.`logmein_address_c` AS `LogMeInAddress`, `accounts_cstm`.`logmein_name_c` AS `LogMeInName`, `accounts_cstm`.`logmein_password_c` AS `LogMeInPassword` "
                sSelectStatement += "  , `accounts_cstm`.`teamviewer_id_c` AS `TeamViewerID`, `accounts_cstm`.`teamviewer_password_c` AS `TeamViewerPassword`, `accounts_cstm`.`vnc_port_c` AS `VncPort` "
                sSelectStatement += "  , `accounts_cstm`.`vnc_logon_password_c` AS `VncLogonPassword`, `accounts`.`phone_office` AS `PhoneNumber`, `accounts_cstm`.`rustdesk_id_c` AS `RustDeskID` "
                sSelectStatement += "  , `accounts_cstm`.`rustdesk_password_c` AS `RustDeskPassword`, `accounts_cstm`.`anydeskid_c` AS `AnyDeskID`, `accounts_cstm`.`anydeskpassword_c` AS `AnyDeskPassword`, `accounts_cstm`.`defaultconnectiontype_c` AS `DefaultConnectionType` "
                sSelectStatement += " FROM `sugarcrm`.`accounts`  "
                sSelectStatement += "  INNER JOIN `sugarcrm`.`accounts_cstm` ON (`accounts`.`id` = `accounts_cstm`.`id_c`) "
                ' The non-corporation branch returns at most the one account row, and only if it
                ' is not deleted and has an accounts_cstm row.
                sSelectStatement += "WHERE (`accounts`.`id` ='" & EscapeSqlLiteral(AccountID) & "' and `accounts`.`deleted` = 0) "
            End If
            MysqlTable = RESTBigGet(sSelectStatement)
            If MysqlTable.Rows.Count > 0 Then
                For R As Integer = 0 To MysqlTable.Rows.Count - 1
                    ' DataRow lookups by name ignore case here. That lets "ID" match the id
                    ' column, and "InternetIPAddress" match both the InternetIpAddress and
                    ' InternetIPAddress aliases from the two branches.
                    Dim sID As String = MysqlTable.Rows(R).Item("ID").ToString
                    ' Join rows can repeat an account, so a row is added only when IDIsNotInList
                    ' reports that id as absent from column 0.
                    If IDIsNotInList(lstAccounts, sID, 0) = True Then

                        Dim oListViewItem As ListViewItem = lstAccounts.Items.Add(sID)
                        oListViewItem.UseItemStyleForSubItems = True
                        ' Only the id, reference, name, phone, IP, AnyDesk and RustDesk values
                        ' reach the list. The other selected fields are read from the table but
                        ' not stored in it.
                        oListViewItem.SubItems.Add(MysqlTable.Rows(R).Item("ReferenceNumber").ToString)
                        oListViewItem.SubItems.Add(MysqlTable.Rows(R).Item("ReferredToAs").ToString)
                        oListViewItem.SubItems.Add(MysqlTable.Rows(R).Item("PhoneNumber").ToString)
                        oListViewItem.SubItems.Add(MysqlTable.Rows(R).Item("InternetIPAddress").ToString)
                        oListViewItem.SubItems.Add(MysqlTable.Rows(R).Item("AnyDeskID").ToString)
                        oListViewItem.SubItems.Add(MysqlTable.Rows(R).Item("RustDeskID").ToString)

                    End If
                Next
            End If
            ' Runs after the list is rebuilt so that the requested account is looked up among the
            ' new rows before the contacts load.
            ReselectListViewItem(lstAccounts, AccountID, 0)
            ListViewBoldMyRow(lstAccounts)
            ' The empty string and False are passed through unchanged to LoadList_Contacts for the
            ' same account id.
            If LoadListContactsAfter = True Then LoadList_Contacts(AccountID, "", False)
            lblListCount_Account.Text = lstAccounts.Items.Count
            bReturn = True
        Catch ex As Exception
            ' This Catch only prints to the debug output, unlike the other methods here, which
            ' write to the error log. The Finally block still runs before False is returned.
            Debug.Print(ex.Message)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            MysqlTable.Dispose()
            MysqlTable = Nothing
        End Try
        Return bReturn
    End Function
#End Region

End Class
