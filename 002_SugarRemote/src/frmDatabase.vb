''' <summary>
''' A modal dialog that asks for a database file path and reports whether a connection was made.
''' LoadTheForm resets bOK, prefills the path from gsDatabasePath and blocks on ShowDialog. Connect
''' sets bOK and closes the form only when ConnectToDatabase returns True for gDB, so closing the
''' dialog any other way returns False.
''' </summary>
Public Class frmDatabase

    Dim bOK As Boolean = False

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Try
            If Me.txtDatabase.Text <> "" Then
                Dim fiCheck As New IO.FileInfo(Me.txtDatabase.Text)
                ' Only an existing file becomes the dialog's starting name.
                If fiCheck.Exists Then
                    Me.OpenFileDialog1.FileName = Me.txtDatabase.Text
                End If

            End If
            If Me.OpenFileDialog1.ShowDialog() = DialogResult.OK AndAlso Me.OpenFileDialog1.FileName <> "" Then
                Me.txtDatabase.Text = Me.OpenFileDialog1.FileName

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConnect.Click
        Try
            ' If the connection fails without an exception, the form stays open so the path can be
            ' edited.
            If modDatabases.ConnectToDatabase(gDB, Me.txtDatabase.Text) = True Then
                bOK = True
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            bOK = False
        End Try
    End Sub

    Public Function LoadTheForm() As Boolean
        Try
            bOK = False
            Me.txtDatabase.Text = gsDatabasePath
            Me.ShowDialog()
            Return bOK
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

    End Function
End Class
