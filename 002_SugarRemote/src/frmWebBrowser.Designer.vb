<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWebBrowser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWebBrowser))
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.cmdShowMenu = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdGo = New System.Windows.Forms.Button()
        Me.cmdCopyUser = New System.Windows.Forms.Button()
        Me.cmdSendPassword = New System.Windows.Forms.Button()
        Me.cmdSendUser = New System.Windows.Forms.Button()
        Me.cmdCopyPassword = New System.Windows.Forms.Button()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtConnectedTo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(1231, 747)
        Me.WebBrowser1.TabIndex = 0
        '
        'cmdShowMenu
        '
        Me.cmdShowMenu.Location = New System.Drawing.Point(87, -2)
        Me.cmdShowMenu.Name = "cmdShowMenu"
        Me.cmdShowMenu.Size = New System.Drawing.Size(511, 7)
        Me.cmdShowMenu.TabIndex = 6
        Me.cmdShowMenu.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.cmdClose)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(87, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(511, 168)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(411, 114)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(88, 34)
        Me.cmdClose.TabIndex = 11
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdGo)
        Me.GroupBox2.Controls.Add(Me.cmdCopyUser)
        Me.GroupBox2.Controls.Add(Me.cmdSendPassword)
        Me.GroupBox2.Controls.Add(Me.cmdSendUser)
        Me.GroupBox2.Controls.Add(Me.cmdCopyPassword)
        Me.GroupBox2.Controls.Add(Me.txtPassword)
        Me.GroupBox2.Controls.Add(Me.lblPassword)
        Me.GroupBox2.Controls.Add(Me.txtUser)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtAddress)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtConnectedTo)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 20)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(392, 136)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Connection Info"
        '
        'cmdGo
        '
        Me.cmdGo.Location = New System.Drawing.Point(318, 50)
        Me.cmdGo.Name = "cmdGo"
        Me.cmdGo.Size = New System.Drawing.Size(59, 20)
        Me.cmdGo.TabIndex = 12
        Me.cmdGo.Text = "Go"
        Me.cmdGo.UseVisualStyleBackColor = True
        '
        'cmdCopyUser
        '
        Me.cmdCopyUser.Location = New System.Drawing.Point(253, 76)
        Me.cmdCopyUser.Name = "cmdCopyUser"
        Me.cmdCopyUser.Size = New System.Drawing.Size(59, 20)
        Me.cmdCopyUser.TabIndex = 11
        Me.cmdCopyUser.Text = "Copy"
        Me.cmdCopyUser.UseVisualStyleBackColor = True
        '
        'cmdSendPassword
        '
        Me.cmdSendPassword.Location = New System.Drawing.Point(318, 101)
        Me.cmdSendPassword.Name = "cmdSendPassword"
        Me.cmdSendPassword.Size = New System.Drawing.Size(59, 20)
        Me.cmdSendPassword.TabIndex = 10
        Me.cmdSendPassword.Text = "Send"
        Me.cmdSendPassword.UseVisualStyleBackColor = True
        '
        'cmdSendUser
        '
        Me.cmdSendUser.Location = New System.Drawing.Point(318, 75)
        Me.cmdSendUser.Name = "cmdSendUser"
        Me.cmdSendUser.Size = New System.Drawing.Size(59, 20)
        Me.cmdSendUser.TabIndex = 9
        Me.cmdSendUser.Text = "Send"
        Me.cmdSendUser.UseVisualStyleBackColor = True
        '
        'cmdCopyPassword
        '
        Me.cmdCopyPassword.Location = New System.Drawing.Point(253, 102)
        Me.cmdCopyPassword.Name = "cmdCopyPassword"
        Me.cmdCopyPassword.Size = New System.Drawing.Size(59, 20)
        Me.cmdCopyPassword.TabIndex = 5
        Me.cmdCopyPassword.Text = "Copy"
        Me.cmdCopyPassword.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(96, 102)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(151, 20)
        Me.txtPassword.TabIndex = 4
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(15, 105)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(53, 13)
        Me.lblPassword.TabIndex = 8
        Me.lblPassword.Text = "Password"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(96, 76)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(151, 20)
        Me.txtUser.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "User"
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
        'frmWebBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1231, 747)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdShowMenu)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmWebBrowser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Web Browser"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents cmdShowMenu As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cmdClose As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cmdCopyUser As Button
    Friend WithEvents cmdSendPassword As Button
    Friend WithEvents cmdSendUser As Button
    Friend WithEvents cmdCopyPassword As Button
    Friend WithEvents txtPassword As TextBox
    Friend WithEvents lblPassword As Label
    Friend WithEvents txtUser As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtAddress As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtConnectedTo As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdGo As Button
End Class
