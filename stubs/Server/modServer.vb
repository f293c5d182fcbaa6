' Stands in for the SugarCRM server that SugarRemote's modREST talks to: the REST endpoints
' /sugarcrm/rest/bigget.php, insert.php, update.php (form field sSelect holding SQL, run on MariaDB)
' and check.php (answers 2), the SOAP address /sugarcrm/soap.php that the sign-in stand-in checks,
' and the installer files under /zips/. Started with "phone" it stands in for the desk phone
' instead: it records each dial request (path, query, user) and answers OK.
' Usage: Server <port> <MariaDB connection string> <zips folder> <log file>
'        Server phone <port> <log file>
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports MySqlConnector

Module modServer

    Private msConnection As String
    Private msZips As String
    Private msLogFile As String
    Private mbPhone As Boolean

    Sub Main(args As String())
        mbPhone = (args(0) = "phone")
        Dim iArg As Integer = If(mbPhone, 1, 0)
        Dim sPort As String = args(iArg)
        If mbPhone Then
            msLogFile = args(2)
        Else
            msConnection = args(1)
            msZips = args(2)
            msLogFile = args(3)
        End If
        Dim oListener As New HttpListener
        oListener.Prefixes.Add("http://127.0.0.1:" & sPort & "/")
        oListener.Start()
        WriteLog("listening on 127.0.0.1:" & sPort & If(mbPhone, " (desk phone)", " (SugarCRM server)"))
        Do
            Dim oContext As HttpListenerContext = oListener.GetContext()
            Threading.Tasks.Task.Run(Sub() Answer(oContext))
        Loop
    End Sub

    Private Sub WriteLog(sLine As String)
        SyncLock msLogFile
            File.AppendAllText(msLogFile, Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & sLine & vbLf)
        End SyncLock
    End Sub

    Private Sub Answer(oContext As HttpListenerContext)
        Dim iStatus As Integer = 200
        Dim bBody As Byte() = {}
        Try
            Dim sPath As String = oContext.Request.Url.AbsolutePath
            If mbPhone Then
                Dim sUser As String = oContext.Request.QueryString("user")
                Dim sAuth As String = oContext.Request.Headers("Authorization")
                If sAuth IsNot Nothing AndAlso sAuth.StartsWith("Basic ") Then
                    sUser = Encoding.UTF8.GetString(Convert.FromBase64String(sAuth.Substring(6))).Split(":"c)(0)
                End If
                WriteLog("DIAL path=" & sPath & " query=" & oContext.Request.Url.Query & " user=" & sUser)
                bBody = Encoding.UTF8.GetBytes("OK")
            ElseIf sPath.StartsWith("/zips/") Then
                Dim sFile As String = Path.Combine(msZips, Uri.UnescapeDataString(sPath.Substring(6)))
                WriteLog("GET " & sPath)
                If File.Exists(sFile) Then bBody = File.ReadAllBytes(sFile) Else iStatus = 404
            Else
                Select Case sPath.ToLower
                    Case "/sugarcrm/rest/check.php"
                        bBody = Encoding.UTF8.GetBytes("2")
                    Case "/sugarcrm/soap.php"
                        ' Any request to this address gets the same line of text, whatever its
                        ' method or body; the real SugarCRM soap.php answers SOAP messages.
                        bBody = Encoding.UTF8.GetBytes("SugarCRM SOAP stand-in")
                    Case "/sugarcrm/rest/bigget.php", "/sugarcrm/rest/insert.php", "/sugarcrm/rest/update.php"
                        Dim sForm As String = New StreamReader(oContext.Request.InputStream, Encoding.UTF8).ReadToEnd()
                        Dim sSQL As String = Web.HttpUtility.ParseQueryString(sForm)("sSelect")
                        bBody = Encoding.UTF8.GetBytes(RunSQL(Path.GetFileNameWithoutExtension(sPath).ToLower, sSQL))
                    Case Else
                        iStatus = 404
                End Select
            End If
        Catch ex As Exception
            WriteLog("ERROR " & ex.Message)
        End Try
        Try
            oContext.Response.StatusCode = iStatus
            oContext.Response.OutputStream.Write(bBody, 0, bBody.Length)
            oContext.Response.Close()
        Catch ex As Exception
            WriteLog("ERROR answering: " & ex.Message)
        End Try
    End Sub

    ' bigget: the table as text (rows by ^^%^, columns by ^%^%, first row the column names);
    ' update: the affected row count; insert: the new row's id where the table has one, else the
    ' affected row count. A failing statement answers "" and is logged.
    Private Function RunSQL(sWhat As String, sSQL As String) As String
        WriteLog(sWhat & ": " & sSQL)
        Try
            Using oConnection As New MySqlConnection(msConnection)
                oConnection.Open()
                Select Case sWhat
                    Case "bigget"
                        Using oReader As MySqlDataReader = New MySqlCommand(sSQL, oConnection).ExecuteReader()
                            Dim oRows As New List(Of String)
                            Dim oCells As New List(Of String)
                            For i As Integer = 0 To oReader.FieldCount - 1
                                oCells.Add(oReader.GetName(i))
                            Next
                            oRows.Add(String.Join("^%^%", oCells))
                            While oReader.Read()
                                oCells.Clear()
                                For i As Integer = 0 To oReader.FieldCount - 1
                                    oCells.Add(CellText(oReader.GetValue(i)))
                                Next
                                oRows.Add(String.Join("^%^%", oCells))
                            End While
                            Return String.Join("^^%^", oRows)
                        End Using
                    Case "insert"
                        If TableHasID(oConnection, sSQL) Then
                            Return CellText(New MySqlCommand(sSQL & " RETURNING id", oConnection).ExecuteScalar())
                        End If
                        Return New MySqlCommand(sSQL, oConnection).ExecuteNonQuery().ToString
                    Case Else
                        Return New MySqlCommand(sSQL, oConnection).ExecuteNonQuery().ToString
                End Select
            End Using
        Catch ex As Exception
            WriteLog("ERROR " & sWhat & ": " & ex.Message)
            Return ""
        End Try
    End Function

    Private Function TableHasID(oConnection As MySqlConnection, sSQL As String) As Boolean
        Dim oMatch As Match = Regex.Match(sSQL, "INSERT\s+INTO\s+([`\w.]+)", RegexOptions.IgnoreCase)
        Dim sParts As String() = oMatch.Groups(1).Value.Replace("`", "").Split("."c)
        Dim oCommand As New MySqlCommand("SELECT COUNT(*) FROM information_schema.columns WHERE table_schema = @s AND table_name = @t AND column_name = 'id'", oConnection)
        oCommand.Parameters.AddWithValue("@s", If(sParts.Length > 1, sParts(0), oConnection.Database))
        oCommand.Parameters.AddWithValue("@t", sParts(sParts.Length - 1))
        Return CInt(oCommand.ExecuteScalar()) > 0
    End Function

    Private Function CellText(oValue As Object) As String
        If oValue Is Nothing OrElse IsDBNull(oValue) Then Return ""
        If TypeOf oValue Is Date Then Return CDate(oValue).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        Return Convert.ToString(oValue, CultureInfo.InvariantCulture)
    End Function

End Module
