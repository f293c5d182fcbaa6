Imports CandyWrapper
Imports System.Text
Imports System.Security.Cryptography

Module modSugar
    ''' <summary>
    ''' Passed to WriteToErrorLog so that log entries name this module.
    ''' </summary>
    Private msModuleName As String = "modSugar"
    Public gsSugarURL As String = ""
    Public gsSugarUserName As String = ""
    Public gsSugarPassword As String = ""
    ''' <summary>
    ''' Holds the id that doLogin returned, set only after a successful logon.
    ''' </summary>
    Public gsSugarSession As String = ""
    Public gbUserIsLoggedIn As Boolean = False
    ''' <summary>
    ''' Shared by the worker threads and the sync functions. It is replaced with a fresh instance
    ''' when a connect attempt times out.
    ''' </summary>
    Public goCW As New CandyWrapper.CandyWrapper
    ''' <summary>
    ''' Written by the login worker thread and read by LogonToSugar only after that thread has
    ''' ended.
    ''' </summary>
    Private msID As String = ""
    ''' <summary>
    ''' Holds the result of setURL. While it is 0 LogonToSugar tries to connect, and only 1 allows
    ''' the login step. Nothing here resets it, so once it is 1, later logons skip the connect step.
    ''' </summary>
    Private iResult As Integer = 0

    ''' <summary>
    ''' Hashes the UTF-8 bytes of the input and writes each of the 16 hash bytes as two lowercase
    ''' hex digits, giving 32 characters.
    ''' </summary>
    Function MD5(ByVal input As String) As String
        Dim x As New MD5CryptoServiceProvider()
        Dim bs As Byte() = Text.Encoding.UTF8.GetBytes(input)
        bs = x.ComputeHash(bs)
        Dim s As New StringBuilder
        For Each b As Byte In bs
            s.Append(b.ToString("x2").ToLower())
        Next
        Return s.ToString()
    End Function

