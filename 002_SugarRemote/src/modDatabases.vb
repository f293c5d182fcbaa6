Option Explicit On

Imports System
Imports System.IO
Imports System.Data.OleDb

''' <summary>
''' Helpers for an Access database opened through the Jet OLE DB provider, plus one MySQL delete
''' sent through RESTUpdateFromStatement. ConnectToDatabase records the file path in gsDatabasePath
''' on success, and DeleteMyRow and CorporationExistsInAccess each open their own connection from
''' that path, so ConnectToDatabase must succeed before either is useful. The other functions
''' convert values between form controls and database form: FormToDatabase builds SQL literal text,
''' StringToDB and DateToDB give DBNull for parameters, and DatabaseToForm and DateFromDBToForm turn
''' DBNull back into blanks or dates.
''' </summary>
Module modDatabases
    'Modified 12/12/2013 since 2010-04-05 & 2012-04-24

    Public Function ConnectToDatabase(ByRef db As OleDbConnection, sPath As String) As Boolean
        Dim bReturn As Boolean = False
        Try
            Dim f As New FileInfo(sPath)
            ' A missing file returns False without touching db or gsDatabasePath.
            If f.Exists Then
                db.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" & sPath
                db.Open()
                bReturn = True
                ' Set only after Open succeeds, so a failed open keeps the previous path.
                gsDatabasePath = sPath
            End If
        Catch ex As Exception
            bReturn = False
            Debug.Print(ex.Message)

        End Try

        ConnectToDatabase = bReturn
    End Function

    Public Function FormToDatabase(oValueToPass As Object, Optional ByVal bEncloseInSingleQuotes As Boolean = True) As Object

        Dim oReturn As Object = System.DBNull.Value
        Try
            ' A blank or whitespace-only value becomes the unquoted SQL keyword NULL; Nothing
            ' throws here, is caught, and the DBNull default is returned.
            If oValueToPass.ToString.Trim = "" Then
                oReturn = "NULL"

            Else
                ' Doubling quotes keeps the text inside a SQL literal, e.g. " O'Neil " becomes
                ' O''Neil.
                oReturn = (oValueToPass.ToString.Replace("'", "''").Trim)
            End If

            ' Input whose trimmed text is NULL also matches here and is left unquoted.
            If Not oReturn = CObj("NULL") Then
                If bEncloseInSingleQuotes Then
                    'add enclosing single quotes
                    oReturn = "'" & oReturn & "'"
                End If

            End If


        Catch ex As Exception
            Debug.Print(ex.Message)

        End Try

        FormToDatabase = oReturn

    End Function

    Public Function DatabaseToForm(oValue As Object, Optional ByVal ReturnString As Boolean = True) As Object
        'If dbnull is returned to a text control a problem occurs.
        'This function is designed to convert a null record into a blank string ("")
        '
        Dim oReturn As Object = Nothing
        ' With ReturnString False, Nothing and DBNull come back as Nothing instead of "".
        If ReturnString Then
            oReturn = ""
        End If
        Try

            If oValue Is Nothing Then
            ElseIf IsDBNull(oValue) Then
            Else
                oReturn = oValue
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

        DatabaseToForm = oReturn

    End Function

    Public Function DeleteMyRow(sTableName As String, ID As String) As Boolean
        Try


            Dim db As New OleDbConnection
            db.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDatabasePath
            Dim sSql As String = ""

            ' The table name is joined into the SQL as given; only ID is passed as a parameter.
            sSql = sSql & " Delete * From " & sTableName & "  "
            sSql = sSql & " WHERE ID = ?  "

            Dim MyCmd As New OleDbCommand(sSql, db)
            ' CLng throws on non-numeric ID, which shows the message box and returns False.
            MyCmd.Parameters.AddWithValue("@ID", CLng(ID))
            db.Open()
            MyCmd.ExecuteNonQuery()
            db.Close()

            DeleteMyRow = True

        Catch ex As Exception
            MsgBox(ex.Message)
            DeleteMyRow = False

        End Try

    End Function

    Public Function DeleteMyRowInMySQL(sTableName As String, ID As String) As Boolean
        Dim bAns As Boolean = False
        Try
            Dim sSql As String = ""

            sSql = sSql & " Delete From " & sTableName & "  "
            ' Backslashes are doubled before quotes so the MySQL string literal keeps the ID
            ' intact.
            sSql = sSql & " WHERE ID = '" & Replace(Replace(ID, "\", "\\"), "'", "''") & "'  "

            Dim sReturn As String = RESTUpdateFromStatement(sSql)
            ' Success only when the REST call returns the text "1"; any other reply gives False.
            If sReturn = "1" Then bAns = True

        Catch ex As Exception
            MsgBox(ex.Message)
            Return False

        End Try

        Return bAns
    End Function

    Public Function CorporationExistsInAccess(ID As Long) As Boolean
        Dim bAns As Boolean = False
        Try
            Dim db As New OleDbConnection
            db.ConnectionString = "PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDatabasePath
            Dim sSql As String = ""
            sSql = sSql & " SELECT tblProfiles.CorporationName "
            sSql = sSql & " FROM tblProfiles "
            ' ID is a Long, so concatenating it yields a bare number, e.g. 42 gives WHERE
            ' (((tblProfiles.ID)=42)).
            sSql = sSql & " WHERE (((tblProfiles.ID)=" & ID & ")); "
            Dim MyCmd As New OleDbCommand(sSql, db)
            db.Open()
            Dim MyRead As OleDbDataReader = MyCmd.ExecuteReader
            If MyRead.HasRows Then
                Do While MyRead.Read
                    ' The first row with a non-blank name ends the search with True.
                    If Not MyRead.Item("CorporationName").ToString.Trim = "" Then
                        bAns = True
                        Exit Do
                    End If
                Loop
            Else
                'no records
            End If
            MyRead.Close()
            db.Close()

        Catch ex As Exception
            Debug.Print(ex.Message)
            Return False
        End Try

        Return bAns
        'Returns True if a record exists in tblProfiles with CorporationName <>""
        'Returns False otherwise
    End Function

    Public Function StringToDB(sString As String) As Object
        Dim oReturn As Object = DBNull.Value

        Try
            ' Both blank text and the literal word NULL (after trimming) become DBNull; Nothing
            ' throws, is caught, and also yields DBNull.
            If sString.Trim = "" Or sString.Trim = "NULL" Then
                oReturn = DBNull.Value
            Else
                oReturn = sString
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return oReturn
    End Function

    Public Function DateToDB(oDate As Object) As Object
        Dim oReturn As Object = DBNull.Value

        Try
            ' IsDate accepts both Date values and parseable strings, which CDate then converts;
            ' anything else becomes DBNull.
            If IsDate(oDate) Then
                oReturn = CDate(oDate)
            Else
                oReturn = DBNull.Value
            End If


        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return oReturn
    End Function


    Public Function DateFromDBToForm(oDate As Object,
                                Optional ByVal ReturnTodayIfNull As Boolean = False,
                                Optional ByVal ReturnOtherDateIfNull As Boolean = False,
                                Optional ByVal DateToReturn As Date = #1/1/0001#) As Date
        'This function is designed to examine what comes back from form control and can be passed
        'in to database. If its OK, return it, but we may want to return Today's date if the date field is null.  If return today's date is true
        'return today's date
        'Or, we may want to instead return another given date if null was encountered...
        '
        Dim oReturn As Object = Now
        Try
            Dim bIsNull As Boolean = False
            If oDate Is Nothing OrElse IsDBNull(oDate) Then
                bIsNull = True
            Else
                oReturn = oDate
            End If

            If bIsNull Then
                ' ReturnTodayIfNull is checked first, so it wins when both flags are True.
                If ReturnTodayIfNull Then
                    oReturn = Now
                    Exit Try
                End If
                If ReturnOtherDateIfNull Then
                    ' The default DateToReturn is Date.MinValue, returned when only
                    ' ReturnOtherDateIfNull is set.
                    oReturn = DateToReturn
                    Exit Try
                End If
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

        ' CDate sits outside the Try, so a non-null value that is not a date throws to the caller.
        Return CDate(oReturn)

    End Function

End Module
