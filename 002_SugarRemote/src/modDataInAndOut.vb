Option Explicit On

Module modDataInAndOut

    Private msModuleName As String = "modDataInAndOut"

    ''' <summary>
    ''' Account is 0, so a Remote_Structure left at its default makes LoadRemoteStructure query
    ''' accounts.
    ''' </summary>
    Public Enum AccountOfContact_e
        Account
        Contact
    End Enum

    ''' <summary>
    ''' The record (account or contact) whose connection details frmRemote shows.
    ''' </summary>
    Public Structure Remote_Structure
        ''' <summary>
        ''' Only id and AccountOfContact need to be set before LoadRemoteStructure, which fills the
        ''' remaining fields from the row it finds.
        ''' </summary>
        Public id As String
        Public AccountOfContact As AccountOfContact_e
        Public Name As String
        Public defaultconnectiontype As String
        ''' <summary>
        ''' True only for a contact whose own internet_ip_address is blank or spaces; always False
        ''' for an account.
        ''' </summary>
        Public UseAccountIP As Boolean
        Public internet_ip_address As String
        Public logon_name As String
        Public logon_password As String
        Public anydeskid As String
        Public anydeskpassword As String
        Public rustdesk_id As String
        Public rustdesk_password As String
        Public teamviewer_id As String
        Public teamviewer_password As String
        ''' <summary>
        ''' LoadRemoteStructure always sets this to "".
        ''' </summary>
        Public ammyy_user As String
    End Structure

    Public Structure Contact_Stuc
        Public id As String
    End Structure

    Public Structure ActiveRecord_struc
        Public id As String
    End Structure

    ''' <summary>
    ''' Display text of a stored date. A format string formats it; "" gives yyyy/MM/dd HH:mm (time
    ''' only without ShowDate, seconds with ShowSeconds, day name with ShowDayName), which CDate
    ''' reads back. FromUTC turns a stored UTC value into local time. Empty or unreadable gives "".
    ''' </summary>
    Public Function DateTimeFromAnything(ByVal MyValue As Object, ByVal ShowDate As Boolean, ByVal ShowSeconds As Boolean, ByVal FromUTC As Boolean, ByVal ShowDayName As Boolean, ByVal sFormat As String) As String
        Dim sReturn As String = ""
        Try
            Dim dtValue As Date
            If TypeOf MyValue Is Date Then
                dtValue = MyValue
            Else
                ' Convert.ToString gives "" for Nothing and for DBNull.Value, so empty database
                ' fields return "" without any parsing.
                Dim sValue As String = Convert.ToString(MyValue).Trim
                If sValue = "" Then Return ""
                ' Exact invariant formats are tried first so database-style text reads the same on
                ' every machine. The two TryParse calls then accept the current culture's forms,
                ' with invariant culture last.
                Dim sFormats() As String = {"yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy/MM/dd HH:mm:ss", "yyyy/MM/dd HH:mm", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-dd"}
                If Not Date.TryParseExact(sValue, sFormats, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dtValue) Then
                    If Not Date.TryParse(sValue, dtValue) Then
                        If Not Date.TryParse(sValue, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dtValue) Then Return ""
                    End If
                End If
            End If
            ' SpecifyKind labels the value as UTC whatever its Kind was, so ToLocalTime always
            ' shifts it by the local offset, even for a Date passed in already local.
            If FromUTC Then dtValue = Date.SpecifyKind(dtValue, DateTimeKind.Utc).ToLocalTime
            If sFormat = "" Then
                ' For example, ShowDate True and ShowSeconds False give "yyyy/MM/dd HH:mm";
                ' ShowDate False, ShowSeconds True and ShowDayName True give "ddd, HH:mm:ss". A
                ' caller's own sFormat is used unchanged and the three flags are ignored.
                sFormat = IIf(ShowDate, "yyyy/MM/dd ", "") & "HH:mm" & IIf(ShowSeconds, ":ss", "")
                If ShowDayName Then sFormat = "ddd, " & sFormat
            End If
            sReturn = Format(dtValue, sFormat)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DateTimeFromAnything", ex.Message)
        End Try
        Return sReturn
    End Function

    ''' <summary>
    ''' Fills the record by its id from accounts/accounts_cstm or contacts/contacts_cstm. A contact
    ''' with no address of its own uses the account's. False when the record is not found.
    ''' </summary>
    Public Function LoadRemoteStructure(ByRef MyRemote As Remote_Structure) As Boolean
        Dim bReturn As Boolean = False
        Dim oTable As New DataTable
        Try
            Dim sSQL As String = ""
            ' These columns are selected in both branches under the same names, so the row reading
            ' below is shared by accounts and contacts.
            Dim sCommon As String = " `internet_ip_address_c`, `defaultconnectiontype_c`, `anydeskid_c`, `anydeskpassword_c`, `rustdesk_id_c`, `rustdesk_password_c`, `teamviewer_id_c`, `teamviewer_password_c` "
            If MyRemote.AccountOfContact = AccountOfContact_e.Account Then
                ' The empty last_name keeps the Name join below working for an account: the name
                ' plus " " plus "" is trimmed back to the account name.
                sSQL &= " SELECT `accounts`.`name`, '' AS `last_name`, `accounts_cstm`.`server_logon_name_c` AS `logon_name`, `accounts_cstm`.`server_logon_password_c` AS `logon_password`, " & sCommon
                ' LEFT JOIN keeps an account that has no accounts_cstm row; its custom columns
                ' then carry no values.
                sSQL &= " FROM `sugarcrm`.`accounts` LEFT JOIN `sugarcrm`.`accounts_cstm` ON (`accounts`.`id` = `accounts_cstm`.`id_c`) "
                sSQL &= " WHERE (`accounts`.`id` = '" & SqlText(MyRemote.id) & "') "
            Else
                sSQL &= " SELECT `contacts`.`first_name` AS `name`, `contacts`.`last_name`, `contacts_cstm`.`windows_logon_name_c` AS `logon_name`, `contacts_cstm`.`windows_logon_password_c` AS `logon_password`, " & sCommon
                sSQL &= " FROM `sugarcrm`.`contacts` LEFT JOIN `sugarcrm`.`contacts_cstm` ON (`contacts`.`id` = `contacts_cstm`.`id_c`) "
                sSQL &= " WHERE (`contacts`.`id` = '" & SqlText(MyRemote.id) & "') "
            End If
            oTable = RESTBigGet(sSQL)
            ' Only the first row is read. When no row comes back, bReturn stays False and the
            ' structure's fields are left as they were.
            If oTable.Rows.Count > 0 Then
                With oTable.Rows(0)
                    ' For a contact with first name A and last name B this gives "A B"; a blank
                    ' last name leaves just "A" after Trim.
                    MyRemote.Name = (.Item("name").ToString & " " & .Item("last_name").ToString).Trim
                    MyRemote.defaultconnectiontype = .Item("defaultconnectiontype_c").ToString
                    MyRemote.internet_ip_address = .Item("internet_ip_address_c").ToString
                    MyRemote.logon_name = .Item("logon_name").ToString
                    MyRemote.logon_password = .Item("logon_password").ToString
                    MyRemote.anydeskid = .Item("anydeskid_c").ToString
                    MyRemote.anydeskpassword = .Item("anydeskpassword_c").ToString
                    MyRemote.rustdesk_id = .Item("rustdesk_id_c").ToString
                    MyRemote.rustdesk_password = .Item("rustdesk_password_c").ToString
                    MyRemote.teamviewer_id = .Item("teamviewer_id_c").ToString
                    MyRemote.teamviewer_password = .Item("teamviewer_password_c").ToString
                    MyRemote.ammyy_user = ""
                    MyRemote.UseAccountIP = (MyRemote.AccountOfContact = AccountOfContact_e.Contact And MyRemote.internet_ip_address.Trim = "")
                End With
                bReturn = True
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadRemoteStructure", ex.Message)
        Finally
            ' Disposes the table RESTBigGet returned, which replaced the DataTable created at the
            ' declaration unless the query threw.
            oTable.Dispose()
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Writes one gr_connection_history row for the record, with the tool chosen in MyCombo.
    ''' </summary>
    Public Function InsertWhoLastConnected(ByVal MyRemote As Remote_Structure, ByVal MyCombo As ComboBox) As Boolean
        Dim bReturn As Boolean = False
        Try
            ' None stays when nothing is selected or the item is not a ComboBoxItem, and
            ' SelectedProtocolToSugar turns it into "PM1".
            Dim eProtocol As SelectedProtocol = SelectedProtocol.None
            Dim oItem As ComboBoxItem = TryCast(MyCombo.SelectedItem, ComboBoxItem)
            If oItem IsNot Nothing Then eProtocol = CInt(oItem.Value)
            Dim bIsAccount As Boolean = (MyRemote.AccountOfContact = AccountOfContact_e.Account)

            Dim nvc As New System.Collections.Specialized.NameValueCollection
            nvc.Add("assigned_user_id", gsUserID)
            nvc.Add("created_by", gsUserID)
            nvc.Add("date_entered", Format(Date.UtcNow, "yyyy/MM/dd HH:mm"))
            nvc.Add("date_modified", Format(Date.UtcNow, "yyyy/MM/dd HH:mm"))
            nvc.Add("deleted", 0)
            nvc.Add("id", GenerateSugarID())
            nvc.Add("modified_user_id", gsUserID)
            nvc.Add("name", "Click To View")
            nvc.Add("parent_id", MyRemote.id)
            nvc.Add("parent_type", IIf(bIsAccount, "Accounts", "Contacts"))
            nvc.Add("selected_protocol", modConversion.SelectedProtocolToSugar(eProtocol))
            ' IIf is a function, so both arguments are evaluated. AccountIDFromContactID runs its
            ' query even for an account, using the account id as a contact id, and that result is
            ' discarded. For a contact without a linked account the value is "".
            nvc.Add("account_id_c", IIf(bIsAccount, MyRemote.id, AccountIDFromContactID(MyRemote.id)))

            ' Success is taken to be any non-empty return from RESTInsert.
            bReturn = (RESTInsert("gr_connection_history", nvc) <> "")
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "InsertWhoLastConnected", ex.Message)
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' The account linked to a contact in accounts_contacts, "" when none.
    ''' </summary>
    Public Function AccountIDFromContactID(ByVal ContactID As String) As String
        Dim sReturn As String = ""
        Dim oTable As New DataTable
        Try
            ' There is no ORDER BY with LIMIT 1, so a contact linked to several accounts gets
            ' whichever link row the server returns first.
            oTable = RESTBigGet(" SELECT `account_id` FROM `sugarcrm`.`accounts_contacts` WHERE (`contact_id` = '" & SqlText(ContactID) & "' AND `deleted` = 0) LIMIT 1; ")
            If oTable.Rows.Count > 0 Then sReturn = oTable.Rows(0).Item("account_id").ToString
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "AccountIDFromContactID", ex.Message)
        Finally
            oTable.Dispose()
        End Try
        Return sReturn
    End Function

    ''' <summary>
    ''' Refills a search list from its cached table with the rows whose column 1 contains sText, case
    ''' ignored; the first row is selected.
    ''' </summary>
    Public Function DataTableToSeachList(ByVal MyList As ListView, ByVal MyTable As DataTable, ByVal sText As String) As Boolean
        Dim bReturn As Boolean = False
        Try
            MyList.Items.Clear()
            MyList.SuspendLayout()
            For Each oDR As DataRow In MyTable.Rows
                ' The search text is trimmed and upper-cased for each row. For example, " ab "
                ' matches "xABy", and an empty or blank search matches every row.
                If oDR(1).ToString.ToUpper.Contains(sText.Trim.ToUpper) Then
                    Dim oLI As New ListViewItem
                    ' Column 0 becomes the item Text and each later column one subitem, so the
                    ' list needs its columns in the table's order.
                    oLI.Text = oDR(0).ToString
                    For x As Integer = 1 To oDR.ItemArray.Length - 1
                        oLI.SubItems.Add(oDR(x).ToString)
                    Next
                    MyList.Items.Add(oLI)
                End If
            Next
            If MyList.Items.Count > 0 Then
                ' The function returns True even when nothing matched, and False only after an
                ' exception.
                MyList.Items(0).Selected = True
            End If
            MyList.ResumeLayout()
            bReturn = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DataTableToSeachList", ex.Message)
        End Try
        Return bReturn
    End Function

End Module
