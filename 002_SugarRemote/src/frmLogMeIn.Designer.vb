<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogMeIn
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogMeIn))
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.cmdLogIn = New System.Windows.Forms.Button()
        Me.txtAcountName = New System.Windows.Forms.TextBox()
        Me.txtAcountPassword = New System.Windows.Forms.TextBox()
        Me.txtStationName = New System.Windows.Forms.TextBox()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.txtUserPassword = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdSendPassword = New System.Windows.Forms.Button()
        Me.cmdUserLogin = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.chkAccountContact = New System.Windows.Forms.CheckBox()
        Me.cmdLogOut = New System.Windows.Forms.Button()
        Me.cmdForceClose = New System.Windows.Forms.Button()
        Me.cboStation = New System.Windows.Forms.ComboBox()
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(1369, 638)
        Me.WebBrowser1.TabIndex = 1
        Me.WebBrowser1.Url = New System.Uri("about:blank", System.UriKind.Absolute)
        '
        'cmdLogIn
        '
        Me.cmdLogIn.Location = New System.Drawing.Point(96, 2)
        Me.cmdLogIn.Name = "cmdLogIn"
        Me.cmdLogIn.Size = New System.Drawing.Size(75, 23)
        Me.cmdLogIn.TabIndex = 1
        Me.cmdLogIn.Text = "Go to Login"
        Me.ToolTip1.SetToolTip(Me.cmdLogIn, "Go to the Main LogMeIn Screen")
        Me.cmdLogIn.UseVisualStyleBackColor = True
        '
        'txtAcountName
        '
        Me.txtAcountName.Location = New System.Drawing.Point(177, 4)
        Me.txtAcountName.Name = "txtAcountName"
        Me.txtAcountName.Size = New System.Drawing.Size(120, 20)
        Me.txtAcountName.TabIndex = 2
        Me.txtAcountName.Text = "user@example.com"
        '
        'txtAcountPassword
        '
        Me.txtAcountPassword.Location = New System.Drawing.Point(303, 5)
        Me.txtAcountPassword.Name = "txtAcountPassword"
        Me.txtAcountPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtAcountPassword.Size = New System.Drawing.Size(47, 20)
        Me.txtAcountPassword.TabIndex = 3
        Me.txtAcountPassword.Text = "ACCOUNT_PASSWORD"
        '
        'txtStationName
        '
        Me.txtStationName.Location = New System.Drawing.Point(653, 6)
        Me.txtStationName.Name = "txtStationName"
        Me.txtStationName.Size = New System.Drawing.Size(76, 20)
        Me.txtStationName.TabIndex = 6
        Me.txtStationName.Text = "HOST_ID"
        Me.txtStationName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(928, 5)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(149, 20)
        Me.txtUserName.TabIndex = 8
        Me.txtUserName.Text = "jdoe"
        Me.txtUserName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUserPassword
        '
        Me.txtUserPassword.Location = New System.Drawing.Point(1083, 5)
        Me.txtUserPassword.Name = "txtUserPassword"
        Me.txtUserPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtUserPassword.Size = New System.Drawing.Size(88, 20)
        Me.txtUserPassword.TabIndex = 9
        Me.txtUserPassword.Text = "USER_PASSWORD"
        Me.txtUserPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(375, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(86, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Go To Station"
        Me.ToolTip1.SetToolTip(Me.Button1, "Connect to selected Station")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmdSendPassword
        '
        Me.cmdSendPassword.Location = New System.Drawing.Point(1177, 3)
        Me.cmdSendPassword.Name = "cmdSendPassword"
        Me.cmdSendPassword.Size = New System.Drawing.Size(92, 23)
        Me.cmdSendPassword.TabIndex = 10
        Me.cmdSendPassword.Text = "Copy Password"
        Me.ToolTip1.SetToolTip(Me.cmdSendPassword, "Copy the Password to the Clipboard")
        Me.cmdSendPassword.UseVisualStyleBackColor = True
        '
        'cmdUserLogin
        '
        Me.cmdUserLogin.Location = New System.Drawing.Point(840, 2)
        Me.cmdUserLogin.Name = "cmdUserLogin"
        Me.cmdUserLogin.Size = New System.Drawing.Size(82, 23)
        Me.cmdUserLogin.TabIndex = 7
        Me.cmdUserLogin.Text = "User Login"
        Me.ToolTip1.SetToolTip(Me.cmdUserLogin, "Send Credentials to the page")
        Me.cmdUserLogin.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkAccountContact)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdLogOut)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdForceClose)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdUserLogin)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdSendPassword)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cboStation)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdLogIn)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtAcountPassword)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtStationName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtUserPassword)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtUserName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtAcountName)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.WebBrowser2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.WebBrowser1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1369, 672)
        Me.SplitContainer1.SplitterDistance = 30
        Me.SplitContainer1.TabIndex = 15
        '
        'chkAccountContact
        '
        Me.chkAccountContact.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkAccountContact.Checked = True
        Me.chkAccountContact.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAccountContact.Location = New System.Drawing.Point(746, 2)
        Me.chkAccountContact.Name = "chkAccountContact"
        Me.chkAccountContact.Size = New System.Drawing.Size(88, 24)
        Me.chkAccountContact.TabIndex = 12
        Me.chkAccountContact.Text = "From Contact"
        Me.chkAccountContact.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkAccountContact.UseVisualStyleBackColor = True
        '
        'cmdLogOut
        '
        Me.cmdLogOut.Location = New System.Drawing.Point(12, 2)
        Me.cmdLogOut.Name = "cmdLogOut"
        Me.cmdLogOut.Size = New System.Drawing.Size(78, 23)
        Me.cmdLogOut.TabIndex = 0
        Me.cmdLogOut.Text = "Log Out"
        Me.ToolTip1.SetToolTip(Me.cmdLogOut, "Copy the Password to the Clipboard")
        Me.cmdLogOut.UseVisualStyleBackColor = True
        '
        'cmdForceClose
        '
        Me.cmdForceClose.Location = New System.Drawing.Point(1275, 3)
        Me.cmdForceClose.Name = "cmdForceClose"
        Me.cmdForceClose.Size = New System.Drawing.Size(82, 23)
        Me.cmdForceClose.TabIndex = 11
        Me.cmdForceClose.Text = "Force Close"
        Me.ToolTip1.SetToolTip(Me.cmdForceClose, "Force to close this form." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This will not log off the session if still ac" &
        "tive.")
        Me.cmdForceClose.UseVisualStyleBackColor = True
        '
        'cboStation
        '
        Me.cboStation.FormattingEnabled = True
        Me.cboStation.Location = New System.Drawing.Point(467, 5)
        Me.cboStation.Name = "cboStation"
        Me.cboStation.Size = New System.Drawing.Size(180, 21)
        Me.cboStation.TabIndex = 5
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Location = New System.Drawing.Point(12, 13)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.ScriptErrorsSuppressed = True
        Me.WebBrowser2.Size = New System.Drawing.Size(718, 128)
        Me.WebBrowser2.TabIndex = 0
        Me.WebBrowser2.Visible = False
        '
        'frmLogMeIn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1369, 672)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLogMeIn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LogMeIn"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents cmdLogIn As Button
    Friend WithEvents txtAcountName As TextBox
    Friend WithEvents txtAcountPassword As TextBox
    Friend WithEvents txtStationName As TextBox
    Friend WithEvents txtUserName As TextBox
    Friend WithEvents txtUserPassword As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents cmdSendPassword As Button
    Friend WithEvents cmdUserLogin As Button
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents cboStation As ComboBox
    Friend WithEvents cmdForceClose As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents cmdLogOut As Button
    Friend WithEvents WebBrowser2 As WebBrowser
    Friend WithEvents chkAccountContact As CheckBox
End Class
