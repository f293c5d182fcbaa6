''' <summary>
''' Gathers the details for a shortcut that reopens an RDP connection, then creates that shortcut.
''' LoadTheForm fills the fields from the calling frmRDP and shows this form modally. The create
''' button validates the fields, remembers the folder and builds the shortcut. It also sets mbOK, so
''' LoadTheForm returns True only when a shortcut was made. Cancel, closing the window or any
''' failure leaves mbOK False.
''' </summary>
Public Class frmSaveShortcut
    Private msModuleName As String = "frmSaveShortcut"
    ''' <summary>
    ''' Set by the button handlers and read by LoadTheForm once ShowDialog returns.
    ''' </summary>
    Private mbOK As Boolean = False
    ''' <summary>
    ''' Each box that is blank after trimming turns pink and adds to the count; filled boxes go back
    ''' to the normal colour. All four boxes are required, so an empty arguments string also blocks
    ''' creation. An exception returns False.
    ''' </summary>
    Private Function ValidateControls() As Boolean
        Dim bRetVal As Boolean = False
        Try
            Dim iCount As Int32 = 0

            If txtFolderToSaveShortcut.Text.Trim = "" Then
                iCount += 1
                txtFolderToSaveShortcut.BackColor = Color.LightPink
            Else
                txtFolderToSaveShortcut.BackColor = SystemColors.Window
            End If

            If txtNameOfShortcut.Text.Trim = "" Then
                iCount += 1
                txtNameOfShortcut.BackColor = Color.LightPink
            Else
                txtNameOfShortcut.BackColor = SystemColors.Window
            End If

            If txtPathOfExe.Text.Trim = "" Then
                iCount += 1
                txtPathOfExe.BackColor = Color.LightPink
            Else
                txtPathOfExe.BackColor = SystemColors.Window
            End If

            If txtArguments.Text.Trim = "" Then
                iCount += 1
                txtArguments.BackColor = Color.LightPink
            Else
                txtArguments.BackColor = SystemColors.Window
            End If

            ' Every check runs, so two blank boxes are both highlighted at once; iCount is then 2
            ' and the result is False.
            If iCount = 0 Then
                bRetVal = True
            End If


        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ValidateControls", ex.Message, Erl)
        End Try

        Return bRetVal

    End Function

    Private Sub frmSaveShortcut_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Function LoadTheForm(ByRef CallingForm As Form) As Boolean
        Dim bRetVal As Boolean = False
        Try
            ' Resets the flag so a success from an earlier showing of the form is not reported
            ' again.
            mbOK = False
            txtFolderToSaveShortcut.Text = GetSetting(My.Application.Info.AssemblyName, "Settings", "LastFolder", "")
            ' The caller must be a frmRDP; any other form fails the cast, is logged, and the
            ' method returns False.
            Dim MyRDP As frmRDP = CallingForm
            ' The underscored name is used only in the description text.
            Dim sCleanHostName As String = MyRDP.txtConnectedTo.Text.Replace(" ", "_")
            ' The four arguments frmRDP reads: site, address, user and encrypted password, separated
            ' by single spaces, with "♥" for the spaces inside each; for example "My Server" becomes "My♥Server".
            txtArguments.Text = MyRDP.txtConnectedTo.Text.Replace(" ", "♥") & " " & MyRDP.txtAddress.Text.Replace(" ", "♥") & " " & MyRDP.txtUser.Text.Replace(" ", "♥") & " " & EncryptString(MyRDP.txtPassword.Text.Replace(" ", "♥"))
            txtDescription.Text = "Use RDP to connect to " & sCleanHostName
            txtHotKey.Text = ""
            txtIconLocation.Text = gsPathOfRdp_exe
            txtNameOfShortcut.Text = MyRDP.txtConnectedTo.Text

            txtPathOfExe.Text = gsPathOfRdp_exe

            ' Blocks until Close is called, so mbOK holds this session's outcome.
            Me.ShowDialog(CallingForm)
            bRetVal = mbOK
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl)
        End Try

        Return bRetVal
    End Function

    Private Sub cmdCreateShortCut_Click(sender As Object, e As EventArgs) Handles cmdCreateShortCut.Click
        Try
            If ValidateControls() Then

                ' The folder is saved before the shortcut is created. If creation throws, the
                ' folder is still remembered, mbOK stays False and the form stays open.
                SaveSetting(My.Application.Info.AssemblyName, "Settings", "LastFolder", txtFolderToSaveShortcut.Text)

                CreateIconShortcut(txtFolderToSaveShortcut.Text, txtNameOfShortcut.Text, txtArguments.Text, txtDescription.Text, txtPathOfExe.Text)

                mbOK = True
                Me.Close()
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdCreateShortCut_Click", ex.Message, Erl)
        End Try
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        mbOK = False
        Me.Close()
    End Sub

    Private Sub cmdFolderToSaveShortcut_Click(sender As Object, e As EventArgs) Handles cmdFolderToSaveShortcut.Click
        BrowseMyFile(txtFolderToSaveShortcut.Text, "")
    End Sub

    Private Sub cmdPathOfExe_Click(sender As Object, e As EventArgs) Handles cmdPathOfExe.Click
        BrowseMyFile(txtPathOfExe.Text, "")
    End Sub

    Private Sub cmdIconLocation_Click(sender As Object, e As EventArgs) Handles cmdIconLocation.Click
        BrowseMyFile(txtIconLocation.Text, "")
    End Sub
End Class
