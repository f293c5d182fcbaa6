''' <summary>
''' Holds a user name and password and types them as keystrokes into whatever window takes focus
''' once this form hides itself. A caller fills the form through LoadTheForm, which shows it near
''' the lower-right corner of the working area. The send buttons pass the text through
''' SendKeysLiteral before sending it. Each send path hides the form, waits, sends and then shows
''' the form again, in its Catch block too, so a failed send does not leave the form hidden.
''' </summary>
Public Class frmCredentials

    Dim MakeMoveTransparent As New TransparentMoveResize_class(Me)

    Private Sub frmCredentials_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtLog.Text = txtLog.Text & "Load" & vbNewLine
    End Sub

    Public Function LoadTheForm(ByVal suser As String, ByVal sPassword As String, Optional ByVal EnableMasterSend As Boolean = True) As Boolean

        Try
            Me.Show()
            ' The form is placed 25 pixels in from the bottom-right corner of the working area;
            ' for example, a form 200 high on a working area 1040 high gets Top 815.
            Me.Top = My.Computer.Screen.WorkingArea.Height - Me.Height - 25
            Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width - 25
            Me.txtUser.Text = suser
            Me.txtPassword.Text = sPassword
            Me.cmdSendAll.Enabled = EnableMasterSend
            LoadTheForm = True
        Catch ex As Exception
            Debug.Print(ex.Message)
            ' Errors are not passed to the caller: they go only to debug output, and the caller
            ' sees False.
            LoadTheForm = False
        End Try

    End Function

    Private Sub SenMyKeys(ByVal sText As String)
        Try
            ' While the form is hidden it cannot take the keystrokes, so they go to the window
            ' underneath.
            Me.Visible = False
            Wait(0)
            My.Computer.Keyboard.SendKeys(SendKeysLiteral(sText))
            Me.Visible = True
        Catch ex As Exception
            Me.Visible = True
            Debug.Print(ex.Message)
        End Try
    End Sub

    Private Sub cmdSendUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendUser.Click
        Try
            Wait(2)
            SenMyKeys(Me.txtUser.Text)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    Private Sub cmdSendPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendPassword.Click
        Try
            Wait(2)
            SenMyKeys(Me.txtPassword.Text)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    Private Sub cmdSendAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendAll.Click
        Try
            Me.Visible = False
            Wait(4)
            ' Blank or whitespace-only fields are skipped, but a filled field is sent untrimmed.
            ' With both fields filled, the order is user, Tab, password, Enter.
            If Me.txtUser.Text.Trim <> "" Then
                My.Computer.Keyboard.SendKeys(SendKeysLiteral(Me.txtUser.Text))
                Wait(1)
                My.Computer.Keyboard.SendKeys(vbTab)
                Wait(1)
            End If
            If Me.txtPassword.Text.Trim <> "" Then
                My.Computer.Keyboard.SendKeys(SendKeysLiteral(Me.txtPassword.Text))
                Wait(1)
                My.Computer.Keyboard.SendKeys(vbCr)
                Wait(1)
            End If
            Me.Visible = True
        Catch ex As Exception
            Me.Visible = True
            Debug.Print(ex.Message)
        End Try
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.DoubleClick
        ' Toggles masking: an unset PasswordChar becomes an asterisk, and any set character is
        ' cleared, which shows the password in plain text.
        If Me.txtPassword.PasswordChar = Nothing Then
            Me.txtPassword.PasswordChar = "*"
        Else
            Me.txtPassword.PasswordChar = Nothing
        End If
    End Sub
End Class
