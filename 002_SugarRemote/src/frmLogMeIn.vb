''' <summary>
''' Drives an embedded web browser through a remote-access web site. It signs into the account page,
''' fills a combo with the computers listed there, opens a connection page for the chosen computer
''' and can fill that computer's login form. LoadTheForm is the entry point: it stores two
''' credential pairs, fills the text boxes, then calls ConnectToAccount and, if that succeeds,
''' ConnectToStation. The page steps depend on order, because each one reads elements by id from
''' whatever document WebBrowser1 holds at that moment. The mbOkToClose flag links the close handler
''' with the force-close and log-out buttons, so a normal close runs a sign-out sequence first.
''' </summary>
Public Class frmLogMeIn
    ''' <summary>
    ''' Credential pair copied into the user fields when chkAccountContact is checked; only
    ''' LoadTheForm sets it.
    ''' </summary>
    Private msAccountUserName As String = ""
    Private msAccountPassword As String = ""
    ''' <summary>
    ''' Pair copied into the user fields when chkAccountContact is unchecked.
    ''' </summary>
    Private msContactUserName As String = ""
    Private msContactPassword As String = ""
    Private msModuleName As String = "frmLogMeIn"
    ''' <summary>
    ''' While False, FormClosing cancels each close and tries to sign out; code sets it True right
    ''' before Me.Close, so the re-entered handler exits at once.
    ''' </summary>
    Private mbOkToClose As Boolean = False

    ''' <summary>
    ''' Returns True unless an exception escapes; a failed ConnectToAccount only skips
    ''' ConnectToStation, and the function still returns True.
    ''' </summary>
    Public Function LoadTheForm(ByVal sAcountName As String, ByVal sAccountPassword As String, ByVal sStationName As String, ByVal sUserPassword As String, Optional ByVal sUserName As String = "", Optional ByVal AccountUserName As String = "", Optional ByVal AccountPassword As String = "") As Boolean
        Try
            msAccountUserName = AccountUserName
            msAccountPassword = AccountPassword
            msContactUserName = sUserName
            msContactPassword = sUserPassword


            ' Sizes the form to cover goActiveScreen's bounds, so it opens on that screen rather
            ' than at the default position.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = goActiveScreen.Bounds.Location
            Me.DesktopBounds = goActiveScreen.Bounds
            Me.Text = "LogMeIn to " & sStationName
            ' Shown before the boxes are filled and before any navigation, so the user sees the
            ' browser while the sign-in runs.
            Me.Show()
            txtAcountName.Text = sAcountName
            txtAcountPassword.Text = sAccountPassword
            txtStationName.Text = sStationName
            chkAccountContact.Checked = False
            ' ConnectToStation reads txtStationName rather than its argument, so the empty string
            ' passed here has no effect.
            If ConnectToAccount() Then
                ConnectToStation("")

            End If
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    Public Function SetValueToWebText(ByRef MyWebBrowser As WebBrowser, ByVal sID As String, ByVal sValue As String) As Boolean
        Try
            ' GetElementById yields Nothing when no element has that id, which lands in the Catch
            ' and returns False instead of throwing.
            MyWebBrowser.Document.GetElementById(sID).SetAttribute("Value", sValue)
            Return True
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return False
        End Try
    End Function
    Private Sub ConnectToPC(ByVal sAcountName As String, ByVal sAccountPassword As String, ByVal sStationName As String, ByVal sUserPassword As String, Optional ByVal sUserName As String = "")
        ' Its result is ignored, so the station step runs even if sign-in failed.
        ConnectToAccount()

        ' ConnectToStation returns True as soon as the navigation is issued, not once the page has
        ' loaded.
        Dim bOkToContinue As Boolean = ConnectToStation(sStationName)

        If bOkToContinue Then
            LogOnAsUser(bOkToContinue, sUserPassword, sUserName)
        Else
            MsgBox("Did not fin Computer ")
        End If

    End Sub

    Private Function ConnectToAccount() As Boolean
        Dim bResult As Boolean = False

        Try

            WebBrowser1.Navigate("https://accounts.logme.in/login.aspx?clusterid=04&returnurl=https%3A%2F%2Fsecure.logmein.com%2Ffederated%2Floginsso.aspx&headerframe=https%3A%2F%2Fsecure.logmein.com%2Ffederated%2Fresources%2Fheaderframe.aspx&productframe=https%3A%2F%2Fsecure.logmein.com%2Fcommon%2Fpages%2Fcls%2Flogin.aspx&lang=en-CA&skin=logmein&regtype=R&trackingproducttype=2&trackinguniqueid=8e43f79b-7961-4862-bc6b-9d7bca8afa83")
            ' Each field access below comes after a wait call, because these element ids exist
            ' only on the page named in the wait.
            Call WaitForPageToComplete(WebBrowser1, "login.aspx?", False)
            WebBrowser1.Document.GetElementById("email").SetAttribute("Value", txtAcountName.Text)
            WebBrowser1.Document.GetElementById("password").SetAttribute("Value", txtAcountPassword.Text)
            ' Submits by clicking the button rather than posting the form, so the page's own click
            ' handling runs.
            WebBrowser1.Document.All.Item("btnSubmit").InvokeMember("click")
            Call WaitForPageToComplete(WebBrowser1, "Central.aspx", False)
            ' The combo is filled from the page reached after login, so this call must follow the
            ' second wait.
            LoadMyCombo()
            bResult = True
        Catch ex As Exception
            Debug.Print(ex.Message)
            bResult = False
        End Try

        Return bResult
    End Function
    Private Function ConnectToStation(Optional ByVal sStationName As String = "") As Boolean
        Dim bResult As Boolean = False
        Try
            Dim sURL As String = ""
            ' The host id comes from txtStationName, which LoadMyCombo and
            ' cboStation_SelectedIndexChanged keep in step with the chosen computer.
            sURL = "https://secure.logmein.com/mycomputers_connect.asp?hostid=" & txtStationName.Text & "&hostpath=/go=r"
            WebBrowser1.Navigate(sURL)

            bResult = True
        Catch ex As Exception
            modErrorHandling.WriteToErrorLog(msModuleName, "ConnectToStation", ex.Message, Erl)

        End Try
        Return bResult
    End Function

    Private Sub LogOnAsUser(ByVal bOkToContinue As Boolean, ByVal sUserPassword As String, Optional ByVal sUserName As String = "")
        If bOkToContinue Then
            ' The ids usr, pwd and loginButton belong to the remote computer's login page;
            ' cmdUserLogin uses the same ids.
            WebBrowser1.Document.GetElementById("usr").SetAttribute("Value", sUserName)
            WebBrowser1.Document.GetElementById("pwd").SetAttribute("Value", sUserPassword)
            WebBrowser1.Document.All.Item("loginButton").InvokeMember("click")
        End If
    End Sub

    Private Sub frmLogMeIn_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' True only when a close has been approved, so re-entering through Me.Close passes
            ' straight through.
            If mbOkToClose Then
                Exit Sub
            Else
                e.Cancel = True
                ' Being on a logged-out or login page means there is no session to end, so the
                ' form closes at once.
                If WebBrowser1.Url.ToString.ToUpper.Contains("LOGGEDOUT") Or WebBrowser1.Url.ToString.ToLower.Contains("login.aspx") Then
                    mbOkToClose = True
                    Me.Close()
                    Exit Sub
                End If
                ' Returns to the central page first, because the logout step is started from
                ' there.
                If Not WebBrowser1.Url.ToString = "https://secure.logmein.com/central/Central.aspx" Then
                    WebBrowser1.Navigate("https://secure.logmein.com/central/Central.aspx")
                    Call WaitForPageToComplete(WebBrowser1, "https://secure.logmein.com/central/Central.aspx", True)
                End If
                WebBrowser1.Navigate("https://accounts.logme.in/logout.aspx?clusterid=03&returnurl=https%3a%2f%2fsecure.logmein.com%2ffederated%2floginsso.aspx&headerframe=https%3a%2f%2fsecure.logmein.com%2ffederated%2fresources%2fheaderframe.aspx&productframe=https%3a%2f%2fsecure.logmein.com%2fcommon%2fpages%2fcls%2flogin.aspx&lang=en-US&skin=logmein&regtype=R&trackingproducttype=2&trackinguniqueid=7e76d1f6-54ed-449a-b1c0-c211ee172595&socialloginenabled=0")
                Call WaitForPageToComplete(WebBrowser1, "loggedout", False)
                ' Still being on the central page means the logout did not take, so the close
                ' stays cancelled without asking.
                If WebBrowser1.Url.ToString = "https://secure.logmein.com/central/Central.aspx" Then
                    'do nothing
                Else
                    ' Otherwise the user confirms; answering No leaves e.Cancel True and the form
                    ' open.
                    If MsgBox("Is the Account Logged Out?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        mbOkToClose = True
                        Me.Close()
                    Else
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    Private Sub frmLogMeIn_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Keeps the force-close button 20 pixels from the right edge, and the browser at fixed
        ' margins of 41 wide and 95 high, as the form resizes.
        cmdForceClose.Left = Me.Width - cmdForceClose.Width - 20
        WebBrowser1.Width = Me.Width - 41
        WebBrowser1.Height = Me.Height - 95
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' Appends each event to frmStatus's text box as a running navigation trace.
        frmStatus.TextBox1.Text = frmStatus.TextBox1.Text & "Completed: " & vbTab & e.Url.ToString & vbNewLine
        ' Tag holds the last completed URL and is cleared on each Navigating, so an empty Tag
        ' means a load is in progress.
        WebBrowser1.Tag = e.Url.ToString
    End Sub

    Private Sub WebBrowser1_DocumentTitleChanged(sender As Object, e As EventArgs) Handles WebBrowser1.DocumentTitleChanged
    End Sub


    Private Sub WebBrowser1_Navigating(sender As Object, e As WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating
        frmStatus.TextBox1.Text = frmStatus.TextBox1.Text & "Navigating: " & vbTab & e.Url.ToString & vbNewLine
        WebBrowser1.Tag = ""
    End Sub

    Private Sub frmLogMeIn_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdLogIn_Click(sender As Object, e As EventArgs) Handles cmdLogIn.Click
        ConnectToAccount()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim sURL As String = ""
        ' Builds the same URL as ConnectToStation, so the connection can be retried by hand.
        sURL = "https://secure.logmein.com/mycomputers_connect.asp?hostid=" & txtStationName.Text & "&hostpath=/go=r"
        WebBrowser1.Navigate(sURL)
    End Sub

    Private Sub cmdSendPassword_Click(sender As Object, e As EventArgs) Handles cmdSendPassword.Click
        Try


            Dim dataObj As DataObject = New DataObject()
            dataObj.SetData(DataFormats.Text, True, txtUserPassword.Text)
            ' The True argument keeps the password on the clipboard after the program exits, so it
            ' can be pasted into the remote session.
            Clipboard.SetDataObject(dataObj, True)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    Private Sub cmdUserLogin_Click(sender As Object, e As EventArgs) Handles cmdUserLogin.Click

        Try

            ' Empty boxes are skipped, leaving whatever the page field already holds.
            If txtUserPassword.Text <> "" Then SetValueToWebText(WebBrowser1, "pwd", txtUserPassword.Text)
            If txtUserName.Text <> "" Then SetValueToWebText(WebBrowser1, "usr", txtUserName.Text)

            WebBrowser1.Document.All.Item("loginButton").InvokeMember("click")
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub
    Private Sub LoadMyCombo()
        ' Any error prints the item count and resumes at the next statement, so one malformed
        ' entry does not stop the loop.
        On Error GoTo L0
        Dim I As Integer = 0
        Dim S As String = ""
        Dim sComputerName As String = ""
        Dim iStart As Integer
        Dim iStop As Integer
        Dim iLen As Integer
        Dim li As Integer = 0

        ' Cleared first, since the list is rebuilt each time the combo drops down.
        cboStation.Items.Clear()

        For li = 0 To WebBrowser1.Document.Window.Frames.Item("IFrameInCenterPanel").Document.GetElementById("target").GetElementsByTagName("li").Count - 1
            I = I + 1
            Dim sComputerID As String = ""

            ' The element id without its first four characters is the computer id, stored as the
            ' item's value.
            sComputerID = WebBrowser1.Document.Window.Frames.Item("IFrameInCenterPanel").Document.GetElementById("target").GetElementsByTagName("li")(li).Id.Substring(4)
            S = WebBrowser1.Document.Window.Frames.Item("IFrameInCenterPanel").Document.GetElementById("target").GetElementsByTagName("li")(li).InnerHtml
            ' The name is the text after the first > that follows "name inliner", up to the next
            ' <. For S = <span class="name inliner">PC1</span>, iStart becomes 28, iStop 31 and
            ' iLen 3, giving PC1.
            iStart = InStr(1, S, "name inliner")
            iStart = InStr(iStart, S, ">") + 1
            iStop = InStr(iStart, S, "<")
            iLen = iStop - iStart
            sComputerName = Mid(S, iStart, iLen)


            cboStation.Items.Add(New ComboBoxItem(sComputerID, sComputerName))

        Next
        ' Reselects the current station so a reload keeps the choice; setting SelectedIndex raises
        ' SelectedIndexChanged, which writes the same id back.
        If txtStationName.Text <> "" Then
            For iCount As Integer = 0 To cboStation.Items.Count - 1
                If cboStation.Items.Item(iCount).value.ToString = txtStationName.Text Then
                    cboStation.SelectedIndex = iCount
                    Exit Sub
                End If
            Next
        End If


        Exit Sub
L0:
        Debug.Print(I & " / " & Err.Description)
        Resume Next
    End Sub

    Private Sub cboStation_DropDown(sender As Object, e As EventArgs) Handles cboStation.DropDown
        Call LoadMyCombo()
    End Sub

    Private Sub cboStation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStation.SelectedIndexChanged
        ' Copies the item's id, not its display name, into txtStationName for the connect URL.
        txtStationName.Text = cboStation.Items.Item(cboStation.SelectedIndex).value.ToString
    End Sub

    Private Sub txtAcountPassword_DoubleClick(sender As Object, e As EventArgs) Handles txtAcountPassword.DoubleClick
        Call ShowOrHidePassword(txtAcountPassword)
    End Sub

    Private Sub txtUserPassword_DoubleClick(sender As Object, e As EventArgs) Handles txtUserPassword.DoubleClick
        Call ShowOrHidePassword(txtUserPassword)
    End Sub

    Private Sub cmdForceClose_Click(sender As Object, e As EventArgs) Handles cmdForceClose.Click
        If MsgBox("Are you sure?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Setting the flag first bypasses the logout sequence in FormClosing.
            mbOkToClose = True
            Me.Close()
        End If
    End Sub

    Private Sub cmdLogOut_Click(sender As Object, e As EventArgs) Handles cmdLogOut.Click
        Try

            ' Uses WebBrowser2, so WebBrowser1's page is left as it is; the flag then lets the
            ' next close go ahead without the logout sequence.
            WebBrowser2.Navigate("https://accounts.logme.in/logout.aspx?clusterid=03&returnurl=https%3a%2f%2fsecure.logmein.com%2ffederated%2floginsso.aspx&headerframe=https%3a%2f%2fsecure.logmein.com%2ffederated%2fresources%2fheaderframe.aspx&productframe=https%3a%2f%2fsecure.logmein.com%2fcommon%2fpages%2fcls%2flogin.aspx&lang=en-US&skin=logmein&regtype=R&trackingproducttype=2&trackinguniqueid=7e76d1f6-54ed-449a-b1c0-c211ee172595&socialloginenabled=0")
            mbOkToClose = True

        Catch ex As Exception
            WriteToLog(Me.Name, "cmdLogOut_Click", ex.Message, 0)

        End Try
    End Sub

    Private Sub chkAccountContact_CheckedChanged(sender As Object, e As EventArgs) Handles chkAccountContact.CheckedChanged
        ' The caption names the source of the credentials now in the user fields.
        If chkAccountContact.Checked Then
            chkAccountContact.Text = "From Account"
            txtUserName.Text = msAccountUserName
            txtUserPassword.Text = msAccountPassword
        Else
            chkAccountContact.Text = "From Contact"
            txtUserName.Text = msContactUserName
            txtUserPassword.Text = msContactPassword
        End If
    End Sub
End Class
