<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRDP
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRDP))
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ProgressBarLoading = New System.Windows.Forms.ProgressBar()
        Me.cmdShowMenu = New System.Windows.Forms.Button()
        Me.cmdDisconnect = New System.Windows.Forms.Button()
        Me.cmdFullScreen = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolTipCopy = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCopy = New System.Windows.Forms.Button()
        Me.chkReconnect = New System.Windows.Forms.CheckBox()
        Me.chkMapDrives = New System.Windows.Forms.CheckBox()
        Me.chkSmartResize = New System.Windows.Forms.CheckBox()
        Me.cmdReconnect = New System.Windows.Forms.Button()
        Me.cmdCloseDialog = New System.Windows.Forms.Button()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDomain = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtConnectedTo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblAttempt = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.cmdSaveShortcut = New System.Windows.Forms.Button()
        Me.rdp = New AxMSTSCLib.AxMsRdpClient6NotSafeForScripting()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.rdp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer2
        '
        Me.Timer2.Interval = 2000
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'ProgressBarLoading
        '
        Me.ProgressBarLoading.Location = New System.Drawing.Point(8, 8)
        Me.ProgressBarLoading.Name = "ProgressBarLoading"
        Me.ProgressBarLoading.Size = New System.Drawing.Size(230, 23)
        Me.ProgressBarLoading.TabIndex = 9
        '
        'cmdShowMenu
        '
        Me.cmdShowMenu.Location = New System.Drawing.Point(244, -1)
        Me.cmdShowMenu.Name = "cmdShowMenu"
        Me.cmdShowMenu.Size = New System.Drawing.Size(519, 7)
        Me.cmdShowMenu.TabIndex = 8
        Me.cmdShowMenu.UseVisualStyleBackColor = True
        '
        'cmdDisconnect
        '
        Me.cmdDisconnect.Location = New System.Drawing.Point(354, 99)
        Me.cmdDisconnect.Name = "cmdDisconnect"
        Me.cmdDisconnect.Size = New System.Drawing.Size(125, 23)
        Me.cmdDisconnect.TabIndex = 2
        Me.cmdDisconnect.Text = "Disconnect"
        Me.ToolTipCopy.SetToolTip(Me.cmdDisconnect, "Diconnect and leave session OPEN")
        Me.cmdDisconnect.UseVisualStyleBackColor = True
        '
        'cmdFullScreen
        '
        Me.cmdFullScreen.Location = New System.Drawing.Point(356, 9)
        Me.cmdFullScreen.Name = "cmdFullScreen"
        Me.cmdFullScreen.Size = New System.Drawing.Size(70, 23)
        Me.cmdFullScreen.TabIndex = 1
        Me.cmdFullScreen.Text = "Full Scrn"
        Me.ToolTipCopy.SetToolTip(Me.cmdFullScreen, "Switch to Full Screen")
        Me.cmdFullScreen.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(447, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "H"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(446, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "W"
        '
        'cmdCopy
        '
        Me.cmdCopy.Location = New System.Drawing.Point(253, 128)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Size = New System.Drawing.Size(59, 20)
        Me.cmdCopy.TabIndex = 5
        Me.cmdCopy.Text = "Copy"
        Me.ToolTipCopy.SetToolTip(Me.cmdCopy, "Copy the password to the Clipboard and close this dialog window")
        Me.cmdCopy.UseVisualStyleBackColor = True
        '
        'chkReconnect
        '
        Me.chkReconnect.AutoSize = True
        Me.chkReconnect.Checked = True
        Me.chkReconnect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkReconnect.Location = New System.Drawing.Point(485, 133)
        Me.chkReconnect.Name = "chkReconnect"
        Me.chkReconnect.Size = New System.Drawing.Size(15, 14)
        Me.chkReconnect.TabIndex = 12
        Me.ToolTipCopy.SetToolTip(Me.chkReconnect, "Attempt Connection for Ever" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Reconnect if Disconected." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.chkReconnect.UseVisualStyleBackColor = True
        '
        'chkMapDrives
        '
        Me.chkMapDrives.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkMapDrives.Location = New System.Drawing.Point(354, 70)
        Me.chkMapDrives.Name = "chkMapDrives"
        Me.chkMapDrives.Size = New System.Drawing.Size(70, 24)
        Me.chkMapDrives.TabIndex = 11
        Me.chkMapDrives.Text = "Map Drives"
        Me.chkMapDrives.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipCopy.SetToolTip(Me.chkMapDrives, "Map Local Drives On Connect")
        Me.chkMapDrives.UseVisualStyleBackColor = True
        '
        'chkSmartResize
        '
        Me.chkSmartResize.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSmartResize.Checked = True
        Me.chkSmartResize.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSmartResize.Location = New System.Drawing.Point(432, 9)
        Me.chkSmartResize.Name = "chkSmartResize"
        Me.chkSmartResize.Size = New System.Drawing.Size(70, 24)
        Me.chkSmartResize.TabIndex = 6
        Me.chkSmartResize.Text = "Smart Resize"
        Me.chkSmartResize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipCopy.SetToolTip(Me.chkSmartResize, "Smart Resizing" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "When ON, the screen will resize to given Wi" &
        "dth and Height")
        Me.chkSmartResize.UseVisualStyleBackColor = True
        '
        'cmdReconnect
        '
        Me.cmdReconnect.Location = New System.Drawing.Point(354, 126)
        Me.cmdReconnect.Name = "cmdReconnect"
        Me.cmdReconnect.Size = New System.Drawing.Size(125, 27)
        Me.cmdReconnect.TabIndex = 4
        Me.cmdReconnect.Text = "Re-Connect"
        Me.ToolTipCopy.SetToolTip(Me.cmdReconnect, "Connect to address using given parameters")
        Me.cmdReconnect.UseVisualStyleBackColor = True
        '
        'cmdCloseDialog
        '
        Me.cmdCloseDialog.Location = New System.Drawing.Point(356, 183)
        Me.cmdCloseDialog.Name = "cmdCloseDialog"
        Me.cmdCloseDialog.Size = New System.Drawing.Size(146, 23)
        Me.cmdCloseDialog.TabIndex = 3
        Me.cmdCloseDialog.Text = "Close this Dialog Window"
        Me.ToolTipCopy.SetToolTip(Me.cmdCloseDialog, "Close this Dialog Window and return to the RDP session" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.cmdCloseDialog.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(96, 128)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(151, 20)
        Me.txtPassword.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdCopy)
        Me.GroupBox2.Controls.Add(Me.txtPassword)
        Me.GroupBox2.Controls.Add(Me.lblPassword)
        Me.GroupBox2.Controls.Add(Me.txtUser)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtDomain)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtAddress)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtConnectedTo)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 20)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(326, 161)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Connection Info"
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(15, 131)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(53, 13)
        Me.lblPassword.TabIndex = 8
        Me.lblPassword.Text = "Password"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(96, 102)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(216, 20)
        Me.txtUser.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "User"
        '
        'txtDomain
        '
        Me.txtDomain.Location = New System.Drawing.Point(96, 76)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(216, 20)
        Me.txtDomain.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Domain"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(96, 50)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(216, 20)
        Me.txtAddress.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Address"
        '
        'txtConnectedTo
        '
        Me.txtConnectedTo.Location = New System.Drawing.Point(96, 24)
        Me.txtConnectedTo.Name = "txtConnectedTo"
        Me.txtConnectedTo.Size = New System.Drawing.Size(216, 20)
        Me.txtConnectedTo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Connected To"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lblAttempt)
        Me.GroupBox1.Controls.Add(Me.chkReconnect)
        Me.GroupBox1.Controls.Add(Me.chkMapDrives)
        Me.GroupBox1.Controls.Add(Me.txtHeight)
        Me.GroupBox1.Controls.Add(Me.txtWidth)
        Me.GroupBox1.Controls.Add(Me.chkSmartResize)
        Me.GroupBox1.Controls.Add(Me.cmdSaveShortcut)
        Me.GroupBox1.Controls.Add(Me.cmdReconnect)
        Me.GroupBox1.Controls.Add(Me.cmdCloseDialog)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.cmdDisconnect)
        Me.GroupBox1.Controls.Add(Me.cmdFullScreen)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(244, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(519, 219)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(64, 193)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(27, 13)
        Me.lblStatus.TabIndex = 14
        Me.lblStatus.Text = "N/A"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 193)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Status:"
        '
        'lblAttempt
        '
        Me.lblAttempt.AutoSize = True
        Me.lblAttempt.Location = New System.Drawing.Point(178, 193)
        Me.lblAttempt.Name = "lblAttempt"
        Me.lblAttempt.Size = New System.Drawing.Size(55, 13)
        Me.lblAttempt.TabIndex = 6
        Me.lblAttempt.Text = "Attempt: 1"
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(464, 55)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(36, 20)
        Me.txtHeight.TabIndex = 8
        Me.txtHeight.Text = "768"
        Me.txtHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(464, 33)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(36, 20)
        Me.txtWidth.TabIndex = 7
        Me.txtWidth.Text = "1024"
        Me.txtWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdSaveShortcut
        '
        Me.cmdSaveShortcut.Location = New System.Drawing.Point(354, 40)
        Me.cmdSaveShortcut.Name = "cmdSaveShortcut"
        Me.cmdSaveShortcut.Size = New System.Drawing.Size(86, 24)
        Me.cmdSaveShortcut.TabIndex = 5
        Me.cmdSaveShortcut.Text = "Save Shortcut"
        Me.ToolTipCopy.SetToolTip(Me.cmdSaveShortcut, "Save a shortcut that opens this connection")
        Me.cmdSaveShortcut.UseVisualStyleBackColor = True
        '
        'rdp
        '
        Me.rdp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdp.Enabled = True
        Me.rdp.Location = New System.Drawing.Point(0, 0)
        Me.rdp.Name = "rdp"
        Me.rdp.OcxState = CType(resources.GetObject("rdp.OcxState"), System.Windows.Forms.AxHost.State)
        Me.rdp.Size = New System.Drawing.Size(1112, 604)
        Me.rdp.TabIndex = 7
        '
        'frmRDP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1112, 604)
        Me.Controls.Add(Me.ProgressBarLoading)
        Me.Controls.Add(Me.cmdShowMenu)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.rdp)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRDP"
        Me.Text = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.rdp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Timer2 As Timer
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ProgressBarLoading As ProgressBar
    Friend WithEvents cmdShowMenu As Button
    Friend WithEvents cmdDisconnect As Button
    Friend WithEvents ToolTipCopy As ToolTip
    Friend WithEvents cmdFullScreen As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents cmdCopy As Button
    Friend WithEvents chkReconnect As CheckBox
    Friend WithEvents chkMapDrives As CheckBox
    Friend WithEvents chkSmartResize As CheckBox
    Friend WithEvents cmdReconnect As Button
    Friend WithEvents cmdCloseDialog As Button
    Friend WithEvents txtPassword As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents lblPassword As Label
    Friend WithEvents txtUser As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtDomain As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtAddress As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtConnectedTo As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblStatus As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents lblAttempt As Label
    Friend WithEvents txtHeight As TextBox
    Friend WithEvents txtWidth As TextBox
    Friend WithEvents cmdSaveShortcut As Button
    Friend WithEvents rdp As AxMSTSCLib.AxMsRdpClient6NotSafeForScripting
End Class
