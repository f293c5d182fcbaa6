Imports System.Net
Imports System.Text

Module modPhone

    Private msModuleName As String = "modPhone"

    ''' <summary>
    ''' Dials sNumber as the DialAs file says (asked for and stored the first time, or when
    ''' bAskAgain is True), on the desk phone when gbUseFortinetPhone is set, else on the softphone,
    ''' and records the call in `calls`. When bHasExtension is True the ",,,extension" part is kept
    ''' out of the DialAs entry and added after it, so it is not added twice. Returns True when
    ''' the dial was sent.
    ''' </summary>
    Public Function DialMyNumberFromAnyWhere(ByVal sName As String, ByVal sNumber As String, ByVal bHasExtension As Boolean, ByVal sAccountID As String, ByVal sContactID As String, ByVal bAskAgain As Boolean) As Boolean
        Dim bResult As Boolean = False
        Try
            Dim sKey As String = sNumber
            Dim sExtension As String = ""
            If bHasExtension AndAlso sNumber.Contains(",,,") Then
                sKey = sNumber.Substring(0, sNumber.IndexOf(",,,"))
                sExtension = sNumber.Substring(sNumber.IndexOf(",,,"))
            End If

            Dim sDialAs As String = LookUpNumber(sKey)
            If sDialAs = "" OrElse bAskAgain Then
                Dim bKnown As Boolean = (sDialAs <> "")
                ' e.g. prefix 9 and 450-555-1234 is offered as 94505551234
                sDialAs = InputBox("Dial " & sKey & " as:", "Dial " & sName, gsPhonePrefix & New String(sKey.Where(Function(c) Char.IsDigit(c)).ToArray())).Trim
                If sDialAs = "" Then Return False
                If bKnown Then
                    ModifyNumberToDialAsFile(sKey, sDialAs)
                Else
                    AddNumberToDialAsFile(sKey, sDialAs)
                End If
            End If

            Dim sDialString As String = sDialAs & sExtension
            If gbUseFortinetPhone Then
                Using MyWC As New WebClient
                    MyWC.Headers(HttpRequestHeader.Authorization) = "Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(gsPhoneUserName & ":" & gsPhonePassword))
                    MyWC.DownloadString("http://" & ReturnProperIP() & "/cgi-bin/ConfigManApp.com?Id=34&Command=1&Number=" & Uri.EscapeDataString(sDialString) & "&Account=0")
                End Using
            Else
                Process.Start(gsSoftPhonePath, sDialString)
                ActivateMyProcess(gsSoftPhoneProcessName)
            End If
            bResult = True

            Dim NamesAndValues As New Specialized.NameValueCollection
            NamesAndValues.Add("id", Guid.NewGuid.ToString)
            NamesAndValues.Add("name", sName)
            NamesAndValues.Add("phone_number", sNumber)
            NamesAndValues.Add("parent_id", sAccountID)
            If sContactID <> "NULL" Then NamesAndValues.Add("contact_id", sContactID)
            NamesAndValues.Add("assigned_user_id", gsUserID)
            NamesAndValues.Add("date_start", Date.UtcNow.ToString("yyyy-MM-dd HH:mm:ss"))
            RESTInsert("`sugarcrm`.`calls`", NamesAndValues)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DialMyNumberFromAnyWhere", ex.Message, Erl)
        End Try
        Return bResult
    End Function

    ''' <summary>
    ''' Dials the selected contact's account number with the contact's extension (column 10), as
    ''' frmRemote's DialUsingAccount does.
    ''' </summary>
    Public Sub DialPhoneFromContactList(ByRef MyList As ListView, ByVal bAskAgain As Boolean)
        Try
            If MyList.SelectedItems.Count > 0 Then
                Dim sContactID As String = MyList.SelectedItems(0).Text
                Dim sAccountID As String = AccountIDFromContactID(sContactID)
                Dim dt As DataTable = RESTBigGet("SELECT `phone_office` FROM `sugarcrm`.`accounts` WHERE (`id` = '" & SqlText(sAccountID) & "');")
                Dim sExtension As String = MyList.SelectedItems(0).SubItems(10).Text
                Dim sDialString As String = dt.Rows(0).Item("phone_office").ToString & IIf(sExtension.Trim() <> "", ",,," & sExtension, "")
                DialMyNumberFromAnyWhere(MyList.SelectedItems(0).SubItems(2).Text & ", " & MyList.SelectedItems(0).SubItems(3).Text, sDialString, (sExtension.Trim() <> ""), sAccountID, sContactID, bAskAgain)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DialPhoneFromContactList", ex.Message, Erl)
        End Try
    End Sub

End Module
