' Hosts a Remote Desktop session in an embedded ActiveX client. On load, four command-line
' arguments (site, address, user, encrypted password) fill the fields and LoadTheForm starts
' TryToConnect. With any other count, the form only shows itself for manual entry. TryToConnect
' reads the text boxes, splits an optional port off the address, applies drive and sizing options,
' sets credentials with every prompt turned off, then calls Connect. The client's connecting,
' connected, disconnected and fatal-error events drive the status label, the wait cursor, the
' Timer1 bouncing progress bar and the GroupBox1 menu, which Timer2 also opens after a one-second
' hover on cmdShowMenu.
#Region "Imports"

Imports System.ComponentModel
Imports System.Linq
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Security
Imports System.Diagnostics
#End Region
Public Class frmRDP
    ''' <summary>
    ''' Counts every TryToConnect call in the form's life and is shown in lblAttempt; it is never
    ''' reset, so failed attempts add up too.
    ''' </summary>
    Dim miAttemptCount As Integer = 0
    Dim MakeMoveTransparent As New TransparentMoveResize_class(Me)
    ''' <summary>
    ''' These four are filled only from command-line arguments; TryToConnect reads the text boxes
    ''' instead, so anything typed there later takes precedence.
    ''' </summary>
    Dim sSiteName As String
    Dim sAddress As String
    Dim sUser As String
    Dim sPassword As String
    Dim msModuleName As String = "frmRDP"
    ''' <summary>
    ''' Direction of the progress bar's back-and-forth sweep in Timer1_Tick; True means the value is
    ''' climbing.
    ''' </summary>
    Dim bGoingUp As Boolean = True  'pbar

    Private Sub frmRDP_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.Text = My.Application.Info.AssemblyName & ", v." & My.Application.Info.Version.ToString
            ToolTipCopy.SetToolTip(Me.cmdCopy, "Copy password to clipboard")

            ' Exactly four arguments start a connection; any other count, including none, leaves
            ' the form idle so the details can be typed and Re-Connect pressed.
            If My.Application.CommandLineArgs.Count = 4 Then

                ' Each ♥ in an argument is turned back into a space, so a value containing spaces
                ' can arrive as a single argument.
                sSiteName = My.Application.CommandLineArgs(0).Replace("♥", " ")
                sAddress = My.Application.CommandLineArgs(1).Replace("♥", " ")
                sUser = My.Application.CommandLineArgs(2).Replace("♥", " ")
                ' The password is decrypted first and only then has its ♥ characters replaced.
                sPassword = DecryptString(My.Application.CommandLineArgs(3)).Replace("♥", " ")
                LoadTheForm()

            Else
                ProgressBarLoading.Visible = False
                Me.Show()

            End If
        Catch ex As Exception

            WriteToErrorLog(msModuleName, "frmRDP_Load", ex.Message, Erl())

        End Try
    End Sub

    Public Function LoadTheForm() As Boolean

        On Error GoTo L0
        Me.StartPosition = FormStartPosition.Manual
        Me.Show()
        Me.WindowState = FormWindowState.Maximized

        Me.txtConnectedTo.Text = sSiteName
        Me.Text = sSiteName & " / " & sUser
        Me.txtAddress.Text = sAddress
        Me.txtUser.Text = sUser
        Me.txtPassword.Text = sPassword
        ' Called after the text boxes are filled, because TryToConnect takes every value from them
        ' rather than from the fields.
        TryToConnect()

        Return True
