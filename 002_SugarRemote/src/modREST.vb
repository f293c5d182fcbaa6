Option Explicit On
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Collections.Specialized
Imports System.Security
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates

Module modREST

    ''' <summary>
    ''' Module name passed to WriteToErrorLog by some handlers; others pass the literal "modREST"
    ''' instead.
    ''' </summary>
    Private msModuleName As String = "modREST"
    ''' <summary>
    ''' While True, EstablishProperProtocol returns True at once without probing, so the three
    ''' connection settings below keep their initial values.
    ''' </summary>
    Public gbWebServiceOverWriteSecurity As Boolean = True

    ''' <summary>
    ''' Host name used to build the URLs for check.php, bigget.php, insert.php and update.php;
    ''' UploadMyFile, RESTRequest and RESTGetToDataTable take full URLs from the caller instead.
    ''' </summary>
    Public gsWebService As String = "sugarcrm.zaldatia.example"

    ''' <summary>
    ''' gbWebServiceSecure, gbCertificateAcceptAny and goSecurityProtocolType are read by each
    ''' request method before it connects and are overwritten together by EstablishProperProtocol
    ''' when a probe succeeds.
    ''' </summary>
    Public gbWebServiceSecure As Boolean = True 'Can make this false. Don't want https
    Public gbCertificateAcceptAny As Boolean = False 'Can make this true. Accepts certificate whether it's good or not
    Public goSecurityProtocolType As SecurityProtocolType = SecurityProtocolType.Tls12
    Public gbWebService As Boolean = True 'Right now we only look at this
    Public gsWebServicePath As String = "https://sugarcrm.zaldatia.example/sugarcrm/rest/"

    ''' <summary>
    ''' Probes check.php with one combination of scheme, protocol and certificate handling, without
    ''' touching the module's saved settings; True only when the server body is exactly "2".
    ''' </summary>
    Public Function RESTCheck2(ByVal oSecurityProtocolType As Net.SecurityProtocolType, ByVal UseSecure As Boolean, ByVal AcceptAnyCert As Boolean) As Boolean
        Dim bReview As Boolean

        bReview = False

        Try

            ' With UseSecure True the scheme becomes "https", otherwise "http"; the path is fixed
            ' relative to gsWebService.
            Dim sURL As String = "http" & IIf(UseSecure, "s", "") & "://" & gsWebService & "/sugarcrm/rest/check.php"

            Using MyWC As New WebClient
                If UseSecure Then
                    ' ServicePointManager settings are process-wide, so a probe also changes the
                    ' protocol and callback used by any later request in the process, including
                    ' ones made by other methods here.
                    Net.ServicePointManager.SecurityProtocol = oSecurityProtocolType
                    If AcceptAnyCert Then
                        Net.ServicePointManager.Expect100Continue = True
                        Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
                    End If
                End If

                Dim sRet As String = MyWC.DownloadString(sURL)

                ' Any other body, including "2" with surrounding whitespace or a newline, leaves
                ' the result False.
                If sRet = "2" Then
                    bReview = True 'Success!!! We're good
                End If
            End Using


        Catch ex As Exception
            ' Connection and TLS failures land here and produce False, which lets
            ' EstablishProperProtocol move on to its next combination.
            WriteToErrorLog("modREST", "RESTCheck2", ex.Message)
        End Try

        Return bReview
    End Function

    ''' <summary>
    ''' Tries combinations from strongest to weakest, stopping at the first that check.php accepts:
    ''' Tls12, Tls, Tls with the callback, Ssl3, Ssl3 with the callback, then plain http. The
    ''' winning combination is saved in the module settings used by later requests. The function has
    ''' no declared return type, so it returns a Boolean boxed as Object.
    ''' </summary>
    Public Function EstablishProperProtocol()
        'If they don't care, we're done
        Try
            ' With the default True for this flag, none of the probes below run.
            If gbWebServiceOverWriteSecurity Then
                Return True
            End If

            'First try Tls12 secure, then Tls secure and then Ssl3
            If RESTCheck2(Net.SecurityProtocolType.Tls12, True, False) Then
                ' Each success branch writes all three settings so none is left over from an
                ' earlier, different result.
                gbWebServiceSecure = True
                gbCertificateAcceptAny = False
                goSecurityProtocolType = SecurityProtocolType.Tls12
                Return True
            End If

            If RESTCheck2(Net.SecurityProtocolType.Tls, True, False) Then
                gbWebServiceSecure = True
                gbCertificateAcceptAny = False
                goSecurityProtocolType = SecurityProtocolType.Tls
                Return True
            End If

            If RESTCheck2(Net.SecurityProtocolType.Tls, True, True) Then
                gbWebServiceSecure = True
                gbCertificateAcceptAny = True
                goSecurityProtocolType = SecurityProtocolType.Tls
                Return True
            End If

            If RESTCheck2(Net.SecurityProtocolType.Ssl3, True, False) Then
                gbWebServiceSecure = True
                gbCertificateAcceptAny = False
                goSecurityProtocolType = SecurityProtocolType.Ssl3
                Return True
            End If

            If RESTCheck2(Net.SecurityProtocolType.Ssl3, True, True) Then
                gbWebServiceSecure = True
                gbCertificateAcceptAny = True
                goSecurityProtocolType = SecurityProtocolType.Ssl3
                Return True
            End If

            'Last try, non secure
            If RESTCheck2(Net.SecurityProtocolType.SystemDefault, False, True) Then
                ' Only this branch sets gbWebServiceSecure to False, and that makes later requests
                ' build http URLs and skip the ServicePointManager setup.
                gbWebServiceSecure = False
                gbCertificateAcceptAny = True
                goSecurityProtocolType = SecurityProtocolType.SystemDefault
                Return True
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "EstablishProperProtocol", ex.Message, Erl())
        End Try

        ' Reached when every probe fails or an exception escapes; the saved settings are then left
        ' unchanged.
        Return False
    End Function

    Public Enum RestModule_enum
        Version
    End Enum

    ''' <summary>
    ''' Maps a RestModule_enum value to a server script name; any unlisted value yields an empty
    ''' string.
    ''' </summary>
    Private Function ModuleFileName(ByVal MyModule As RestModule_enum) As String
        Dim sRet As String = ""

        Try
            Select Case MyModule
                Case RestModule_enum.Version
                    sRet = "get.php"
                Case Else
                    'Asset bad module
            End Select
        Catch ex As Exception
            WriteToLog("modREST", "ModuleFileName", ex.Message)
        End Try

        Return sRet
    End Function


    ''' <summary>
    ''' Flattens rows to text: fields are joined with "^%^%" and rows with "^^%^". Example: rows
    ''' (1,"a","b") and (2,"c","d") give "a^%^%b^^%^c^%^%d". It writes no header row, and an empty
    ''' table yields "".
    ''' </summary>
    Public Function DataTableToText(ByRef dt As DataTable) As String
        Dim sRet As String = ""

        Try
            If dt.Rows.Count > 0 Then
                Dim sRowHolder As String

                sRowHolder = ""
                For iCounter = 0 To dt.Rows.Count - 1
                    ' Starts at index 1, so column 0 is never sent; a table with only one column
                    ' leaves the row text empty and the Substring below throws, which is logged
                    ' and yields "".
                    For iColumn = 1 To dt.Columns.Count - 1 'First column is an autonumber ID
                        sRowHolder = sRowHolder & dt.Rows(iCounter).Item(iColumn).ToString & "^%^%"
                    Next
                    ' Removes the trailing 4-character field separator before the row separator is
                    ' added.
                    sRowHolder = sRowHolder.Substring(0, Len(sRowHolder) - 4)
                    sRowHolder = sRowHolder & "^^%^"
                Next

                ' Removes the final row separator so the text ends on the last field.
                sRowHolder = sRowHolder.Substring(0, Len(sRowHolder) - 4)

                sRet = sRowHolder

            End If

        Catch ex As Exception
            WriteToLog("modREST", "DataTableToText", ex.Message)
        End Try

        Return sRet
    End Function
    ''' <summary>
    ''' Sends the query text to bigget.php as a form POST and converts the delimited reply into a
    ''' DataTable; on any error the caller gets an empty table.
    ''' </summary>
    Public Function RESTBigGet(ByVal sSQL As String) As DataTable
        Dim sText As String = ""
        Dim dt As New DataTable

        Try
            Dim sURL As String = "http" & IIf(gbWebServiceSecure, "s", "") & "://" & gsWebService & "/sugarcrm/rest/bigget.php"

            Using MyWC As New WebClient
                If gbWebServiceSecure Then
                    Net.ServicePointManager.SecurityProtocol = goSecurityProtocolType
                    If gbCertificateAcceptAny Then
                        Net.ServicePointManager.Expect100Continue = True
                        Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
                    End If
                End If
                Dim reqparm As Specialized.NameValueCollection = New Specialized.NameValueCollection
                ' The server reads the statement from the "sSelect" form field, the same field the
                ' insert and update methods use.
                reqparm.Add("sSelect", sSQL)
                Dim responsebytes As Byte() = MyWC.UploadValues(sURL, "POST", reqparm)
                sText = New UTF8Encoding().GetString(responsebytes)

                ' The reply's first row supplies column names and the remaining rows supply
                ' values; see TextToDataTable.
                dt = TextToDataTable(sText)
            End Using


        Catch ex As Exception
            WriteToErrorLog("modREST", "RESTBigGet", ex.Message)
        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Returns True only when the reported SslPolicyErrors value is None. The parameters are
    ''' untyped and late-bound, and the optional ones are never read here.
    ''' </summary>
    Public Function ValidateRemoteCertificate(ByVal sender, ByVal certificate, ByVal chain, ByVal sslPolicyErrors, Optional Object1 = Nothing, Optional Object2 = Nothing, Optional Object3 = Nothing, Optional Object4 = Nothing, Optional Object5 = Nothing, Optional Object6 = Nothing) As Boolean
        Return CType(sslPolicyErrors, System.Net.Security.SslPolicyErrors) = System.Net.Security.SslPolicyErrors.None
    End Function
    ''' <summary>
    ''' Runs for iCheck from 0 to MaxTry inclusive. Each pass waits and reprobes only while the
    ''' saved settings are non-secure; once a probe stores a secure result, the remaining passes do
    ''' nothing.
    ''' </summary>
    Public Sub TryEstablish10Times()
        Try
            Const MaxTry As Integer = 10

            For iCheck As Integer = 0 To MaxTry
                If Not gbWebServiceSecure Then
                    Wait(1)

                    EstablishProperProtocol()
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TryEstablish10Times", ex.Message, Erl())
        End Try
    End Sub
    ''' <summary>
    ''' Retry budget shared across RESTCheck calls. It starts at 10, is reset to 5 on each success
    ''' and is decremented on each failure.
    ''' </summary>
    Private iCheck As Integer = 10
    ''' <summary>
    ''' Checks check.php with the saved settings and, on a wrong answer or an error, retries
    ''' recursively while the shared budget stays above zero. From 10, a server that keeps failing
    ''' is called 10 times before False is returned; after a success the next run is limited to 5
    ''' calls.
    ''' </summary>
    Public Function RESTCheck() As Boolean
        Dim bReview As Boolean

        bReview = False
        Try

            Dim sURL As String = "http" & IIf(gbWebServiceSecure, "s", "") & "://" & gsWebService & "/sugarcrm/rest/check.php"

            Using MyWC As New WebClient
                If gbWebServiceSecure Then
                    Net.ServicePointManager.SecurityProtocol = goSecurityProtocolType
                    If gbCertificateAcceptAny Then
                        Net.ServicePointManager.Expect100Continue = True
                        Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
                    End If
                End If
                Dim sRet As String = MyWC.DownloadString(sURL)

                If sRet = "2" Then
                    ' A success restores only 5 attempts, not the initial 10.
                    iCheck = 5
                    bReview = True 'Success!!! We're good
                Else
                    iCheck -= 1
                    If iCheck > 0 Then
                        ' On a wrong answer it reprobes protocols before retrying, so the retry
                        ' may use different saved settings.
                        EstablishProperProtocol()
                        bReview = RESTCheck()
                    End If

                End If
            End Using


        Catch ex As Exception
            ' On an exception it retries without reprobing, and the error is logged only when a
            ' retry was made.
            iCheck -= 1
            If iCheck > 0 Then
                bReview = RESTCheck()
                WriteToErrorLog("modREST", "RESTCheck", ex.Message)
            End If
        End Try

        Return bReview
    End Function
    ''' <summary>
    ''' Builds an INSERT statement from the collection's keys and values, posts it to insert.php and
    ''' returns the server's reply text, or "" on error.
    ''' </summary>
    Public Function RESTInsert(ByVal sTableName As String, ByVal NamesAndValues As Specialized.NameValueCollection) As String
        Dim sText As String = ""
        Dim sLastKey As String = ""

        Try
            Dim sURL As String = "http" & IIf(gbWebServiceSecure, "s", "") & "://" & gsWebService & "/sugarcrm/rest/insert.php"

            Using MyWC As New WebClient
                If gbWebServiceSecure Then
                    Net.ServicePointManager.SecurityProtocol = goSecurityProtocolType
                    If gbCertificateAcceptAny Then
                        Net.ServicePointManager.Expect100Continue = True
                        Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
                    End If
                End If

                Dim sNames As String = ""
                Dim sValues As String = ""

                ' Key order in the collection decides the order of both the column list and the
                ' value list, which keeps the two aligned.
                For Each MyKey In NamesAndValues.Keys
                    sLastKey = MyKey
                    sNames = sNames & MyKey & ", "
                    ' Every value is sent as a quoted string literal: single quotes are doubled
                    ' and backslashes doubled, so O'Brien\x becomes 'O''Brien\\x'.
                    sValues = sValues & "'" & NamesAndValues.Item(MyKey).ToString.Replace("'", "''").Replace("\", "\\") & "', "
                Next

                ' Strips the trailing ", "; an empty collection makes this throw, which is logged
                ' and yields "".
                sNames = sNames.Substring(0, Len(sNames) - 2)
                sValues = sValues.Substring(0, Len(sValues) - 2)

                Dim sSql As String = ""
                ' Table and column names are inserted as given, without quoting or escaping.
                sSql = sSql & " INSERT INTO " & sTableName & " "
                sSql = sSql & " (" & sNames & ")  "
                sSql = sSql & " VALUES (" & sValues & ") "


                Dim reqparm As Specialized.NameValueCollection = New Specialized.NameValueCollection
                reqparm.Add("sSelect", sSql)
                Dim responsebytes As Byte() = MyWC.UploadValues(sURL, "POST", reqparm)
                sText = New UTF8Encoding().GetString(responsebytes)
            End Using


        Catch ex As Exception
            ' sLastKey names the key that was being processed when the error occurred, or the
            ' final key if the failure came later.
            WriteToErrorLog("modREST", "RESTInsert", ex.Message & ", Last Key: " & sLastKey)
        End Try
        Return sText
    End Function
    ''' <summary>
    ''' Builds an UPDATE that sets each key to its quoted value for the row whose IdFieldName column
    ''' matches ID, posts it to update.php and returns the reply text.
    ''' </summary>
    Public Function RESTUpdate(ByVal sTableName As String, ByVal ID As Object, ByVal NamesAndValues As Specialized.NameValueCollection, Optional ByVal IdFieldName As String = "ID") As String
        Dim sText As String = ""

        Dim iCounter As Integer = 0

        Try
            Dim sURL As String = "http" & IIf(gbWebServiceSecure, "s", "") & "://" & gsWebService & "/sugarcrm/rest/update.php"

            Using MyWC As New WebClient
                If gbWebServiceSecure Then
                    Net.ServicePointManager.SecurityProtocol = goSecurityProtocolType
                    If gbCertificateAcceptAny Then
                        Net.ServicePointManager.Expect100Continue = True
                        Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
                    End If
                End If

                Dim sNameEqualsValue As String = ""

                For Each MyKey In NamesAndValues.Keys
                    ' The count of keys processed so far is reported as "Row" in the error log to
                    ' show where a failure happened.
                    iCounter += 1

                    sNameEqualsValue = sNameEqualsValue & MyKey & " = " & "'" & NamesAndValues.Item(MyKey).ToString.Replace("'", "''").Replace("\", "\\") & "', "
                Next

                sNameEqualsValue = sNameEqualsValue.Substring(0, Len(sNameEqualsValue) - 2)

                Dim sSql As String = ""
                sSql = sSql & " UPDATE " & sTableName & " SET "
                sSql = sSql & " " & sNameEqualsValue & " "
                ' ID & "" turns Nothing into an empty string; the ID is quoted and escaped the
                ' same way as the values, so a numeric 7 is compared as '7'.
                sSql = sSql & " WHERE " & IdFieldName & " = '" & Replace(Replace(ID & "", "'", "''"), "\", "\\") & "'"

                Dim reqparm As Specialized.NameValueCollection = New Specialized.NameValueCollection

                reqparm.Add("sSelect", sSql)
                Dim responsebytes As Byte() = MyWC.UploadValues(sURL, "POST", reqparm)
                sText = New UTF8Encoding().GetString(responsebytes)
            End Using


        Catch ex As Exception
            WriteToErrorLog("modREST", "RESTUpdate", ex.Message & vbNewLine & "Row: " & iCounter)
        End Try
        Return sText
    End Function
    ''' <summary>
    ''' Posts a caller-built statement to update.php unchanged and returns the reply text, or "" on
    ''' error.
    ''' </summary>
    Public Function RESTUpdateFromStatement(ByVal UpdateStatement As String) As String
        Dim sText As String = ""

        Try
            Dim sURL As String = "http" & IIf(gbWebServiceSecure, "s", "") & "://" & gsWebService & "/sugarcrm/rest/update.php"

            Using MyWC As New WebClient
                If gbWebServiceSecure Then
                    Net.ServicePointManager.SecurityProtocol = goSecurityProtocolType
                    If gbCertificateAcceptAny Then
                        Net.ServicePointManager.Expect100Continue = True
                        Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
                    End If
                End If

                Dim reqparm As Specialized.NameValueCollection = New Specialized.NameValueCollection
                reqparm.Add("sSelect", UpdateStatement)
                Dim responsebytes As Byte() = MyWC.UploadValues(sURL, "POST", reqparm)
                sText = New UTF8Encoding().GetString(responsebytes)
            End Using


        Catch ex As Exception
            WriteToLog("modREST", "RESTUpdateFromStatement", ex.Message)
        End Try
        Return sText
    End Function

    ''' <summary>
    ''' Posts a local file to any URL as a multipart upload and hands the reply back through
    ''' sResponse.
    ''' </summary>
    Public Function UploadMyFile(ByVal MyFile As String, ByVal sHttpURL As String, Optional ByRef sResponse As String = "") As Boolean
        Dim bReview As Boolean
        bReview = False

        Try
            Using MyWC As New WebClient
                If gbWebServiceSecure Then
                    Net.ServicePointManager.SecurityProtocol = goSecurityProtocolType
                    If gbCertificateAcceptAny Then
                        Net.ServicePointManager.Expect100Continue = True
                        Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
                    End If
                End If

                Dim responsebytes As Byte() = MyWC.UploadFile(sHttpURL, "POST", MyFile)
                sResponse = Text.Encoding.UTF8.GetString(responsebytes, 0, responsebytes.Length)

                ' Success means the reply contains "SUCCESS" in any letter case.
                bReview = sResponse.ToUpper.Contains("SUCCESS")
            End Using

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "UploadMyFile", ex.Message, Erl())
        End Try

        Return bReview
    End Function


    ''' <summary>
    ''' Each request method declares its own local MyWC inside a Using block, and that local hides
    ''' this module-level field within the method.
    ''' </summary>
    Public WithEvents MyWC As Net.WebClient

    ''' <summary>
    ''' Parses the text format that DataTableToText produces, except that the first row is read as
    ''' column names. Example: "id^%^%name^^%^1^%^%Ann" gives columns id and name and one row (1,
    ''' Ann).
    ''' </summary>
    Private Function TextToDataTable(ByVal sText As String) As DataTable
        Dim dt As New DataTable

        Try
            Dim sRowsSplit As String() = sText.Split(New String() {"^^%^"}, StringSplitOptions.None)
            Dim sColumnSplit As String()
            If sRowsSplit.Length > 0 Then
                For iCounter = 0 To sRowsSplit.Length - 1

                    sColumnSplit = sRowsSplit(iCounter).Split(New String() {"^%^%"}, StringSplitOptions.None)

                    ' Columns are added without types, so every value is stored as a string.
                    If iCounter = 0 Then
                        For iCol = 0 To sColumnSplit.Length - 1
                            dt.Columns.Add(sColumnSplit(iCol))
                        Next
                    Else
                        ' The string array fills columns in order; a row with more fields than
                        ' columns throws, and the table built up to that point is returned.
                        dt.Rows.Add(sColumnSplit)
                    End If

                Next
            End If
        Catch ex As Exception
            WriteToLog("modREST", "TextToDataTable", ex.Message, Erl())
        End Try

        Return dt
    End Function
#Region "Methods"
    Public Enum Method_enum
        GET_en = 0
        POST_en = 1
        PUT_e = 2
        PATCH_e = 3
        DELETE_e = 4
        HEAD_e = 5
        OPTION_e = 6
    End Enum
    ''' <summary>
    ''' Converts a Method_enum value to the HTTP verb string that RESTRequest assigns to
    ''' request.Method.
    ''' </summary>
    Public Function MethodName(ByVal MyMethod As Method_enum) As String
        Dim sRet As String = ""

        Try
            Select Case MyMethod
                Case Method_enum.GET_en
                    sRet = "GET"
                Case Method_enum.POST_en
                    sRet = "POST"
                Case Method_enum.PUT_e
                    sRet = "PUT"
                Case Method_enum.PATCH_e
                    sRet = "PATCH"
                Case Method_enum.DELETE_e
                    sRet = "DELETE"
                Case Method_enum.HEAD_e
                    sRet = "HEAD"
                Case Method_enum.OPTION_e
                    sRet = "OPTION"
            End Select
        Catch ex As Exception
            WriteToLog("modREST", "MethodName", ex.Message)
        End Try

        Return sRet
    End Function

    ''' <summary>
    ''' Sends the given bytes as a JSON body with the chosen verb and returns the response body as
    ''' text, or "" on any error. It does not set ServicePointManager itself, so whatever settings
    ''' were applied last in the process are used.
    ''' </summary>
    Public Function RESTRequest(ByVal uri As Uri, ByVal jsonDataBytes As Byte(), ByVal MyMethod As Method_enum) As String
        Dim sJson As String = ""
        Try
            Dim contentType As String = "application/json"

            Dim request As WebRequest = WebRequest.Create(uri)
            request.ContentType = contentType
            request.Method = MethodName(MyMethod)
            ' ContentLength must match the bytes written below, or the request fails.
            request.ContentLength = jsonDataBytes.Length

            ' Send the request:
            Dim requestStream = request.GetRequestStream()
            requestStream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
            requestStream.Close()

            ' Grab the response into an object:
            Dim responseStream As Stream = request.GetResponse().GetResponseStream()
            Dim reader As New StreamReader(responseStream)
            Dim jsonString As String = reader.ReadToEnd()
            reader.Close()
            responseStream.Close()

            sJson = jsonString
        Catch ex As Exception
            WriteToLog("modREST", "RESTRequest", ex.Message)
        End Try
        Return sJson

    End Function

    ''' <summary>
    ''' Downloads JSON from the given URL and converts it into a DataTable of string columns; on
    ''' error the table is empty.
    ''' </summary>
    Public Function RESTGetToDataTable(ByVal sURL As String) As DataTable
        Dim dt As New DataTable

        Try
            Using MyWC As New WebClient
                If gbWebServiceSecure Then
                    Net.ServicePointManager.SecurityProtocol = goSecurityProtocolType
                    If gbCertificateAcceptAny Then
                        Net.ServicePointManager.Expect100Continue = True
                        Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
                    End If
                End If
                Dim sRet As String = MyWC.DownloadString(sURL)

                dt = ConvertJSONToDataTable(sRet)
            End Using
        Catch ex As Exception
            WriteToLog("modREST", "RESTGetToDataTable", ex.Message)
        End Try

        Return dt
    End Function

    ''' <summary>
    ''' A flat text parser, not a general JSON reader: it removes brackets, splits on "}" to get
    ''' objects and splits each object on ",". Example: [{"a":"1","b":"2"},{"a":"3"}] gives columns
    ''' a and b, a first row (1, 2) and a second row (3, null).
    ''' </summary>
    Private Function ConvertJSONToDataTable(ByVal jsonString As String) As DataTable
        Dim dt As DataTable = New DataTable()

        ' Splitting on "}" leaves an empty trailing piece and a leading "," on every later piece;
        ' RemoveEmptyEntries below discards both.
        Dim jsonSplit = jsonString.Replace("[", "").Replace("]", "").Split("}")
        Dim cols As List(Of String) = New List(Of String)()

        For Each row In jsonSplit
            Dim items = row.Replace("{", "").Replace("}", "").Split(
                New Char() {","c},
                StringSplitOptions.RemoveEmptyEntries)

            For Each item In items

                Try
                    Dim iIndex As Integer = item.IndexOf(":")
                    ' Subtracting 1 drops the closing quote before the colon, so for "a":"1" the
                    ' colon is at 3 and Substring(0, 2) gives "a, whose remaining quote is
                    ' stripped next.
                    Dim colName As String = item.Substring(0, iIndex - 1)

                    If Not cols.Contains(colName) Then
                        cols.Add(colName.Replace("\""", ControlChars.Quote).Replace("""", ""))
                    End If
                Catch ex2 As Exception

                    Throw New Exception(
                        $"Error Parsing Column Name : {item}")
                End Try
            Next

            ' The first row will reveal the structure of the DataTable
            Exit For
        Next

        ' Columns come from the first object only, because the loop above exits after one pass.
        For Each col In cols
            dt.Columns.Add(col)
        Next

        ' Then populate the DataTable with the json string
        For Each row In jsonSplit
            Dim items = row.Replace("{", "").Replace("}", "").Split(
                New Char() {","c},
                StringSplitOptions.RemoveEmptyEntries)
            ' A new row starts with every column null, so keys missing from an object stay null.
            Dim dr As DataRow = dt.NewRow()
            For Each item In items
                Try
                    Dim iIndex As Integer = item.IndexOf(":")
                    Dim colName As String = item.Substring(0, iIndex - 1).Replace("\""", ControlChars.Quote).Replace("""", "")
                    Dim colValue As String = item.Substring(iIndex + 1).Replace("\""", ControlChars.Quote).Replace("""", "").Replace("\/", "/")

                    ' A key that is not among the first object's columns throws, and the empty
                    ' Catch silently drops that value.
                    dr(colName) = colValue

                Catch ex2 As Exception

                End Try
            Next

            ' The empty piece after the last "}" produces no items, so no blank row is added for
            ' it.
            If items.Length > 0 Then
                dt.Rows.Add(dr)
            End If
        Next

        Return dt
    End Function

#End Region

End Module
