' Shows a small always-on-top window near the bottom-right screen corner holding a value, masked
' if it is a password; clicking Send Now hides the window and types that value, then Enter, into
' whichever window has focus.
Imports Microsoft.VisualBasic
Public Class frmSendLoginInfo
    Public Function LoadTheForm(sValue As String, Optional IsAPassword As Boolean = False, Optional sInstructions As String = "", Optional ShowModally As Boolean = False) As Boolean
        Try

            Me.TopMost = True
            ' Only the working area's size is used, not its origin; e.g. height 1040 and form
            ' height 200 give Top 815.
            Me.Top = My.Computer.Screen.WorkingArea.Height - Me.Height - 25
            Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width - 25
            If sInstructions.Trim <> "" Then
                lblInstructions.Text = sInstructions
            End If
            TextBox1.Text = sValue
            If IsAPassword = True Then
                TextBox1.PasswordChar = "*"

            Else
                ' vbNullChar turns masking off so the value shows as plain text.
                TextBox1.PasswordChar = vbNullChar

            End If
            If ShowModally = True Then
                ' ShowDialog blocks until the form closes, so True comes back only afterwards;
                ' Show returns at once.
                Me.ShowDialog()
            Else
                Me.Show()
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    Private Sub cmdSendNow_Click(sender As Object, e As EventArgs) Handles cmdSendNow.Click
        ' Hiding first lets SendKeys reach the window underneath rather than this form.
        Me.Visible = False
        Wait(2)
        My.Computer.Keyboard.SendKeys(SendKeysLiteral(TextBox1.Text))

        My.Computer.Keyboard.SendKeys("{ENTER}")
        Me.Close()


    End Sub

    Private Sub frmSendLoginInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