L0:
        Debug.Print(Err.Description)
        Resume Next
        Return False
    End Function

    Private Sub MapDrives(bMap As Boolean)
        Try
            ' Drive redirection is only reachable through this interface. With bMap False the
            ' drives are unmarked, so unchecking the box stops the sharing on reconnect.
            Dim client As MSTSCLib.IMsRdpClientNonScriptable5 = DirectCast(Me.rdp.GetOcx(), MSTSCLib.IMsRdpClientNonScriptable5)
            Dim MyDrive As MSTSCLib.IMsRdpDrive
            ' With a DriveCount of zero the loop is skipped and only the dynamic-drive flag is
            ' set.
            For i As Integer = 0 To client.DriveCollection.DriveCount - 1
                MyDrive = client.DriveCollection(i)
                MyDrive.RedirectionState = bMap
            Next
            client.RedirectDynamicDrives = bMap
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    Private Sub SetSmartResize(bResize As Boolean)
        Try
            ' Smart sizing is set before the size is parsed, so it still applies if CInt throws on
            ' non-numeric text and the catch skips the two size lines.
            Me.rdp.AdvancedSettings7.SmartSizing = bResize
            Me.rdp.DesktopHeight = CInt(Me.txtHeight.Text)
            Me.rdp.DesktopWidth = CInt(Me.txtWidth.Text)

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub


    Private Function TryToConnect() As Boolean
        Dim RetVal As Boolean = False
        Try
            ' Incremented before anything can throw, so the label counts failed attempts as well.
            miAttemptCount += 1
            Me.lblAttempt.Text = "Attempt: " & CStr(miAttemptCount)
            MapDrives(Me.chkMapDrives.Checked)

            Dim msRdpClient As MSTSCLib.IMsTscNonScriptable = DirectCast(Me.rdp.GetOcx(), MSTSCLib.IMsTscNonScriptable)

            Dim sDomainUser As String = ""
            Dim sAddress As String = ""
            ' 3389 is the standard RDP port, used when the address has no colon.
            Dim iPort As Integer = 3389

            ' Example: for "host:3390", InStr gives 5 (1-based), Substring(0, 4) gives "host" and
            ' Substring(5) gives the port text "3390".
            If Me.txtAddress.Text.Contains(":") Then
                sAddress = Me.txtAddress.Text.Substring(0, InStr(Me.txtAddress.Text, ":") - 1)
                iPort = MakeZeroIfNull(Me.txtAddress.Text.Substring(InStr(Me.txtAddress.Text, ":")), "")
            Else
                sAddress = Me.txtAddress.Text
            End If
            Me.rdp.Server = sAddress
            SetSmartResize(Me.chkSmartResize.Checked)

            If Me.txtDomain.Text = "" Then sDomainUser = Me.txtUser.Text Else sDomainUser = Me.txtDomain.Text & "\" & Me.txtUser.Text
            Me.rdp.UserName = sDomainUser
            msRdpClient.ClearTextPassword = Me.txtPassword.Text


            ' CredSSP is enabled and every prompt is disabled, so the password from the text box
            ' is used without a login dialog, and the client is told not to save it.
            Dim control2 As MSTSCLib.IMsRdpClientNonScriptable4 = DirectCast(Me.rdp.GetOcx(), MSTSCLib.IMsRdpClientNonScriptable4)
            control2.EnableCredSspSupport = True
            control2.AllowCredentialSaving = False
            control2.PromptForCredentials = False
            control2.PromptForCredsOnClient = False


            ' Connect only starts the attempt; success or failure is reported later through the
            ' OnConnected, OnDisconnected and OnFatalError handlers.
            Me.rdp.AdvancedSettings7.RDPPort = iPort
            Me.rdp.Connect()


            ' True means only that Connect was called without an exception, not that a session
            ' exists.
            RetVal = True
        Catch ex As Exception
            Debug.Print(ex.Message)
            RetVal = False
        Finally
            ' Runs whether or not anything above threw.
            Me.ProgressBarLoading.Visible = False
        End Try
        Return RetVal
    End Function
    Private Sub rdp_OnConnected(sender As Object, e As EventArgs) Handles rdp.OnConnected
        SetStatus("Connected", Color.LightGreen)
        Me.rdp.UseWaitCursor = False
        Me.Cursor = Cursors.Default
        ' Stops the progress-bar sweep that rdp_OnConnecting started.
        Timer1.Enabled = False
        Me.ProgressBarLoading.Visible = False
        Me.GroupBox1.Visible = False
        ' Server holds the host only; the port is kept so that Re-Connect reaches the same port.
        Me.txtAddress.Text = Me.rdp.Server & If(Me.rdp.AdvancedSettings7.RDPPort = 3389, "", ":" & Me.rdp.AdvancedSettings7.RDPPort)
        ' Domain and user are read back from the control, so a later Re-Connect uses what the
        ' session actually accepted.
        Me.txtDomain.Text = Me.rdp.Domain
        Me.txtUser.Text = Me.rdp.UserName
    End Sub

    Private Function SetStatus(sText As String, Optional cBackColor As Color = Nothing) As Boolean
        Dim RetVal As Boolean = False
        Try
            Me.lblStatus.Text = sText
            ' An omitted colour arrives as the empty Color, which falls back to ButtonFace.
            If cBackColor = Nothing Then Me.lblStatus.BackColor = SystemColors.ButtonFace Else Me.lblStatus.BackColor = cBackColor
            Me.lblStatus.Invalidate()
            ' Refresh repaints immediately, so the new status is visible even while the UI thread
            ' stays busy with the connection.
            Me.Refresh()
            RetVal = True
        Catch ex As Exception

        End Try
        Return RetVal
    End Function
    Private Sub frmRDP_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Keeps keystrokes going to the remote session whenever the window is activated.
        Me.rdp.Focus()
    End Sub

    Private Sub frmRDP_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Centres cmdShowMenu horizontally: a 1000-pixel form with an 80-pixel button gives Left
        ' 460. GroupBox1 is then moved to the button's position so the menu opens there.
        Dim iProportionWD As Integer = CInt(Me.Width / 2 - Me.cmdShowMenu.Width / 2)
        Me.cmdShowMenu.Left = iProportionWD
        Me.GroupBox1.Location = Me.cmdShowMenu.Location
        ' The client area size is stored here for SetSmartResize, which uses it as the remote
        ' desktop size on the next connect or smart-resize toggle.
        Me.txtWidth.Text = Me.ClientSize.Width
        Me.txtHeight.Text = Me.ClientSize.Height
    End Sub

    Private Sub cmdCloseDialog_Click(sender As Object, e As EventArgs) Handles cmdCloseDialog.Click
        Try
            Me.GroupBox1.Visible = False
            Me.rdp.Focus()
        Catch ex As Exception
            WriteToLog(Me.Name, NameOf(cmdCloseDialog_Click), ex.Message, Erl())
        End Try
    End Sub

    Private Sub cmdCopy_Click(sender As Object, e As EventArgs) Handles cmdCopy.Click
        Try

            Dim data As IDataObject = New DataObject
            ' The True here allows conversion to other text formats; the True in SetDataObject
            ' keeps the text on the clipboard after the program exits.
            data.SetData(DataFormats.Text, True, Me.txtPassword.Text)
            Clipboard.SetDataObject(data, True)
            ' Reuses the close handler to hide the menu and return focus to the session.
            cmdCloseDialog_Click(Nothing, Nothing)
        Catch ex As Exception
            WriteToLog(Me.Name, NameOf(cmdCopy_Click), ex.Message, Erl())
        End Try
    End Sub

    Private Sub cmdDisconnect_Click(sender As Object, e As EventArgs) Handles cmdDisconnect.Click
        Try

            Me.chkReconnect.Checked = False
            Me.Timer1.Enabled = False
            Me.ProgressBarLoading.Visible = False
            Me.rdp.Disconnect()
        Catch ex As Exception
            WriteToLog(Me.Name, NameOf(cmdDisconnect_Click), ex.Message, Erl())
        End Try
    End Sub

    Private Sub cmdFullScreen_Click(sender As Object, e As EventArgs) Handles cmdFullScreen.Click
        Try
            Me.rdp.FullScreen = True
            Me.GroupBox1.Visible = False
        Catch ex As Exception
            WriteToLog(Me.Name, NameOf(cmdFullScreen_Click), ex.Message, Erl())
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        'pbar
        If bGoingUp Then
            ' At either end the direction flips and the value steps back in the same tick, so it
            ' never passes Minimum or Maximum. With Maximum 100, the value runs 99, 100, 99.
            If ProgressBarLoading.Value >= ProgressBarLoading.Maximum Then
                bGoingUp = False
                ProgressBarLoading.Value -= 1
            Else
                ProgressBarLoading.Value += 1
            End If
        Else
            If ProgressBarLoading.Value <= ProgressBarLoading.Minimum Then
                bGoingUp = True
                ProgressBarLoading.Value += 1
            Else
                ProgressBarLoading.Value -= 1
            End If
        End If
    End Sub

    Private Sub cmdReconnect_Click(sender As Object, e As EventArgs) Handles cmdReconnect.Click
        Try
            TryToConnect()
        Catch ex As Exception
            WriteToLog(Me.Name, NameOf(cmdReconnect_Click), ex.Message, Erl())
        End Try
    End Sub

    Private Sub lblPassword_DoubleClick(sender As Object, e As EventArgs) Handles lblPassword.DoubleClick
        ShowOrHidePassword(Me.txtPassword)
    End Sub

    Private Sub rdp_OnConnecting(sender As Object, e As EventArgs) Handles rdp.OnConnecting
        SetStatus("Connecting...", Color.Yellow)
        Me.rdp.UseWaitCursor = True
        Timer1.Enabled = True
        Me.Cursor = Cursors.WaitCursor
        ' Restarts the sweep from the bottom on every connection attempt.
        Me.ProgressBarLoading.Value = Me.ProgressBarLoading.Minimum
        Me.ProgressBarLoading.Visible = True

    End Sub

    Private Sub rdp_OnDisconnected(sender As Object, e As AxMSTSCLib.IMsTscAxEvents_OnDisconnectedEvent) Handles rdp.OnDisconnected
        SetStatus("Disconnected.", Color.LightPink)
        Me.rdp.UseWaitCursor = False
        Me.Cursor = Cursors.Default
        ' The menu reappears so the user can press Re-Connect or change settings.
        Me.GroupBox1.Visible = True
        Me.ProgressBarLoading.Visible = False
    End Sub

    Private Sub rdp_OnFatalError(sender As Object, e As AxMSTSCLib.IMsTscAxEvents_OnFatalErrorEvent) Handles rdp.OnFatalError
        ' As after a disconnect, the bar stops and the menu is shown so staff can reconnect.
        Timer1.Enabled = False
        Me.ProgressBarLoading.Visible = False
        Me.GroupBox1.Visible = True
        Me.rdp.UseWaitCursor = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub rdp_OnLeaveFullScreenMode(sender As Object, e As EventArgs) Handles rdp.OnLeaveFullScreenMode
        Me.rdp.Focus()
    End Sub

    Public Sub ShowOrHidePassword(ByVal MyTextBox As System.Windows.Forms.TextBox)
        Try
            With MyTextBox
                ' PasswordChar is a Char whose Nothing is the null character, meaning the text is
                ' shown unmasked, so each call toggles between masked and visible.
                If .PasswordChar = Nothing Then
                    .PasswordChar = "*"
                Else
                    .PasswordChar = Nothing
                End If
            End With

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub


    Private Sub chkSmartResize_CheckedChanged(sender As Object, e As EventArgs) Handles chkSmartResize.CheckedChanged
        SetSmartResize(Me.chkSmartResize.Checked)
    End Sub

    Private Sub cmdShowMenu_Click(sender As Object, e As EventArgs) Handles cmdShowMenu.Click
        Me.GroupBox1.Visible = True
    End Sub

    Private Sub cmdShowMenu_MouseEnter(sender As Object, e As EventArgs) Handles cmdShowMenu.MouseEnter
        ' Hovering on the button for one second opens the menu through Timer2_Tick; MouseLeave
        ' cancels it before then.
        Me.Timer2.Interval = 1000
        Me.Timer2.Enabled = True
    End Sub

    Private Sub cmdShowMenu_MouseLeave(sender As Object, e As EventArgs) Handles cmdShowMenu.MouseLeave
        Me.Timer2.Enabled = False
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Disabled first so the menu opens only once per hover.
        Me.Timer2.Enabled = False
        Me.GroupBox1.Visible = True
    End Sub

    Private Sub cmdSaveShortcut_Click(sender As Object, e As EventArgs) Handles cmdSaveShortcut.Click
        Try
            Dim MyForm As New frmSaveShortcut
            MyForm.LoadTheForm(Me)
        Catch ex As Exception
            WriteToLog(Me.Name, NameOf(cmdSaveShortcut_Click), ex.Message, Erl())
        End Try
    End Sub

    Private Sub frmRDP_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The form and its embedded client are disposed as soon as closing begins.
        Me.Dispose()
    End Sub


End Class
