''' <summary>
''' Modal logon dialog. LoadTheForm fills in the last user name and returns mbLoggedIn, which
''' cmdLogin_Click sets only after LogonToSugar succeeds. The typed credentials are put into the
''' global Sugar user and password before that call.
''' </summary>
Public Class frmLogin

    Private msModuleName As String = "frmLogin"
    Private mbLoggedIn As Boolean = False

    ''' <summary>
    ''' Asks for the SugarCRM user and password until the logon works (True) or the user cancels (False).
    ''' </summary>
    Public Function LoadTheForm(ByRef CallingForm As Form) As Boolean
        ' Reset first so that reopening the dialog can never return an earlier True.
        mbLoggedIn = False
        Try
            txtUserName.Text = gsUserName
            txtPassword.Text = ""
            lblStatus.Text = ""
            Me.ShowDialog()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl())
        End Try
        Return mbLoggedIn
    End Function

    Private Sub frmLogin_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' When a user name is already filled in, the cursor goes straight to the password.
        If txtUserName.Text = "" Then txtUserName.Focus() Else txtPassword.Focus()
    End Sub

    Private Sub cmdLogin_Click(sender As Object, e As EventArgs) Handles cmdLogin.Click
        Try
            MouseWait(Me)
            gsSugarUserName = txtUserName.Text.Trim
            gsSugarPassword = txtPassword.Text
            If LogonToSugar(lblStatus) Then
                ' gsUserName changes only on a successful logon, so the next dialog fills in the
                ' last name that worked.
                gsUserName = gsSugarUserName
                mbLoggedIn = True
                Me.Close()
            Else
                'LogonToSugar wrote why on lblStatus; let the user try again
                txtPassword.SelectAll()
                txtPassword.Focus()
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdLogin_Click", ex.Message, Erl())
        Finally
            ' The normal cursor comes back in every case, including a failed logon or an
            ' exception.
            MouseGo(Me)
        End Try
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        mbLoggedIn = False
        Me.Close()
    End Sub

End Class