#Region "----------Sync to SugarCRM---------------"
    ''' <summary>
    ''' Runs connect, then login, each on its own thread, while pumping UI messages so MyLabel
    ''' repaints. MyLabel is late-bound and only needs a Text property. On success sID and
    ''' gsSugarSession get the session id.
    ''' </summary>
    Public Function LogonToSugar(ByRef MyLabel As Object, Optional ByRef sID As String = "") As Boolean
        LogonToSugar = False
        Dim bLogonOk As Boolean = False
        Try
            MyLabel.Text = "Connecting to SugarCRM"
            My.Application.DoEvents()

            If iResult = 0 Then
                Dim tStartTime As DateTime = Now
                Dim thread As System.Threading.Thread = New System.Threading.Thread(AddressOf TryToConnectToSugarCRM)
                thread.Start()
                While thread.IsAlive
                    My.Application.DoEvents()
                    ' DateDiff counts whole-second boundaries, so the connect thread is aborted
                    ' once more than 5 have passed. The shared wrapper is then rebuilt, since the
                    ' aborted call may have left it mid-operation.
                    If DateDiff(DateInterval.Second, tStartTime, Now) > 5 Then
                        thread.Abort()
                        goCW = New CandyWrapper.CandyWrapper
                        Exit While
                    End If
                End While
            End If

            If iResult = 1 Then
                MyLabel.Text = "Loging on SugarCRM"
                My.Application.DoEvents()
                ' Unlike the connect step, the login thread has no timeout; the loop waits as long
                ' as doLogin takes.
                Dim thread As System.Threading.Thread = New System.Threading.Thread(AddressOf TryToLoginSugarCRM)
                ' Cleared first, so a login that throws leaves no session from an earlier one.
                msID = ""
                thread.Start()
                While thread.IsAlive
                    My.Application.DoEvents()
                End While
                thread = Nothing

                sID = msID
                ' doLogin's replies "05" and "10" are read as bad URL and bad credentials. Empty
                ' means the worker threw or returned nothing. Any other reply is taken as the
                ' session id.
                If sID = "05" Then
                    MyLabel.Text = "Bad URL"
                ElseIf sID = "10" Then
                    MyLabel.Text = "Bad User or Password"
                ElseIf sID = "" Then
                    MyLabel.Text = "Failed to connect"
                Else
                    MyLabel.Text = "Logon Successful"
                    gsUserID = goCW.doGetUserID(sID)
                    gsSugarSession = sID
                    gbUserIsLoggedIn = True
                    bLogonOk = True
                End If
            Else
                MyLabel.Text = "Failed to connect"
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
        End Try
        ' Only the success branch sets bLogonOk, so any exception, including one from doGetUserID,
        ' returns False.
        LogonToSugar = bLogonOk
    End Function

    ''' <summary>
    ''' Runs as a thread start, so its Boolean result is discarded; the outcome reaches LogonToSugar
    ''' only through iResult.
    ''' </summary>
    Private Function TryToConnectToSugarCRM() As Boolean
        TryToConnectToSugarCRM = False
        Try
            iResult = goCW.setURL(gsSugarURL)
            Return True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TryToConnectToSugarCRM", ex.Message, Erl())
        End Try
    End Function

    ''' <summary>
    ''' Also a thread start whose return value is discarded. Its result reaches LogonToSugar only
    ''' through msID, which stays "" if doLogin throws.
    ''' </summary>
    Private Function TryToLoginSugarCRM() As Boolean
        TryToLoginSugarCRM = False
        Try
            msID = goCW.doLogin(gsSugarUserName, gsSugarPassword, "6.5", "SugarCRM")
            TryToLoginSugarCRM = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TryToLoginSugarCRM", ex.Message, Erl())
        End Try
    End Function

    ''' <summary>
    ''' Builds a 36-character id in the 8-4-4-4-12 pattern from lowercase hex GUID digits. That
    ''' length passes the 31-to-39 checks applied to insert replies below. It returns "" if a
    ''' section fails.
    ''' </summary>
    Public Function GenerateSugarID() As String
        GenerateSugarID = ""

        Dim sGUID As String = ""

        Try

            sGUID = sGUID & Create_Guid_Section(8)
            sGUID = sGUID & "-"
            sGUID = sGUID & Create_Guid_Section(4)
            sGUID = sGUID & "-"
            sGUID = sGUID & Create_Guid_Section(4)
            sGUID = sGUID & "-"
            sGUID = sGUID & Create_Guid_Section(4)
            sGUID = sGUID & "-"
            sGUID = sGUID & Create_Guid_Section(12)
            GenerateSugarID = sGUID
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Each GUID gives 32 hex digits once its hyphens are removed, so enough GUIDs are joined to
    ''' cover iLength before cutting. For example, 40 takes 40\32+1 = 2 GUIDs (64 digits), cut to
    ''' 40. A negative length makes Substring throw, which returns "".
    ''' </summary>
    Private Function Create_Guid_Section(ByVal iLength As Integer) As String
        Create_Guid_Section = ""
        Try
            Dim sTempID As String = ""
            Dim iNumCount As Integer
            Select Case iLength
                Case Is <= 32
                    iNumCount = 1
                Case Else
                    iNumCount = (iLength \ 32) + 1
            End Select
            For x As Integer = 1 To iNumCount
                sTempID = sTempID & System.Guid.NewGuid.ToString
            Next
            sTempID = sTempID.Replace("-", "")
            sTempID = sTempID.Substring(0, iLength)
            Create_Guid_Section = sTempID
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The value has its quotes doubled, but the table and field names go into the SQL as given.
    ''' When several rows match, the loop leaves the last row's id. No match, or an error, returns
    ''' "".
    ''' </summary>
    Public Function GetSugarID(ByVal sTableName As String, ByVal sFieldName As String, ByVal sValue As String, ByVal sIdFieldName As String) As String
        GetSugarID = ""
        Dim oDataTable As New DataTable
        Try
            Dim sSQL As String = ""
            sSQL = sSQL & " Select " & sIdFieldName & " "
            sSQL = sSQL & " from " & sTableName & " "
            sSQL = sSQL & " where " & sFieldName & " = '" & sValue.Replace("'", "''") & "' "
            sSQL = sSQL & "  "

            oDataTable = RESTBigGet(sSQL)
            If oDataTable.Rows.Count > 0 Then
                For i As Integer = 0 To oDataTable.Rows.Count - 1
                    GetSugarID = oDataTable.Rows(i)(sIdFieldName).ToString
                Next
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "GetSugarID", ex.Message, Erl())
        Finally
            oDataTable.Dispose()
            oDataTable = Nothing
        End Try
    End Function

    Public Function CorporationToSugar(ByVal sCorporationName As String, ByRef ReturnedID As String) As Boolean
        CorporationToSugar = False
        Try
            ReturnedID = GetSugarID("gr_corporations", "name", sCorporationName, "id")
            ' An empty lookup result means no corporation has this name yet, so a new id is
            ' generated and the row is inserted instead of updated.
            Dim bIsNew As Boolean = (ReturnedID = "")
            Dim sID As String = ReturnedID
            If bIsNew Then sID = GenerateSugarID()
            Dim sFields As New Collections.Specialized.NameValueCollection
            sFields.Add("id", sID)
            sFields.Add("name", sCorporationName)
            ' Timestamps are sent in UTC as text, e.g. 2:05:09 PM UTC becomes "... 14:05:09".
            sFields.Add("date_modified", Format(DateTime.UtcNow, "yyyy-MM-dd HH:mm:ss"))
            sFields.Add("deleted", 0)
            sFields.Add("modified_user_id", gsUserID)

            If bIsNew Then
                sFields.Add("date_entered", Format(DateTime.UtcNow, "yyyy-MM-dd HH:mm:ss"))
                sFields.Add("created_by", gsUserID)
                sID = RESTInsert("gr_corporations", sFields)
                ' An insert counts as successful only when RESTInsert's reply is 31 to 39
                ' characters long, as a 36-character id is. Any other reply returns False and
                ' leaves ReturnedID as "".
                If sID.Length > 30 And sID.Length < 40 Then
                    ReturnedID = sID
                    CorporationToSugar = True
                Else
                    CorporationToSugar = False
                End If
            Else
                ' Success needs RESTUpdate's reply to convert to exactly 1. A non-numeric or empty
                ' reply becomes 0, which is False.
                CorporationToSugar = MakeZeroIfNull(RESTUpdate("gr_corporations", sID, sFields, "id")) = 1
                ReturnedID = sID
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CorporationToSugar", ex.Message, Erl())
        End Try
    End Function

    ''' <summary>
    ''' Writes one Sugar relation row joining Value1 (in Field1) to Value2 (in Field2). With bInsert a new
    ''' row gets a new id, which RelationID returns; otherwise the row RelationID names is updated.
    ''' </summary>
    Public Function InsertOrUpdateSugarRelation(ByVal sTableName As String, ByVal sField1 As String, ByVal sValue1 As String, ByVal sField2 As String, ByVal sValue2 As String, ByRef RelationID As String, ByVal bInsert As Boolean) As Boolean
        InsertOrUpdateSugarRelation = False
        Try
            Dim sID As String = RelationID
            ' For an update the caller's RelationID is used as the row id, so it must already name
            ' an existing row.
            If bInsert Then sID = GenerateSugarID()
            Dim sFields As New Collections.Specialized.NameValueCollection
            sFields.Add("id", sID)
            sFields.Add(sField1, sValue1)
            sFields.Add(sField2, sValue2)
            sFields.Add("date_modified", Format(DateTime.UtcNow, "yyyy-MM-dd HH:mm:ss"))
            sFields.Add("deleted", 0)

            If bInsert Then
                sID = RESTInsert(sTableName, sFields)
                ' Uses the same 31-to-39 length test as CorporationToSugar. When it fails,
                ' RelationID keeps the value passed in.
                If sID.Length > 30 And sID.Length < 40 Then
                    RelationID = sID
                    InsertOrUpdateSugarRelation = True
                End If
            Else
                InsertOrUpdateSugarRelation = MakeZeroIfNull(RESTUpdate(sTableName, sID, sFields, "id")) = 1
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "InsertOrUpdateSugarRelation", ex.Message, Erl())
        End Try
    End Function

    Public Function SaveVersionNumberToServer(ByVal iMajor As Integer, iMinor As Integer, iBuild As Integer, iRevision As Integer) As Boolean
        SaveVersionNumberToServer = False

        Try
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SaveVersionNumberToServer", ex.Message, Erl())
        End Try
    End Function

#End Region 'Sync to SugarCRM

End Module
