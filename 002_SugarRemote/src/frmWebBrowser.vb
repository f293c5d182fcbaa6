' Shows a site in an embedded browser next to a stored address, user name and password, and lets
' the user copy those credentials to the clipboard or type them into the page as keystrokes.
' LoadTheForm must be called first: it fills the text boxes, installs a process-wide certificate
' check and starts navigation. The button handlers then read the same text boxes. The credentials
' group box appears when the mouse moves over the menu button and is hidden by the close and send
' buttons.
Imports System.Net
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates

Public Class frmWebBrowser
    Private MakeMoveTransparent As New TransparentMoveResize_class(Me)

    ''' <summary>
    ''' Accepts a server certificate only when no policy error is reported, so a name mismatch or
    ''' chain error rejects the connection.
    ''' </summary>
    Function ValidateCertificate(ByVal sender As Object, ByVal certificate As X509Certificate, ByVal chain As X509Chain, ByVal sslPolicyErrors As SslPolicyErrors) As Boolean
        Return sslPolicyErrors = SslPolicyErrors.None
    End Function
    Private Sub frmWebBrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Function LoadTheForm(ByVal sSiteName As String, ByVal sAddress As String, ByVal sUser As String, ByVal sPassword As String) As Boolean
        ''Instructed here: https://www.codeproject.com/Questions/456836/ssl-3-0-webbrowser-in-vb-net
        Dim bResults As Boolean = False
        Try

            ' Sets the callback on ServicePointManager for the whole process, not just this form,
            ' and each call replaces the previous callback.
            ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate

            Me.Show()
            Me.txtConnectedTo.Text = sSiteName
            Me.Text = sSiteName
            Me.txtAddress.Text = sAddress
            Me.txtUser.Text = sUser
            Me.txtPassword.Text = sPassword
            ' SystemDefault leaves the choice of TLS version to the operating system, and it also
            ' applies process-wide.
            System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.SystemDefault
            Me.WebBrowser1.Navigate(Me.txtAddress.Text)
            ' Navigate returns before the page loads, so True means navigation started without an
            ' exception, not that the site answered.
            bResults = True

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
        Return bResults
    End Function

    Private Sub cmdCopyPassword_Click(sender As Object, e As EventArgs) Handles cmdCopyPassword.Click
        Try
            Dim Data As New DataObject
            ' Passing True to SetDataObject keeps the text on the clipboard after the application
            ' exits.
            Data.SetData(DataFormats.Text, True, txtPassword.Text)
            Clipboard.SetDataObject(Data, True)

        Catch ex As Exception
            ' Failures only reach debug output, so the user gets no message.
            Debug.Print(ex.Message)

        End Try
    End Sub

    Private Sub cmdCopyUser_Click(sender As Object, e As EventArgs) Handles cmdCopyUser.Click
        Try
            Dim Data As New DataObject
            Data.SetData(DataFormats.Text, True, txtUser.Text)
            Clipboard.SetDataObject(Data, True)
        Catch ex As Exception
            Debug.Print(ex.Message)

        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Try
            GroupBox1.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdSendUser_Click(sender As Object, e As EventArgs) Handles cmdSendUser.Click
        Try
            ' Hides the group box and focuses the browser so the keystrokes land in the page. The
            ' sequence is user, Tab, password, Enter, which expects the focused field to be the
            ' user box with the password next in tab order.
            GroupBox1.Visible = False
            WebBrowser1.Focus()
            Wait(2)
            My.Computer.Keyboard.SendKeys(SendKeysLiteral(txtUser.Text))
            My.Computer.Keyboard.SendKeys(vbTab)
            My.Computer.Keyboard.SendKeys(SendKeysLiteral(txtPassword.Text))
            My.Computer.Keyboard.SendKeys(vbCr)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdSendPassword_Click(sender As Object, e As EventArgs) Handles cmdSendPassword.Click
        Try
            GroupBox1.Visible = False
            ' There is no Focus call here, so the keys go to whatever control holds focus.
            My.Computer.Keyboard.SendKeys(SendKeysLiteral(txtPassword.Text))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdShowMenu_Click(sender As Object, e As EventArgs) Handles cmdShowMenu.Click

    End Sub

    Private Sub cmdShowMenu_MouseMove(sender As Object, e As MouseEventArgs) Handles cmdShowMenu.MouseMove
        ' The menu opens on hover, because the click handler is empty.
        GroupBox1.Visible = True
    End Sub

    Private Sub cmdGo_Click(sender As Object, e As EventArgs) Handles cmdGo.Click
        Try
            WebBrowser1.Navigate(txtAddress.Text)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub

    Private Sub WebBrowser1_Navigating(sender As Object, e As WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating

    End Sub
End Class
