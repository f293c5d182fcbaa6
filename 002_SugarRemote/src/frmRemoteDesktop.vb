''' <summary>
''' Hosts a remote desktop control (rdp) and connects it to a given address, user and password.
''' LoadTheForm is the entry point: it shows the form, fills the password box and hands off to
''' TryToConnect, which retries the connection. A hidden group box is the session menu, offering
''' full screen, disconnect and password copy. Hovering over a button kept centred on the form
''' reveals it, and it is shown again whenever the session disconnects. Timer1 and bGoingUp animate
''' a loading bar back and forth while connecting.
''' </summary>
Public Class frmRemoteDesktop
    Private MakeMoveTransparent As New TransparentMoveResize_class(Me)
    ''' <summary>
    ''' Direction of the loading bar sweep, starting upward.
    ''' </summary>
    Private bGoingUp As Boolean = True

    Public Function LoadTheForm(ByVal sSiteName As String, ByVal sAddress As String, ByVal sUser As String, ByVal sPassword As String) As Boolean

        Dim secured As MSTSCLib.IMsTscNonScriptable

        ' Any failing step is printed to debug output and execution resumes at the next statement,
        ' so the function still reaches the True assignment.
        On Error GoTo Err_Handler

        Me.Show()
        txtConnectedTo.Text = sSiteName
        Me.Text = sSiteName
        txtPassword.Text = sPassword

        ' The password is later set through this non-scriptable interface rather than through rdp
        ' itself.
        secured = rdp.GetOcx

        ' The control is sized to 1024 by 768 before the connection attempt.
        rdp.Height = 768
        rdp.Width = 1024

        TryToConnect(sAddress, sUser, sPassword, secured)

        If gbRdpClipboardAccess Then
            Beep()
            Wait(1)
            ' After a beep and a one-second pause, an Alt+N keystroke goes to whichever window has
            ' focus.
            My.Computer.Keyboard.SendKeys("%{N}")


        End If

        LoadTheForm = True
        Exit Function

Err_Handler:
        Debug.Print(Err.Description)
        Resume Next
        Return False


    End Function
    ''' <summary>
    ''' Retries until Connect returns without throwing, pausing with Wait(2) before every attempt,
    ''' and gives up with False after MaxTry attempts.
    ''' </summary>
    Private Function TryToConnect(ByVal sAddress As String, ByVal sUser As String, ByVal sPassword As String, ByRef secured As MSTSCLib.IMsTscNonScriptable) As Boolean
        Dim bConnect As Boolean = False
        Const MaxTry As Integer = 10
        Dim iTry As Integer = 0

        Do Until bConnect = True Or iTry >= MaxTry
            iTry += 1
            Try
                Wait(2)
                rdp.Server = sAddress
                ' Every attempt rewrites all settings and sends an empty domain.
                rdp.Domain = ""
                rdp.UserName = sUser
                secured.ClearTextPassword = sPassword
                rdp.Connect()
                TryToConnect = True
                Exit Do
            Catch ex As Exception
                ' A failed attempt is logged with the time of day, and the loop tries again.
                Debug.Print(Now.TimeOfDay.ToString + ": " + ex.Message)
            End Try
        Loop
    End Function

    Private Sub frmRemoteDesktop_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Example: a form 1024 wide and a button 80 wide give 512 - 40 = 472.
        Dim x As Integer = Me.Width / 2 - cmdShowMenu.Width / 2

        cmdShowMenu.Left = x
        ' The menu group box sits exactly where the button is.
        GroupBox1.Location = cmdShowMenu.Location

    End Sub

    Private Sub frmRemoteDesktop_Load(sender As Object, e As EventArgs) Handles Me.Load

        ToolTipCopy.SetToolTip(cmdCopy, "Copy password to clipboard")
    End Sub

    Private Sub cmdShowMenu_MouseHover(sender As Object, e As EventArgs) Handles cmdShowMenu.MouseHover
        GroupBox1.Visible = True
    End Sub

    Private Sub cmdResetResolution_Click(sender As Object, e As EventArgs) Handles cmdResetResolution.Click

        rdp.FullScreen = True
        GroupBox1.Visible = False


    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub rdp_OnConnected(sender As Object, e As EventArgs)



        ' Stops the loading animation and shows the connected server, domain and user.
        Timer1.Enabled = False
        ProgressBarLoading.Visible = False

        txtAddress.Text = rdp.Server
        txtDomain.Text = rdp.Domain
        txtUser.Text = rdp.UserName


    End Sub

    Private Sub rdp_OnConnecting(sender As Object, e As EventArgs)
        Timer1.Enabled = True
        ProgressBarLoading.Visible = True

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If bGoingUp Then
            ' With Minimum 0 and Maximum 100, a value of 100 while rising flips direction and
            ' steps to 99.
            If ProgressBarLoading.Value >= ProgressBarLoading.Maximum Then
                bGoingUp = False
                ProgressBarLoading.Value = ProgressBarLoading.Value - 1
            Else
                ProgressBarLoading.Value = ProgressBarLoading.Value + 1
            End If
        Else
            If ProgressBarLoading.Value <= ProgressBarLoading.Minimum Then
                bGoingUp = True
                ProgressBarLoading.Value = ProgressBarLoading.Value + 1
            Else
                ProgressBarLoading.Value = ProgressBarLoading.Value - 1
            End If
        End If
    End Sub

    Private Sub rdp_OnDisconnected(sender As Object, e As AxMSTSCLib.IMsTscAxEvents_OnDisconnectedEvent)
        Me.Close()
    End Sub

    Private Sub rdp_OnLeaveFullScreenMode(sender As Object, e As EventArgs)
        ' Focus returns to the session so keystrokes reach the remote desktop.
        rdp.Focus()

    End Sub

    Private Sub lblPassword_DoubleClick(sender As Object, e As EventArgs) Handles lblPassword.DoubleClick

        ShowOrHidePassword(txtPassword)

    End Sub

    Private Sub cmdCloseDialog_Click(sender As Object, e As EventArgs) Handles cmdCloseDialog.Click
        GroupBox1.Visible = False
        rdp.Focus()
    End Sub
    Private Sub cmdDisconnect_Click(sender As Object, e As EventArgs) Handles cmdDisconnect.Click
        rdp.Disconnect()
    End Sub

    Private Sub cmdProperties_Click(sender As Object, e As EventArgs)
        Call rdp.ShowPropertyPages()
    End Sub
    Private Sub cmdStatus_Click(sender As Object, e As EventArgs)
        Call rdp.InvokeEditMode()
    End Sub

    Private Sub cmdCopy_Click(sender As Object, e As EventArgs) Handles cmdCopy.Click

        Try
            Dim dataObj As New DataObject
            ' Storing with autoConvert True lets other text formats be read from the same data.
            dataObj.SetData(DataFormats.Text, True, txtPassword.Text)
            ' Passing True keeps the password on the clipboard after this application exits.
            Clipboard.SetDataObject(dataObj, True)
            ' Hides the menu and refocuses the session after copying.
            cmdCloseDialog_Click(Nothing, Nothing)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try


        Return
    End Sub

    Private Sub lblPassword_Click(sender As Object, e As EventArgs) Handles lblPassword.Click

    End Sub

    Private Sub rdp_OnConnecting_1(sender As Object, e As EventArgs) Handles rdp.OnConnecting
        GroupBox1.Visible = False

    End Sub

    Private Sub rdp_OnDisconnected1(sender As Object, e As AxMSTSCLib.IMsTscAxEvents_OnDisconnectedEvent) Handles rdp.OnDisconnected
        ' On disconnect, the menu is shown again so the user can act.
        GroupBox1.Visible = True
    End Sub
End Class
