''' <summary>
''' Drives an embedded web browser to look up the model for a typed serial number on a vendor
''' support site, signing in first when needed. cmdCheck_Click checks the current address, calls
''' LogOnNetGear if the page is not already a signed-in one, then opens the lookup page, fills in
''' the serial number and reads the model back. SetStatus shows progress in a group box while each
''' step waits. Closing the form first signs out, using mbOkToClose so that the repeated Close call
''' can pass.
''' </summary>
Public Class frmTools

    Private Sub SetStatus(bShow As Boolean, sText As String)
        Try

            ' Hiding the group box also hides the label, so callers pass an empty text when they
            ' hide it.
            GroupBoxNetgearStatus.Visible = bShow
            lblNetgearStatus.Text = sText

            ' Redraw now so the message appears while the calling handler is still busy waiting on
            ' the browser.
            Me.Refresh()

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SetStatus", ex.Message, Erl())
        End Try
    End Sub

    Private msModuleName As String = "frmTools"
    Private Sub WebBrowserNetgear_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowserNetgear.DocumentCompleted
        Try
            ' Tag holds the address of the last fully loaded page and is cleared in
            ' WebBrowserNetgear_Navigating, so it stays empty while a load is in progress.
            WebBrowserNetgear.Tag = WebBrowserNetgear.Url.ToString
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "WebBrowserNetgear_DocumentCompleted", ex.Message, Erl())
        End Try

    End Sub

    Private Sub WebBrowserNetgear_Navigating(sender As Object, e As WebBrowserNavigatingEventArgs) Handles WebBrowserNetgear.Navigating
        Try
            WebBrowserNetgear.Tag = ""
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "WebBrowserNetgear_Navigating", ex.Message, Erl())
        End Try
    End Sub

    Private Sub cmdCheck_Click(sender As Object, e As EventArgs) Handles cmdCheck.Click
        Try
            Dim bOk As Boolean = False

            Dim sCurrentUrl As String = WebBrowserNetgear.Url.ToString

            ' The upper-cased address is matched against three markers that show a signed-in page.
            ' For example, an address containing "main.aspx" sets bOk without signing in again.
            If sCurrentUrl.ToUpper.Contains("RMA_CHECK") Or
                sCurrentUrl.ToUpper.Contains("MYSUPPORT") Or
                sCurrentUrl.ToUpper.Contains("MAIN.ASPX") Then

                bOk = True
            Else
                If LogOnNetGear() Then bOk = True
            End If

            If bOk Then

                SetStatus(True, "Navigating to the proper page...")
                WebBrowserNetgear.Navigate("https://my.netgear.com/myNETGEAR/powershiftRMA.asp?p=Powershift%20RMA")

                If WaitForPageToComplete(WebBrowserNetgear, "RMA_check", False, 30) Then

                    SetStatus(True, "Inputting info and awaiting result...")

                    ' The serial number goes into the second input element on the page (index 1),
                    ' and its onchange handler is run so the page reacts to the new value.
                    WebBrowserNetgear.Document.GetElementsByTagName("input").Item(1).SetAttribute("value", txtSerialNumber.Text)
                    WebBrowserNetgear.Document.GetElementsByTagName("input").Item(1).InvokeMember("onchange")

                    Wait(0)

                    SetStatus(True, "Extracting result...")
                    ' The found model is taken from the value of the first select element after
                    ' the page has reacted to the change.
                    txtFoundModel.Text = WebBrowserNetgear.Document.GetElementsByTagName("select").Item(0).GetAttribute("value")
                    SetStatus(False, "")
                Else
                    SetStatus(True, "Failed to navigate to RMA page.")
                End If

            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdCheck_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Function LogOnNetGear() As Boolean
        Dim bOk As Boolean = False

        Try
            SetStatus(True, "Navigating to the login page...")
            WebBrowserNetgear.Navigate("https://my.netgear.com/registration/login.aspx")

            ' Credentials are entered only if the login page loads. Otherwise bOk stays False and
            ' the caller skips the lookup.
            If WaitForPageToComplete(WebBrowserNetgear, "login.aspx", False, 30) Then

                SetStatus(True, "Entering credentials...")
                WebBrowserNetgear.Document.GetElementById("ContentPlaceHolder1_txtEmail").SetAttribute("value", "service.user@example.com")
                WebBrowserNetgear.Document.GetElementById("ContentPlaceHolder1_txtPassword").SetAttribute("value", "<password>")

                WebBrowserNetgear.Document.GetElementById("ContentPlaceHolder1_btnLogin").InvokeMember("click")

                ' The sign-in counts as successful only when the browser then reaches an address
                ' with "main.aspx".
                If WaitForPageToComplete(WebBrowserNetgear, "main.aspx", False, 30) Then
                    SetStatus(True, "Credentials accepted.")
                    bOk = True
                Else
                    SetStatus(True, "Failed to login.")
                End If

            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LogOnNetGear", ex.Message, Erl())
        End Try
        Return bOk
    End Function

    Dim MakeMoveTransparent As New TransparentMoveResize_class(Me)
    ''' <summary>
    ''' Set True only by a finished sign-out or by cmdForceClose_Click. Any other close attempt is
    ''' cancelled and runs the sign-out first.
    ''' </summary>
    Dim mbOkToClose = False
    Private Sub frmTools_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If mbOkToClose Then Return

            If WebBrowserNetgear.Url.ToString.Contains("netgear.com") Then
                SetStatus(True, "Logging off Netgear")
                ' The first close is cancelled. After the sign-out page returns to login.aspx, the
                ' flag is set and Close is called again, which then returns at the flag check. If
                ' the wait fails, the form stays open until force-closed.
                e.Cancel = True
                WebBrowserNetgear.Navigate("https://my.netgear.com/mynetgear/portal/logout.aspx")

                If WaitForPageToComplete(WebBrowserNetgear, "login.aspx", False, 30) Then
                    SetStatus(False, "")
                    mbOkToClose = True
                    Me.Close()
                End If
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmTools_FormClosing", ex.Message, Erl())
        End Try
    End Sub

    Private Sub frmTools_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdForceClose_Click(sender As Object, e As EventArgs) Handles cmdForceClose.Click
        Try

            ' Sets the flag before Close so FormClosing returns at once without signing out.
            mbOkToClose = True
            Me.Close()

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdForceClose_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub txtSerialNumber_TextChanged(sender As Object, e As EventArgs) Handles txtSerialNumber.TextChanged
        Try

            ' Check is enabled only when the serial number has text other than spaces.
            cmdCheck.Enabled = (txtSerialNumber.Text.Trim <> "")

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "txtSerialNumber_TextChanged", ex.Message, Erl())
        End Try
    End Sub

End Class
