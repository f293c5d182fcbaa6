' Builds SQL text from field names and user-typed words and runs it through RESTBigGet, RESTInsert
' and RESTCheck. The WHERE builders turn each word into a LIKE '%word%' clause and double any
' single quotes. The combo-box fillers query an id column and a text column and load ComboBoxItem
' pairs. LogWhoLastConnected reads the selection on frmMain and inserts a connection-history
' record, and CorporationExistsFromAccountID tests whether an account has a linked corporation.
' Each function catches its own errors and returns an empty or partial string or False, logging
' through WriteToErrorLog, Debug.Print or not at all.
Imports System.Data.OleDb
Module modMySQL

    Private msModuleName As String = "modMySQL"

    Public gsMySQLDatabasePath As String = "sugarcrm.example"
    Public gsMySQLDatabaseName As String = "sugarcrm"
    Public gsMySQLDatabaseUser As String = "root"
    Public gsMySQLDatabasePassword As String = "YOUR_DB_PASSWORD"

    ''' <summary>
    ''' For "LastName" and the words "ab O'Neil" this builds: LastName LIKE '%ab%' &lt;sConjunction&gt;
    ''' LastName LIKE '%O''Neil%'. Single quotes are doubled so they stay inside the literal.
    ''' </summary>
    Public Function WhereFieldEqualWords(sFieldName As String, sSpaceSeperatedWords As String, UseAND As Boolean) As String
        ' Use the specified fieldname and words in the string to create:
        ' LastName LIKE '%" & UserSpaceSeperatedWords & "%')
        Dim sReturn As String = ""
        Try
            Dim sConjunction As String = "OR"
            If UseAND = True Then
                sConjunction = "AND"
            End If

            Dim iWord As Integer = 0
            ' Split keeps empty entries, so two adjacent spaces give an empty word whose clause is
            ' LIKE '%%'.
            For Each sWord In sSpaceSeperatedWords.Split(" ")
                iWord = iWord + 1
                If iWord = 1 Then
                    sReturn = sReturn & sFieldName & " LIKE '%" & sWord.Replace("'", "''") & "%'"
                Else
                    sReturn = sReturn & " " & sConjunction & " " & sFieldName & " LIKE '%" & sWord.Replace("'", "''") & "%'"
                End If

            Next

        Catch ex As Exception
            ' On failure the clauses built so far are returned, so a caller may get a partial
            ' expression.
            WriteToErrorLog(msModuleName, "WhereFieldEqualWords", ex.Message, Erl)
        End Try
        Return sReturn

    End Function

    ''' <summary>
    ''' Each word becomes a group that ORs it across all fields, and the groups are ANDed. For
    ''' example, fields "a, b" and words "x y" give WHERE ((a LIKE '%x%' OR b LIKE '%x%') AND (a
    ''' LIKE '%y%' OR b LIKE '%y%')).
    ''' </summary>
    Public Function BuildMyWhereStatement(CommaSeperatedFieldNames As String, SpaceSeperatedWords As String) As String
        Dim myStatement As String = ""
        Try

            myStatement = myStatement & "WHERE ("

            Dim iField As Integer = 0
            Dim iWord As Integer = 0

            For Each sWord In SpaceSeperatedWords.Split(" ")
                iWord = iWord + 1

                For Each sFieldName In CommaSeperatedFieldNames.Split(",")
                    iField = iField + 1
                    ' Trimming lets callers write the list as "a, b". Words get no trimming, only
                    ' quote doubling.
                    sFieldName = sFieldName.Trim

                    If iField = 1 Then
                        ' The first field of the first word opens the group with "(", and the
                        ' first field of each later word opens it with " AND (".
                        myStatement = myStatement & "" & IIf(iWord = 1, "(", " AND (") & sFieldName & " LIKE '%" & sWord.Replace("'", "''") & "%'"
                    Else
                        myStatement = myStatement & " OR " & sFieldName & " LIKE '%" & sWord.Replace("'", "''") & "%'"
                    End If


                Next
                ' Resetting iField makes the next word open its own group with " AND (".
                iField = 0

                myStatement = myStatement & ")"

            Next

            myStatement = myStatement & ")"

        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "BuildMyWhereStatement", ex.Message, Erl)

        End Try
        Return myStatement
    End Function

    ''' <summary>
    ''' Doubles every backslash, so C:\Data becomes C:\\Data. Nothing or any other exception yields
    ''' an empty string.
    ''' </summary>
    Public Function DoubleBackSlashMyPath(ByVal sPath As Object) As String
        Dim sReturn As String = ""
        Try
            sReturn = sPath.ToString.Replace("\", "\\")

            Return sReturn

        Catch ex As Exception
            Debug.Print(ex.Message)
            Return ""
        Finally

        End Try

    End Function


    ''' <summary>
    ''' Clears the box and adds one ComboBoxItem per row. A caller-supplied sSelect replaces the
    ''' default query but must still return columns named sIDField and sTextField.
    ''' </summary>
    Public Function PopulateComboBoxFromMySQL(ByRef MyComboBox As System.Windows.Forms.ComboBox, sTable As String, _
                                              sIDField As String, sTextField As String, Optional sSelect As String = "") As Boolean
        Dim mydt As New DataTable
        Try
            If sSelect = "" Then
                sSelect = "SELECT     `" & sIDField & "`, `" & sTextField & "` "
                sSelect = sSelect & "FROM       " & sTable & " "
                ' Keeps only rows whose text column compares greater than the empty literal "".
                sSelect = sSelect & "WHERE       `" & sTextField & "` > """" "

            End If

            ' The returned table replaces the one created above and is disposed in Finally. Any
            ' exception, such as a missing column, returns False, possibly after the box was
            ' already cleared or partly filled.
            mydt = RESTBigGet(sSelect)

            MyComboBox.Items.Clear()
            If mydt.Rows.Count > 0 Then
                For i = 0 To mydt.Rows.Count - 1
                    MyComboBox.Items.Add(New ComboBoxItem(mydt.Rows(i)(sIDField).ToString, mydt.Rows(i)(sTextField).ToString))
                Next
            End If
            Return True
        Catch
            Return False

        Finally
            mydt.Dispose()
            mydt = Nothing

        End Try

    End Function

    ''' <summary>
    ''' Follows the same steps as PopulateComboBoxFromMySQL, but the control is late-bound, so any
    ''' object whose Items offers Clear and Add works. Any other object throws, and the function
    ''' returns False.
    ''' </summary>
    Public Function PopulateComboBoxFromREST(ByRef MyComboBox As Object, sTable As String, _
                                             sIDField As String, sTextField As String, Optional sSelect As String = "") As Boolean
        Dim mydt As New DataTable
        Try
            If sSelect = "" Then
                sSelect = "SELECT     `" & sIDField & "`, `" & sTextField & "` "
                sSelect = sSelect & "FROM       " & sTable & " "
                sSelect = sSelect & "WHERE       `" & sTextField & "` > """" "

            End If

            mydt = RESTBigGet(sSelect)

            MyComboBox.Items.Clear()
            If mydt.Rows.Count > 0 Then
                For i = 0 To mydt.Rows.Count - 1
                    MyComboBox.Items.Add(New ComboBoxItem(mydt.Rows(i)(sIDField).ToString, mydt.Rows(i)(sTextField).ToString))

                Next
            End If
            Return True
        Catch
            Return False

        Finally
            mydt.Dispose()
            mydt = Nothing

        End Try

    End Function

    ''' <summary>
    ''' Returns True only when RESTCheck is True and RESTInsert answers 0. Every other path,
    ''' including any exception, returns False.
    ''' </summary>
    Public Function LogWhoLastConnected() As Boolean
        Dim bReturn As Boolean = False
        Try
            ' Init variables we`ll need to save to DB.
            Dim sObjectType As String = "Accounts"
            Dim sObjectID As String = ""
            ' At account level the account id equals the object id. If nothing is selected, the
            ' literal text (NULL) is sent.
            Dim sAccountID As String = "(NULL)"
            If frmMain.rdAccountLevel.Checked = True Then
                sObjectType = "Accounts"
                If frmMain.lstAccounts.SelectedItems.Count > 0 Then
                    sObjectID = frmMain.lstAccounts.SelectedItems(0).Text
                    sAccountID = sObjectID
                End If
            Else
                sObjectType = "Contacts"
                If frmMain.lstContacts.SelectedItems.Count > 0 Then
                    sObjectID = frmMain.lstContacts.SelectedItems(0).Text
                    sAccountID = frmMain.lstAccounts.SelectedItems(0).Text
                End If
            End If
            ' Save new record.

            WhatProtocolIsSelected()

            ' Set stuff up to create a history record (for analytics).
            Dim sGuid As String = GenerateSugarID()
            Dim nvc As New System.Collections.Specialized.NameValueCollection
            nvc.Add("assigned_user_id", gsUserID)
            nvc.Add("created_by", gsUserID)
            ' Both timestamps are UTC to the minute in yyyy/MM/dd HH:mm form, and deleted is
            ' stored in the collection as the text 0.
            nvc.Add("date_entered", Format(Date.UtcNow, "yyyy/MM/dd HH:mm"))
            nvc.Add("date_modified", Format(Date.UtcNow, "yyyy/MM/dd HH:mm"))
            nvc.Add("deleted", 0)
            nvc.Add("id", sGuid)
            nvc.Add("modified_user_id", gsUserID)
            nvc.Add("name", "Click To View")
            nvc.Add("parent_id", sObjectID)
            nvc.Add("parent_type", sObjectType)
            nvc.Add("selected_protocol", modConversion.SelectedProtocolToSugar(mSelectedProtocol))

            nvc.Add("account_id_c", sAccountID)

            If RESTCheck() = True Then
                Dim sResponse As String = RESTInsert("gr_connection_history", nvc)
                ' The String response is compared with the number 0, so a non-numeric response
                ' throws, is caught, and leaves the result False.
                If sResponse = 0 Then
                    bReturn = True
                End If
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally

        End Try

        Return bReturn

    End Function

    ''' <summary>
    ''' Returns True when at least one corporation is joined to the account through
    ''' gr_corporations_accounts_c.
    ''' </summary>
    Public Function CorporationExistsFromAccountID(ByVal AccountID As String) As Boolean
        Dim bReturn As Boolean = False
        Dim dt As New DataTable
        Try
            Dim sSQL As String = ""
            sSQL = sSQL & "SELECT `gr_corporations`.`name`  "
            sSQL = sSQL & "FROM `sugarcrm`.`gr_corporations_accounts_c` "
            sSQL = sSQL & "INNER JOIN `sugarcrm`.`gr_corporations`  ON (`gr_corporations_accounts_c`.`gr_corporations_accountsgr_corporations_ida` = `gr_corporations`.`id`) "
            ' Backslashes and single quotes are both doubled, so an id such as O'x\y is sent as
            ' O''x\\y inside the quoted literal.
            sSQL = sSQL & "WHERE (`gr_corporations_accounts_c`.`gr_corporations_accountsaccounts_idb` = '" & AccountID.Replace("\", "\\").Replace("'", "''") & "');"
            dt = RESTBigGet(sSQL)

            If dt.Rows.Count > 0 Then
                bReturn = True
            End If


        Catch ex As Exception
            Debug.Print(ex.Message)
            bReturn = False
        Finally
            ' Disposes the table RESTBigGet returned, or the empty initial table if the call threw
            ' before returning.
            dt.Dispose()
            dt = Nothing
        End Try
        Return bReturn
    End Function

End Module
