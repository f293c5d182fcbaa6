<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBellPortal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBellPortal))
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.cmdLogIn = New System.Windows.Forms.Button()
        Me.txtAcountPassword = New System.Windows.Forms.TextBox()
        Me.cmdFind = New System.Windows.Forms.Button()
        Me.txtAcountName = New System.Windows.Forms.TextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.cmdInfo = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUrl = New System.Windows.Forms.TextBox()
        Me.cboFind = New System.Windows.Forms.ComboBox()
        Me.GroupBoxInfo = New System.Windows.Forms.GroupBox()
        Me.txtStreet = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtHSNumber = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDataNumber = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCorporation = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBoxInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(1055, 471)
        Me.WebBrowser1.TabIndex = 0
        Me.WebBrowser1.Url = New System.Uri("", System.UriKind.Relative)
        '
        'cmdLogIn
        '
        Me.cmdLogIn.Location = New System.Drawing.Point(12, 3)
        Me.cmdLogIn.Name = "cmdLogIn"
        Me.cmdLogIn.Size = New System.Drawing.Size(75, 23)
        Me.cmdLogIn.TabIndex = 0
        Me.cmdLogIn.Text = "Login"
        Me.ToolTip1.SetToolTip(Me.cmdLogIn, "Go to the Main LogMeIn Screen")
        Me.cmdLogIn.UseVisualStyleBackColor = True
        '
        'txtAcountPassword
        '
        Me.txtAcountPassword.Location = New System.Drawing.Point(239, 5)
        Me.txtAcountPassword.Name = "txtAcountPassword"
        Me.txtAcountPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtAcountPassword.Size = New System.Drawing.Size(48, 20)
        Me.txtAcountPassword.TabIndex = 2
        Me.txtAcountPassword.Text = "PASSWORD"
        '
        'cmdFind
        '
        Me.cmdFind.Location = New System.Drawing.Point(872, 3)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(57, 23)
        Me.cmdFind.TabIndex = 3
        Me.cmdFind.Text = "Find"
        Me.ToolTip1.SetToolTip(Me.cmdFind, "Connect to selected Station")
        Me.cmdFind.UseVisualStyleBackColor = True
        '
        'txtAcountName
        '
        Me.txtAcountName.Location = New System.Drawing.Point(93, 5)
        Me.txtAcountName.Name = "txtAcountName"
        Me.txtAcountName.Size = New System.Drawing.Size(140, 20)
        Me.txtAcountName.TabIndex = 1
        Me.txtAcountName.Text = "j.sample@example"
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdInfo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtUrl)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cboFind)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdLogIn)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtAcountPassword)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdFind)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtAcountName)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBoxInfo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.WebBrowser1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1055, 505)
        Me.SplitContainer1.SplitterDistance = 30
        Me.SplitContainer1.TabIndex = 16
        '
        'cmdInfo
        '
        Me.cmdInfo.Location = New System.Drawing.Point(944, 2)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(89, 23)
        Me.cmdInfo.TabIndex = 8
        Me.cmdInfo.Text = "vv INFO vv"
        Me.ToolTip1.SetToolTip(Me.cmdInfo, "Connect to selected Station")
        Me.cmdInfo.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(675, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Find"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(315, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Url"
        '
        'txtUrl
        '
        Me.txtUrl.Location = New System.Drawing.Point(341, 5)
        Me.txtUrl.Name = "txtUrl"
        Me.txtUrl.Size = New System.Drawing.Size(304, 20)
        Me.txtUrl.TabIndex = 5
        Me.txtUrl.Text = "https://www.interaction.bell.ca/auth/login?LOCALE=en_US"
        '
        'cboFind
        '
        Me.cboFind.FormattingEnabled = True
        Me.cboFind.Location = New System.Drawing.Point(708, 4)
        Me.cboFind.Name = "cboFind"
        Me.cboFind.Size = New System.Drawing.Size(158, 21)
        Me.cboFind.TabIndex = 4
        '
        'GroupBoxInfo
        '
        Me.GroupBoxInfo.Controls.Add(Me.txtStreet)
        Me.GroupBoxInfo.Controls.Add(Me.Label7)
        Me.GroupBoxInfo.Controls.Add(Me.txtLastName)
        Me.GroupBoxInfo.Controls.Add(Me.Label5)
        Me.GroupBoxInfo.Controls.Add(Me.txtHSNumber)
        Me.GroupBoxInfo.Controls.Add(Me.Label6)
        Me.GroupBoxInfo.Controls.Add(Me.txtDataNumber)
        Me.GroupBoxInfo.Controls.Add(Me.Label4)
        Me.GroupBoxInfo.Controls.Add(Me.txtCorporation)
        Me.GroupBoxInfo.Controls.Add(Me.Label3)
        Me.GroupBoxInfo.Controls.Add(Me.cmdClose)
        Me.GroupBoxInfo.Location = New System.Drawing.Point(708, 3)
        Me.GroupBoxInfo.Name = "GroupBoxInfo"
        Me.GroupBoxInfo.Size = New System.Drawing.Size(325, 183)
        Me.GroupBoxInfo.TabIndex = 9
        Me.GroupBoxInfo.TabStop = False
        Me.GroupBoxInfo.Text = "Account Info"
        Me.GroupBoxInfo.Visible = False
        '
        'txtStreet
        '
        Me.txtStreet.Location = New System.Drawing.Point(91, 123)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(219, 20)
        Me.txtStreet.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(24, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Street"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(91, 97)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(219, 20)
        Me.txtLastName.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Last Name"
        '
        'txtHSNumber
        '
        Me.txtHSNumber.Location = New System.Drawing.Point(91, 71)
        Me.txtHSNumber.Name = "txtHSNumber"
        Me.txtHSNumber.Size = New System.Drawing.Size(219, 20)
        Me.txtHSNumber.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "HS Number"
        '
        'txtDataNumber
        '
        Me.txtDataNumber.Location = New System.Drawing.Point(91, 45)
        Me.txtDataNumber.Name = "txtDataNumber"
        Me.txtDataNumber.Size = New System.Drawing.Size(219, 20)
        Me.txtDataNumber.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Data Num."
        '
        'txtCorporation
        '
        Me.txtCorporation.Location = New System.Drawing.Point(91, 19)
        Me.txtCorporation.Name = "txtCorporation"
        Me.txtCorporation.Size = New System.Drawing.Size(219, 20)
        Me.txtCorporation.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Corporation"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(253, 149)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(57, 23)
        Me.cmdClose.TabIndex = 4
        Me.cmdClose.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.cmdClose, "Connect to selected Station")
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmBellPortal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1055, 505)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBellPortal"
        Me.Text = "Bell Portal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBoxInfo.ResumeLayout(False)
        Me.GroupBoxInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents cmdLogIn As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtAcountPassword As System.Windows.Forms.TextBox
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    Friend WithEvents txtAcountName As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUrl As System.Windows.Forms.TextBox
    Friend WithEvents cboFind As System.Windows.Forms.ComboBox
    Friend WithEvents cmdInfo As System.Windows.Forms.Button
    Friend WithEvents GroupBoxInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents txtDataNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCorporation As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtHSNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
