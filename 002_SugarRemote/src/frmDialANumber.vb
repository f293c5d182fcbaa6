''' <summary>
''' Lets the user type a phone number and dial it through DialMyNumberFromAnyWhere, closing the form
''' only when that call returns True.
''' </summary>
Public Class frmDialANumber

    Private msModuleName As String = "frmDialANumber"

    Private Sub frmDialANumber_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtNumber.Text = ""
    End Sub

    ' An empty number is refused: Dial stays disabled until something other than spaces is typed.
    Private Sub txtNumber_TextChanged(sender As Object, e As EventArgs) Handles txtNumber.TextChanged
        cmdDial.Enabled = (txtNumber.Text.Trim <> "")
    End Sub

    Private Sub cmdDial_Click(sender As Object, e As EventArgs) Handles cmdDial.Click
        Try
            ' The same trimmed number fills both of the first two arguments. On a False result the
            ' form stays open so the number can be corrected.
            If DialMyNumberFromAnyWhere(txtNumber.Text.Trim, txtNumber.Text.Trim, False, "", "NULL", False) Then
                Me.Close()
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdDial_Click", ex.Message, Erl)
        End Try
    End Sub

End Class
