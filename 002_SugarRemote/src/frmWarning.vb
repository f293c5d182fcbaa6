''' <summary>
''' Shows a notice that the program must close for maintenance, then closes itself when OK is
''' clicked or after a countdown of timer ticks.
''' </summary>
Public Class frmWarning

    Dim miSecondsLeft As Integer = 30
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        'max time of set value is 30 seconds.

        miSecondsLeft = miSecondsLeft - 1

        cmdOK.Text = "OK, " & miSecondsLeft

        ' The counter starts at 30, so the form closes on the 30th tick, when the button reads
        ' "OK, 0".
        If miSecondsLeft < 1 Then

            Close()

        End If

    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Close()
    End Sub

    Private Sub frmWarning_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Label1.Text = "Sorry, " & My.Application.Info.AssemblyName & " must close for maintenance."

    End Sub
End Class
