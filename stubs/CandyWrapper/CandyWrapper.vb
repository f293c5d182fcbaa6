' Stand-in for the CandyWrapper library's SugarCRM SOAP sign-in (class CandyWrapper.CandyWrapper).
' setURL checks that the SOAP URL answers; doLogin checks users.user_name and users.user_hash
' (MD5 of the password) through the REST stand-in beside the SOAP URL (rest/bigget.php).
Imports System.Net
Imports System.Text
Imports System.Security.Cryptography

Namespace CandyWrapper
    Public Class CandyWrapper
        Private msModuleName As String = "CandyWrapper"
        Private msURL As String = ""
        Private moSessions As New Dictionary(Of String, String)

        ''' <summary>1 when the SOAP URL answers, else 0.</summary>
        Public Function setURL(ByVal sURL As String) As Integer
            Dim iResult As Integer = 0
            Try
                Using MyWC As New WebClient
                    MyWC.DownloadString(sURL)
                End Using
                msURL = sURL
                iResult = 1
            Catch ex As Exception
                Debug.Print(msModuleName & " setURL: " & ex.Message)
            End Try
            Return iResult
        End Function

        ''' <summary>"10" for a bad user or password, "05" when the server can't be asked, else a new session id.</summary>
        Public Function doLogin(ByVal sUserName As String, ByVal sPassword As String, ByVal sVersion As String, ByVal sApplication As String) As String
            Dim sResult As String = "05"
            Try
                Dim sSQL As String = "SELECT id FROM users WHERE user_name = '" & SqlText(sUserName) & "' AND user_hash = '" & SqlText(MD5(sPassword)) & "'"
                Dim reqparm As New Specialized.NameValueCollection
                reqparm.Add("sSelect", sSQL)
                Dim sText As String
                Using MyWC As New WebClient
                    sText = New UTF8Encoding().GetString(MyWC.UploadValues(New Uri(New Uri(msURL), "rest/bigget.php"), "POST", reqparm))
                End Using
                Dim sRows As String() = sText.Split(New String() {"^^%^"}, StringSplitOptions.None)
                If sRows.Length > 1 Then
                    Dim iCol As Integer = Array.IndexOf(sRows(0).Split(New String() {"^%^%"}, StringSplitOptions.None), "id")
                    sResult = Guid.NewGuid.ToString("N")
                    moSessions(sResult) = sRows(1).Split(New String() {"^%^%"}, StringSplitOptions.None)(iCol)
                Else
                    sResult = "10"
                End If
            Catch ex As Exception
                Debug.Print(msModuleName & " doLogin: " & ex.Message)
            End Try
            Return sResult
        End Function

        ''' <summary>The users.id of the user who got this session, "" for an unknown session.</summary>
        Public Function doGetUserID(ByVal sSession As String) As String
            Dim sUserID As String = ""
            moSessions.TryGetValue(sSession, sUserID)
            Return sUserID
        End Function

        Private Function SqlText(ByVal oValue As Object) As String
            Return Convert.ToString(oValue).Replace("\", "\\").Replace("'", "''")
        End Function

        Private Function MD5(ByVal sInput As String) As String
            Dim s As New StringBuilder
            Using x As New MD5CryptoServiceProvider()
                For Each b As Byte In x.ComputeHash(Encoding.UTF8.GetBytes(sInput))
                    s.Append(b.ToString("x2"))
                Next
            End Using
            Return s.ToString()
        End Function
    End Class

    ' frmMain.vb only imports these.
    Public Class clsFileIO
    End Class

    Public Class clsMySQL
    End Class

    Public Class clsWindowSupport
        Public Class TextBoxValidation
        End Class
    End Class
End Namespace
