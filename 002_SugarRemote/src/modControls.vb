' Shared WinForms helpers for combo boxes, list views, check boxes and text boxes, plus two
' loaders that fill a connection-history list view. ComboBoxItem pairs a stored value with display
' text, so combos show text while SelectItemInComboBoxByValue can match on either.
' ListViewItemComparer backs both sort routines by comparing one column's subitem text. The two
' loaders, one querying through modREST and one reading an OleDb database, write the same
' twelve-column layout, so the search, reselect, sort and clipboard helpers work on either result.
' gbShowHistoryForAllUsers is the only module state the loaders read, and it is read while the
' query text is built, so it must be set before they are called.
Option Explicit On
Module modControls
    ''' <summary>
    ''' Read by both history loaders: False adds a WHERE clause limiting rows to one user, and True
    ''' leaves the WHERE clause out entirely.
    ''' </summary>
    Public gbShowHistoryForAllUsers As Boolean = False

    ''' <summary>
    ''' Passed as the module argument to WriteToErrorLog and WriteToLog so log entries identify this
    ''' module.
    ''' </summary>
    Private msModuleName As String = "modControls"

    ''' <summary>
    ''' Toggles masking. A PasswordChar of Nothing, the Char default that shows plain text, becomes
    ''' "*", and any other mask character is reset to Nothing.
    ''' </summary>
    Public Sub ShowOrHidePassword(ByVal MyTextBox As TextBox)
        Try
            If MyTextBox.PasswordChar = Nothing Then
                MyTextBox.PasswordChar = "*"
            Else
                MyTextBox.PasswordChar = Nothing
            End If
        Catch ex As Exception
            ' Errors go only to the debug output, and the caller gets no signal.
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the combo, then adds one ComboBoxItem per active user ordered by first name, with the
    ''' user id as Value and the first name as Text. It returns True once the loop finishes, even
    ''' for zero rows. Any exception leaves it False, and items added before the failure stay in the
    ''' combo.
    ''' </summary>
    Public Function PopulateUsersComboBox(ByRef MyComboBox As System.Windows.Forms.ComboBox) As Boolean
        PopulateUsersComboBox = False
        Dim oRes As New DataTable
        Try
            MyComboBox.Items.Clear()
            Dim sSQL As String = ""
            sSQL = sSQL & "SELECT   * "
            sSQL = sSQL & "FROM    `sugarcrm`.`users`   "
            sSQL = sSQL & "WHERE   (`status` = 'Active') "
            sSQL = sSQL & "ORDER BY `first_name` ASC; "

            ' oRes is replaced by the returned table. The New DataTable above only matters if this
            ' call throws, because the Catch disposes whatever oRes holds.
            oRes = modREST.RESTBigGet(sSQL)
            If oRes.Rows.Count > 0 Then
                For i As Integer = 0 To oRes.Rows.Count - 1
                    ' The columns "id" and "first_name" must exist in the SELECT * result; a
                    ' missing one throws and ends the fill early.
                    MyComboBox.Items.Add(New ComboBoxItem(oRes.Rows(i)("id").ToString, oRes.Rows(i)("first_name").ToString))
                Next
            End If
            PopulateUsersComboBox = True
        Catch ex As Exception
            oRes.Dispose()
            oRes = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Selects the first index whose Value or Text equals oValue's string form, ignoring case. At
    ''' each index Value is checked before Text. Example: with items ("A1","Bob") and ("X","a1") and
    ''' oValue "a1", index 0 wins on Value. Items are accessed late-bound, so non-ComboBoxItem
    ''' entries throw and the result is False.
    ''' </summary>
    Public Function SelectItemInComboBoxByValue(ByRef MyComboBox As System.Windows.Forms.ComboBox, ByVal oValue As Object) As Boolean
        SelectItemInComboBoxByValue = False
        Try
            ' Nothing leaves the current selection untouched and returns False.
            If oValue Is Nothing Then Exit Function
            For i As Integer = 0 To MyComboBox.Items.Count - 1
                If MyComboBox.Items(i).value.ToUpper = oValue.ToString.ToUpper Then MyComboBox.SelectedIndex = i : Return True
                If MyComboBox.Items(i).Text.ToUpper = oValue.ToString.ToUpper Then MyComboBox.SelectedIndex = i : Return True
            Next
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Takes Object so any control with Checked and BackColor works through late binding. Checked
    ''' turns light green and unchecked returns to the system control colour; other objects only
    ''' produce a debug message.
    ''' </summary>
    Public Sub CheckBoxToGreen(ByVal MyCheckBox As Object)
        Try
            If MyCheckBox.Checked = True Then
                MyCheckBox.BackColor = Color.LightGreen
            Else
                MyCheckBox.BackColor = SystemColors.Control
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets Selected on every item to DoSelect. ReselectListViewItem uses it to clear the old
    ''' selection before choosing a new one.
    ''' </summary>
    Public Sub SelectUnselectListViewItems(ByRef MyListView As ListView, DoSelect As Boolean)

        Dim i As Integer = 0
        For i = 0 To MyListView.Items.Count - 1
            MyListView.Items(i).Selected = DoSelect
        Next

    End Sub

    ''' <summary>
    ''' Compares each open form's caption with sTitle exactly and case-sensitively. Every matching
    ''' form is shown and raised, because the loop does not stop at the first match. It returns True
    ''' if at least one matched.
    ''' </summary>
    Public Function ShowMyForm(ByVal sTitle As String) As Boolean
        ShowMyForm = False
        Try
            Dim Frm As Form
            For Each Frm In My.Application.OpenForms
                If Frm.Text = sTitle Then
                    Frm.Show()
                    Frm.BringToFront()
                    ShowMyForm = True
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ShowMyForm", ex.Message, Erl())
        End Try
    End Function

    ''' <summary>
    ''' Only the first selected item becomes bold. Every item is first reset to a regular copy of
    ''' the list view font, which un-bolds the previously marked row. With nothing selected nothing
    ''' changes, so the last bold row keeps its bold font.
    ''' </summary>
    Public Sub ListViewBoldMyRow(ByRef MyListView As System.Windows.Forms.ListView)

        ' Hier wird bei Markierung einer Zeile diese in Fettschrift anzeigt
        ' und wenn Sie nicht markiert ist, wird sie in Normalschrift angezeigt.
        ' Dies hilft zu verdeutlichen, welche Zeile ausgewählt wurde.

        If MyListView Is Nothing Then Exit Sub

        If MyListView.SelectedItems.Count > 0 Then
            Dim item As ListViewItem = MyListView.SelectedItems(0)
            For i As Integer = 0 To MyListView.Items.Count - 1
                MyListView.Items(i).Font = New Font(MyListView.Font, FontStyle.Regular)
            Next
            item.Font = New Font(MyListView.Font, FontStyle.Bold)
        End If

    End Sub

    ''' <summary>
    ''' Checks, ignoring case, whether any item's late-bound Text equals sText. It returns False
    ''' when nothing matches and also on any exception, for example a Nothing sText.
    ''' </summary>
    Public Function ComboEntryExists(ByVal MyComboBox As ComboBox, ByVal sText As String) As Boolean
        Try
            For i As Integer = 0 To MyComboBox.Items.Count
                If MyComboBox.Items(i).Text.ToString.ToUpper = sText.ToUpper Then Return True
            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function


    Public Sub AutoCompleteCombo(ByVal MyCombobox As ComboBox, ByVal KeyCode As KeyEventArgs, Optional SendTabOnCR As Boolean = False)

        ' This subroutine allows a combo box to autocomplete as you type.
        ' It displays the first entry that matches what you've typed so far
        ' and selects the rest of it.

        On Error GoTo L0
        ' Because of the On Error above, any runtime error jumps to L0 and the routine ends
        ' silently. lStart is the length of the typed prefix that will be matched.
        Dim lStart As Integer
        Dim Index As Integer
        ' For Backspace the prefix is taken one character shorter than the caret position.
        If KeyCode.KeyCode = Keys.Back Then
            lStart = MyCombobox.SelectionStart - 1
        Else
            lStart = MyCombobox.SelectionStart
        End If

        ' A prefix shorter than one character and the arrow keys do no matching. In that case
        ' Enter with SendTabOnCR still moves focus on by sending a Tab keystroke.
        If lStart < 1 Or KeyCode.KeyCode = Keys.Left Or KeyCode.KeyCode = Keys.Right Then
            If KeyCode.KeyCode = Keys.Return And SendTabOnCR = True Then
                SendKeys.Send(vbTab)
                Wait(0)
                Exit Sub
            Else
                Exit Sub
            End If
        Else
            ' The typed prefix is kept in Tag, which overwrites any other use of this combo's Tag.
            MyCombobox.Tag = Left(MyCombobox.Text, lStart)
        End If

        If KeyCode.KeyCode = Keys.Back Then Exit Sub        ' backspace will mess up because it auto selects things... too bad.

        With MyCombobox
            ' Example: with items "Berlin" and "Bern", typing "Ber" with the caret at 3 stores
            ' "Ber" in Tag. "Berlin" matches first and becomes the text, with the caret at 3 and
            ' "lin" selected.
            For Index = 0 To .Items.Count
                If UCase(Left(.Items(Index).text, lStart)) = UCase(.Tag) Then
                    MyCombobox.Text = .Items(Index).text
                    ' Enter on a matching prefix commits the match as SelectedIndex, then tabs on
                    ' if SendTabOnCR is set.
                    If KeyCode.KeyCode = Keys.Return Then
                        MyCombobox.SelectedIndex = Index
                        If SendTabOnCR = True Then
                            SendKeys.Send(vbTab)
                            Wait(0)
                        End If
                    End If
                    If lStart = 0 Then
                        MyCombobox.SelectionStart = 1
                    Else
                        MyCombobox.SelectionStart = lStart
                    End If
                    ' Selecting from the caret to the end leaves the completed part highlighted,
                    ' so the next keystroke replaces it.
                    MyCombobox.SelectionLength = Len(.Text)
                    ' Setting Index to Count ends the For loop, so the earliest matching item
                    ' wins.
                    Index = .Items.Count
                End If
            Next Index
        End With

        ' Normal exit, which skips the empty error label.
        Exit Sub
L0:
    End Sub
    ''' <summary>
    ''' Clears all selections, then selects and scrolls to the first item where any subitem equals
    ''' sText, ignoring case. Subitem 0 is the item's own text. With no match, nothing stays
    ''' selected.
    ''' </summary>
    Public Sub ReselectListViewItem(ByRef MyListView As ListView, sText As String, iColumn As Integer)
        Try
            If sText Is Nothing Then Exit Sub

            SelectUnselectListViewItems(MyListView, False)
            For Each item As ListViewItem In MyListView.Items
                For Each subitem As ListViewItem.ListViewSubItem In item.SubItems
                    If subitem.Text.ToUpper = sText.ToUpper Then
                        item.Selected = True
                        item.EnsureVisible()
                        Exit Sub
                    End If
                Next
            Next
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the list view with up to 50 connection-history rows from the remote query, newest
    ''' first. Each item carries: row number, profile id, contact id, parent type, protocol number
    ''' and name, reference, profile name, first and last name, date and user name. It returns True
    ''' on completion, even with zero rows, and False on any exception.
    ''' </summary>
    Public Function LoadHistoryOrFavoritesList(ByRef MyList As ListView) As Boolean
        LoadHistoryOrFavoritesList = False
        Dim i As Integer
        Dim oRes As New DataTable

        Try
            ' Sorting is turned off before clearing and adding, so items keep the query's
            ' date-descending order instead of being sorted as they are added.
            MyList.Sorting = SortOrder.None
            MyList.Items.Clear()

            Dim sSQL As String = ""
            sSQL = sSQL & " SELECT `gr_connection_history`.`assigned_user_id`, `accounts`.`id` AS `AccountID`, `gr_connection_history`.`date_entered`, `accounts`.`name` AS `AccountName`, `contacts`.`first_name`, `contacts`.`last_name` "
            sSQL = sSQL & " , `accounts_1`.`name` AS `ContactAccountName`, `accounts_1`.`id` AS `ContactAccountID`, `gr_connection_history`.`selected_protocol`, `gr_connection_history`.`parent_type` "
            sSQL = sSQL & " , `gr_connection_history`.`parent_id`, `contacts`.`id` AS `ContactID`, `accounts_cstm`.`reference_number_c` AS `Ref1`, `accounts_cstm_1`.`reference_number_c` AS `Ref2`, `users`.`user_name` "
            sSQL = sSQL & " FROM `sugarcrm`.`gr_connection_history` "
            ' A history row's parent_id can be an account or a contact, so both are left-joined.
            ' The contact's account is reached through accounts_contacts, and a contact linked to
            ' several accounts yields one row per account.
            sSQL = sSQL & "     LEFT JOIN `sugarcrm`.`accounts` ON (`gr_connection_history`.`parent_id` = `accounts`.`id`) "
            sSQL = sSQL & "     LEFT JOIN `sugarcrm`.`contacts` ON (`gr_connection_history`.`parent_id` = `contacts`.`id`) "
            sSQL = sSQL & "     LEFT JOIN `sugarcrm`.`accounts_cstm` ON (`accounts`.`id` = `accounts_cstm`.`id_c`) "
            sSQL = sSQL & "     LEFT JOIN `sugarcrm`.`accounts_contacts` ON (`contacts`.`id` = `accounts_contacts`.`contact_id`) "
            sSQL = sSQL & "     LEFT JOIN `sugarcrm`.`accounts` AS `accounts_1` ON (`accounts_contacts`.`account_id` = `accounts_1`.`id`) "
            sSQL = sSQL & "     LEFT JOIN `sugarcrm`.`accounts_cstm` AS `accounts_cstm_1` ON (`accounts_1`.`id` = `accounts_cstm_1`.`id_c`) "
            ' The inner join drops history rows whose assigned user has no matching users row.
            sSQL = sSQL & "     INNER JOIN `sugarcrm`.`users` ON (`gr_connection_history`.`assigned_user_id` = `users`.`id`) "
            If gbShowHistoryForAllUsers = True Then
                ' omit assigned user_id
            Else
                ' Backslashes and single quotes in gsUserID are doubled because the value is
                ' concatenated straight into the SQL string literal.
                sSQL = sSQL & " WHERE (`gr_connection_history`.`assigned_user_id` = '" & Replace(Replace(modProgram.gsUserID, "\", "\\"), "'", "''") & "')   "
            End If
            sSQL = sSQL & " ORDER BY `date_entered` DESC "
            sSQL = sSQL & " LIMIT 50 ;   "

            oRes = modREST.RESTBigGet(sSQL)

            If oRes.Rows.Count > 0 Then
                For i = 0 To oRes.Rows.Count - 1
                    ' The item text is the zero-based row number. The OleDb loader produces the
                    ' same subitem order but numbers rows from 1.
                    Dim ndx As ListViewItem = MyList.Items.Add(CStr(i))
                    ' Only the exact parent_type "Accounts" takes the account's own columns. Any
                    ' other value, including empty, takes the contact's account columns.
                    Dim IsAccount As Boolean = (oRes.Rows(i)("parent_type").ToString = "Accounts")
                    ndx.UseItemStyleForSubItems = True
                    Dim ProfileID As String = ""
                    Dim ContactID As String = oRes.Rows(i)("ContactID").ToString
                    Dim ConnectionType As String = oRes.Rows(i)("parent_type").ToString
                    ' The protocol number and protocol name are both derived from the same
                    ' selected_protocol value.
                    Dim SelectedProtocolInt As String = ProtocolNumberFromSugar(oRes.Rows(i)("selected_protocol").ToString)
                    Dim SelectedProtocolStr As String = NameOfProtocolFromSugar(oRes.Rows(i)("selected_protocol").ToString)
                    Dim RefNum As String = ""
                    Dim ProfileName As String = ""

                    If IsAccount = True Then
                        ProfileID = oRes.Rows(i)("AccountID").ToString
                        RefNum = oRes.Rows(i)("Ref1").ToString
                        ProfileName = oRes.Rows(i)("AccountName").ToString
                    Else
                        ProfileID = oRes.Rows(i)("ContactAccountID").ToString
                        RefNum = oRes.Rows(i)("Ref2").ToString
                        ProfileName = oRes.Rows(i)("ContactAccountName").ToString
                    End If
                    ndx.SubItems.Add(ProfileID)
                    ndx.SubItems.Add(ContactID)
                    ndx.SubItems.Add(ConnectionType)
                    ndx.SubItems.Add(SelectedProtocolInt)
                    ndx.SubItems.Add(SelectedProtocolStr)

                    ndx.SubItems.Add(RefNum)
                    ndx.SubItems.Add(ProfileName)
                    ndx.SubItems.Add(oRes.Rows(i)("first_name").ToString)
                    ndx.SubItems.Add(oRes.Rows(i)("last_name").ToString)
                    ' Formatted by DateTimeFromAnything. The flags differ from the OleDb loader's
                    ' call in the fourth argument.
                    ndx.SubItems.Add(DateTimeFromAnything(oRes.Rows(i)("date_entered").ToString, True, False, True, False, ""))
                    ndx.SubItems.Add(oRes.Rows(i)("user_name").ToString)
                Next
            End If

            LoadHistoryOrFavoritesList = True
        Catch ex As Exception
            Debug.Print(ex.Message)
            LoadHistoryOrFavoritesList = False
        Finally
            ' Runs after both success and failure.
            oRes.Dispose()
            oRes = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds the same item layout as LoadHistoryOrFavoritesList from an OleDb database, taking the
    ''' 50 newest connection attempts joined to profiles, contacts (with each contact's main
    ''' profile) and employees. It returns False only when an exception is raised.
    ''' </summary>
    Public Function LoadHistoryOrFavoritesListFromQuaraVo(ByRef MyList As ListView) As Boolean
        LoadHistoryOrFavoritesListFromQuaraVo = False
        Dim RS As OleDb.OleDbDataReader = Nothing
        Dim cmd As New OleDb.OleDbCommand

        Try
            MyList.Sorting = SortOrder.None
            MyList.Items.Clear()

            Dim cnn As New OleDb.OleDbConnection
            ' The query runs only when ConnectToDatabase returns True for gsDatabasePath.
            If ConnectToDatabase(cnn, gsDatabasePath) = True Then
                Dim sSQL As String = ""
                sSQL = sSQL & " SELECT top 50 "
                sSQL = sSQL & "     tblProfiles.ID AS AccountID, ContactProfile.ID AS ContactProfileID, tblProfilesContacts.ID AS ContactID "
                sSQL = sSQL & "   , tblConnectionAttempts.IsProfile, tblConnectionAttempts.ConnectionType, tblProfiles.ReferenceNumber AS RefProfile "
                sSQL = sSQL & "   , ContactProfile.ReferenceNumber AS RefContactProfile, tblProfiles.ReferredToAs AS ProfileName "
                sSQL = sSQL & "   , ContactProfile.ReferredToAs AS ContactProfileName, tblProfilesContacts.FirstName, tblProfilesContacts.LastName "
                sSQL = sSQL & "   , tblConnectionAttempts.AttemptMadeAt AS [DateTime], tblConnectionAttempts.EmployeeID, tblEmployees.LogonName, tblProfilesContacts.MainID "
                ' The nested parentheses are the form the Jet/ACE SQL dialect needs for several
                ' joins in one FROM clause, and TOP 50 is that dialect's row limit.
                sSQL = sSQL & " FROM (((tblConnectionAttempts  "
                sSQL = sSQL & "   LEFT JOIN tblProfiles ON tblConnectionAttempts.ClientID = tblProfiles.ID)  "
                sSQL = sSQL & "   LEFT JOIN tblProfilesContacts ON tblConnectionAttempts.ClientID = tblProfilesContacts.ID)  "
                sSQL = sSQL & "   LEFT JOIN tblProfiles AS ContactProfile ON tblProfilesContacts.MainID = ContactProfile.ID) "
                sSQL = sSQL & "   INNER JOIN tblEmployees ON tblConnectionAttempts.EmployeeID = tblEmployees.ID "
                If gbShowHistoryForAllUsers = True Then
                    ' omit emp id
                Else
                    sSQL = sSQL & " WHERE (((tblConnectionAttempts.EmployeeID)=66)) "
                End If
                sSQL = sSQL & " ORDER BY tblConnectionAttempts.AttemptMadeAt DESC; "

                Dim bIsProfile As Boolean = False
                Dim lProfileID As Long = 0, sRef As String = "", sProfileName As String = ""
                Dim sConnectionType As String = ""

                cmd = New OleDb.OleDbCommand(sSQL, cnn)
                RS = cmd.ExecuteReader
                Dim RowCounter As Integer = 0
                If RS.HasRows = True Then
                    While RS.Read
                        RowCounter = RowCounter + 1
                        ' If IsProfile is True, the profile's own id, name and reference are used
                        ' and the type is "Accounts". Otherwise the contact's main profile
                        ' supplies them and the type is "Contacts". These are the same strings the
                        ' remote loader reads from parent_type.
                        bIsProfile = CBool(RS.Item("IsProfile"))
                        If bIsProfile = True Then
                            ' The result is stored in a Long, so text that cannot convert throws
                            ' and ends the whole load.
                            lProfileID = MakeZeroIfNull(RS.Item("AccountID").ToString, "")
                            sProfileName = RS.Item("ProfileName").ToString
                            sRef = RS.Item("RefProfile").ToString
                            sConnectionType = "Accounts"
                        Else
                            lProfileID = MakeZeroIfNull(RS.Item("ContactProfileID").ToString, "")
                            sProfileName = RS.Item("ContactProfileName").ToString
                            sRef = RS.Item("RefContactProfile").ToString
                            sConnectionType = "Contacts"
                        End If
                        ' RowCounter starts the numbering at 1.
                        Dim ndx As ListViewItem = MyList.Items.Add(CStr(RowCounter))
                        ndx.UseItemStyleForSubItems = True
                        ndx.SubItems.Add(CStr(lProfileID))
                        ndx.SubItems.Add(RS.Item("ContactID").ToString)
                        ndx.SubItems.Add(sConnectionType)
                        ndx.SubItems.Add(RS.Item("ConnectionType").ToString)
                        ' ConnectionType must convert with CInt; empty or non-numeric text throws,
                        ' and the rows added so far remain in the list.
                        ndx.SubItems.Add(NameOfProtocol(CInt(RS.Item("ConnectionType").ToString)))

                        ndx.SubItems.Add(sRef)
                        ndx.SubItems.Add(sProfileName)
                        ndx.SubItems.Add(RS.Item("FirstName").ToString)
                        ndx.SubItems.Add(RS.Item("LastName").ToString)
                        ndx.SubItems.Add(DateTimeFromAnything(RS.Item("DateTime").ToString, True, False, False, False, ""))
                        ndx.SubItems.Add(RS.Item("LogonName").ToString)
                    End While
                End If
            End If

            LoadHistoryOrFavoritesListFromQuaraVo = True
        Catch ex As Exception
            Debug.Print(ex.Message)
            LoadHistoryOrFavoritesListFromQuaraVo = False
        Finally
            ' Closes the reader only if ExecuteReader got as far as creating one.
            If RS Is Nothing Then
            Else
                RS.Close()
                RS = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Toggles the order: a previous Ascending becomes Descending, and anything else (None or
    ''' Descending) becomes Ascending. ForceAscending overrides this. Example: a first click while
    ''' unsorted gives ascending, and a second click gives descending. The previous order may belong
    ''' to a different column.
    ''' </summary>
    Public Sub SortMyListViewByColumn(ByVal MyListView As ListView, ByVal SortColumn As Integer, Optional ForceAscending As Boolean = False)
        ' sorts a listview by the selected column


        Try
            Dim PreviousSorting As SortOrder = MyListView.Sorting
            MyListView.Sorting = SortOrder.None

            If ForceAscending = True Then
                MyListView.Sorting = SortOrder.Ascending
            Else
                If PreviousSorting = SortOrder.Ascending Then
                    MyListView.Sorting = SortOrder.Descending
                Else
                    MyListView.Sorting = SortOrder.Ascending
                End If
            End If

            ' The comparer compares column text, so numbers and dates sort as strings, for example
            ' "10" before "9".
            MyListView.ListViewItemSorter = New ListViewItemComparer(SortColumn, MyListView.Sorting)
            MyListView.Sort()
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Always sorts the given column descending, whatever the previous order was.
    ''' </summary>
    Public Sub SortMyListViewForceDesc(ByVal MyListView As ListView, ByVal SortColumn As Integer)
        ' sorts the listview and force items to be descending

        Try
            MyListView.Sorting = SortOrder.None
            MyListView.Sorting = SortOrder.Descending
            MyListView.ListViewItemSorter = New ListViewItemComparer(SortColumn, MyListView.Sorting)
            MyListView.Sort()
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds tab-separated text with three parts: a header row, a row of "=" the length of each
    ''' header, and one line per selected item. Every field ends with a tab. With nothing selected,
    ''' only the two header rows are copied. An item with fewer subitems than columns throws, which
    ''' is logged and returns False.
    ''' </summary>
    Public Function CopyListViewToClipBoard(ByRef MyList As ListView) As Boolean
        CopyListViewToClipBoard = False

        Dim str As String
        str = ""
        Try
            Dim iCounter As Integer
            Dim iCols As Integer = MyList.Columns.Count
            For iCounter = 0 To iCols - 1
                str &= MyList.Columns(iCounter).Text & vbTab
            Next
            str &= vbNewLine
            For iCounter = 0 To iCols - 1
                ' Space(n) with spaces replaced gives n equals signs; for example, "Name" becomes
                ' "====".
                str &= Space(MyList.Columns(iCounter).Text.Length).Replace(" ", "=") & vbTab
            Next
            str &= vbNewLine
            For Each Row As ListViewItem In MyList.Items
                If Row.Selected = True Then
                    For iCounter = 0 To iCols - 1
                        str &= Row.SubItems(iCounter).Text & vbTab
                    Next
                    str &= vbNewLine
                End If
            Next

            Clipboard.SetText(str)
            CopyListViewToClipBoard = True
        Catch ex As Exception
            WriteToLog(msModuleName, "CopyListViewToClipBoard", ex.Message, Erl())
        End Try
    End Function

    ''' <summary>
    ''' Copies one subitem's text. An out-of-range column, or empty text that Clipboard.SetText
    ''' rejects, is logged and returns False.
    ''' </summary>
    Public Function CopyListViewItemToClipBoard(ByRef MyListItem As ListViewItem, ByVal ColumnNumber As Integer) As Boolean
        CopyListViewItemToClipBoard = False

        Dim str As String
        str = ""
        Try
            str = MyListItem.SubItems(ColumnNumber).Text
            Clipboard.SetText(str)
            CopyListViewItemToClipBoard = True
        Catch ex As Exception
            WriteToLog(msModuleName, "CopyListViewItemToClipBoard", ex.Message, Erl())
        End Try
    End Function
    ''' <summary>
    ''' Scans rows from StartingIndex and every column for text containing sText, ignoring case. The
    ''' first hit is selected, scrolled into view and focused, and the function returns True.
    ''' Earlier selections are not cleared. Example: with 10 rows, start 7 and a match at row 2,
    ''' rows 7–9 miss, then one wrap-around pass from 0 finds row 2.
    ''' </summary>
    Public Function SearchInListView(ByVal sText As String, ByRef MyListView As System.Windows.Forms.ListView, Optional StartingIndex As Integer = 0) As Boolean
        SearchInListView = False
        Try
            ' A start of 0 is already a full pass, so only a nonzero start triggers the single
            ' wrap-around call, which keeps recursion to one level.
            Dim doInRecursion As Boolean = (StartingIndex = 0)
            Dim m As Integer = 0

            For m = StartingIndex To MyListView.Items.Count - 1
                For c As Integer = 0 To MyListView.Columns.Count - 1
                    ' Empty cells are skipped. An empty sText therefore matches the first
                    ' non-empty cell.
                    If MyListView.Items(m).SubItems(c).Text = "" Then
                    ElseIf MyListView.Items(m).SubItems(c).Text.ToUpper.Contains(sText.ToUpper) Then
                        MyListView.Items(m).Selected = True
                        MyListView.Items(m).EnsureVisible()
                        MyListView.Focus()
                        Return True
                    End If
                Next
            Next
            If doInRecursion = False Then
                SearchInListView = SearchInListView(sText, MyListView, 0)
            Else
                SearchInListView = False
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
            SearchInListView = False
        End Try
    End Function

    ''' <summary>
    ''' Creates the target if it is Nothing; because it is ByRef, the caller receives the new
    ''' instance. With ClearColumnsBefore, items and columns are cleared and each column's
    ''' properties are copied. Otherwise items are appended to the target's existing ones.
    ''' </summary>
    Public Function CloneListView(ByRef SourceListView As ListView, ByRef TargetListView As ListView, Optional ClearColumnsBefore As Boolean = True) As Boolean
        CloneListView = False

        Try
            If TargetListView Is Nothing Then TargetListView = New Windows.Forms.ListView

            If ClearColumnsBefore = True Then
                TargetListView.Items.Clear()
                TargetListView.Columns.Clear()
                For iCol As Integer = 0 To SourceListView.Columns.Count - 1
                    Dim ch As New ColumnHeader
                    ch.DisplayIndex = SourceListView.Columns(iCol).DisplayIndex
                    ch.Name = SourceListView.Columns(iCol).Name
                    ch.Tag = SourceListView.Columns(iCol).Tag
                    ch.Text = SourceListView.Columns(iCol).Text
                    ch.TextAlign = SourceListView.Columns(iCol).TextAlign
                    ch.Width = SourceListView.Columns(iCol).Width
                    TargetListView.Columns.Add(ch)
                Next
            End If

            For Each rw As ListViewItem In SourceListView.Items
                ' Each item is cloned because a ListViewItem can belong to only one ListView at a
                ' time.
                TargetListView.Items.Add(rw.Clone)
            Next

            CloneListView = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CloneListView", ex.Message, Erl())
        End Try

    End Function

    ''' <summary>
    ''' Refills the combo with a fixed list of protocol choices in this display order. Passing each
    ''' SelectedProtocol enum member to the String parameter converts it to its numeric text. That
    ''' lets SelectItemInComboBoxByValue match a stored protocol number.
    ''' </summary>
    Public Sub PopulateUsingCombo(ByRef MyCombo As ComboBox)
        ' Ausführbare Apps:

        MyCombo.Items.Clear()
        MyCombo.Items.Add(New ComboBoxItem(modProgram.SelectedProtocol.None, "None"))
        MyCombo.Items.Add(New ComboBoxItem(modProgram.SelectedProtocol.RemoteDesktop, "RemoteDesktop"))
        MyCombo.Items.Add(New ComboBoxItem(modProgram.SelectedProtocol.Winbox, "WinBox"))
        MyCombo.Items.Add(New ComboBoxItem(modProgram.SelectedProtocol.LogMeIn, "LogMeIn"))
        MyCombo.Items.Add(New ComboBoxItem(modProgram.SelectedProtocol.TeamViewer, "TeamViewer"))
        MyCombo.Items.Add(New ComboBoxItem(modProgram.SelectedProtocol.Ammyy, "Ammyy"))
        MyCombo.Items.Add(New ComboBoxItem(modProgram.SelectedProtocol.UltraVNC, "UltraVNC"))
        MyCombo.Items.Add(New ComboBoxItem(modProgram.SelectedProtocol.WebBrowser, "WebBrowser"))
        MyCombo.Items.Add(New ComboBoxItem(modProgram.SelectedProtocol.vSphere, "vSphere"))
        MyCombo.Items.Add(New ComboBoxItem(modProgram.SelectedProtocol.AnyDesk, "AnyDesk"))
        MyCombo.Items.Add(New ComboBoxItem(modProgram.SelectedProtocol.GrMikro, "GR_Mikro"))
        MyCombo.Items.Add(New ComboBoxItem(modProgram.SelectedProtocol.Putty, "Putty"))
        MyCombo.Items.Add(New ComboBoxItem(modProgram.SelectedProtocol.RustDesk, "RustDesk"))
        MyCombo.Items.Add(New ComboBoxItem(modProgram.SelectedProtocol.GrEsxi, "GrEsxi"))
        MyCombo.Items.Add(New ComboBoxItem(modProgram.SelectedProtocol.FileZilla, "FileZilla"))

    End Sub

    ''' <summary>
    ''' Immutable pair of stored value and display text. ToString returns the text, which is what a
    ''' ComboBox displays for object items.
    ''' </summary>
    Public Class ComboBoxItem
        Private mText As String
        Private mValue As String

        ''' <summary>
        ''' The value comes first and the text second, which is the reverse of how the items are
        ''' displayed.
        ''' </summary>
        Public Sub New(ByVal pValue As String, ByVal pText As String)
            Me.mText = pText
            Me.mValue = pValue
        End Sub

        Public ReadOnly Property Text() As String
            Get
                Return Me.mText
            End Get
        End Property

        Public ReadOnly Property Value() As String
            Get
                Return Me.mValue
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Me.mText
        End Function
    End Class
    ''' <summary>
    ''' IComparer used as ListView.ListViewItemSorter. It compares one column's subitem text with
    ''' String.Compare and flips the sign for Descending. Any other order, including None, sorts
    ''' ascending. The parameterless constructor sorts column 0 ascending. A column index beyond an
    ''' item's subitems throws.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        Private col As Integer
        Private order As SortOrder
        Public Sub New()
            col = 0
            order = SortOrder.Ascending
        End Sub
        Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
            col = column
            Me.order = order
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim returnVal As Integer = -1
            returnVal = [String].Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
            ' Determine whether the sort order is descending.
            If order = SortOrder.Descending Then
                ' Invert the value returned by String.Compare.
                returnVal *= -1
            End If
            Return returnVal
        End Function
    End Class
End Module
