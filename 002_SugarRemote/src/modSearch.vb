''' <summary>
''' Builds an Access SQL query that joins profiles to their contacts and matches one search term
''' against every column of both tables. The WHERE clause is built at run time. A query filtered to
''' profile ID 0 is opened against the Jet database at gsDatabasePath only to read its schema table.
''' Each schema row adds its column name, the first column of the schema table, as a Like '%term%'
''' test: the first test opens with WHERE and the rest are joined with OR. Single quotes in the term
''' are doubled before it is embedded. The public function puts that clause between the SELECT/JOIN
''' and an ORDER BY on profile name, then contact first name. If reading the schema fails, the
''' clause is empty and the query has no filter.
''' </summary>
Module modSearch

    Public Function SelectStatementForQuaraVoProfileOrContact(ByVal oSearchFor As Object) As String
        SelectStatementForQuaraVoProfileOrContact = ""
        Dim sSQL As String = ""
        Try
            sSQL = ""
            sSQL = sSQL & "SELECT tblProfiles.*, tblProfilesContacts.* "
            sSQL = sSQL & "FROM tblProfiles INNER JOIN tblProfilesContacts ON tblProfiles.ID = tblProfilesContacts.MainID "
            sSQL = sSQL & BuildWhereStatementForQuaraVo(oSearchFor)
            sSQL = sSQL & "ORDER BY tblProfiles.ReferredToAs, tblProfilesContacts.FirstName; "
            SelectStatementForQuaraVoProfileOrContact = sSQL
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

    Private Function BuildWhereStatementForQuaraVo(ByVal oValue As Object) As String
        Dim sqlString As String
        Dim oCommand As OleDb.OleDbCommand
        Dim oDataReader As OleDb.OleDbDataReader
        Dim oConnection As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim sWhereStatement As String = ""
        Dim iColumn As Integer = 0
        BuildWhereStatementForQuaraVo = ""

        Try
            Dim sSearchValue As String = CStr(oValue & "").Replace("'", "''")

            sqlString = ""
            sqlString = sqlString & "SELECT tblProfiles.*, tblProfilesContacts.* "
            sqlString = sqlString & "FROM tblProfiles INNER JOIN tblProfilesContacts ON tblProfiles.ID = tblProfilesContacts.MainID WHERE (((tblProfiles.ID)=0));"

            oConnection.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDatabasePath

            oCommand = New OleDb.OleDbCommand(sqlString, oConnection)

            oConnection.Open()
            oDataReader = oCommand.ExecuteReader()
            Dim schemaTable As DataTable
            schemaTable = oDataReader.GetSchemaTable()
            Dim myRow As DataRow
            Dim myCol As DataColumn
            For Each myRow In schemaTable.Rows
                For Each myCol In schemaTable.Columns
                    iColumn = iColumn + 1
                    If iColumn = 1 Then
                        sWhereStatement = sWhereStatement & "WHERE (((" & myRow(myCol).ToString & ") Like '%" & sSearchValue & "%')) "
                    Else
                        sWhereStatement = sWhereStatement & "OR (((" & myRow(myCol).ToString & ") Like '%" & sSearchValue & "%')) "
                    End If
                    Exit For
                Next
            Next
            BuildWhereStatementForQuaraVo = sWhereStatement
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            oCommand = Nothing
            If oConnection.State = Data.ConnectionState.Open Then
                oConnection.Close()
            End If
            oConnection = Nothing
        End Try
    End Function


End Module
