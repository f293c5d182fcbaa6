<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTools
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTools))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBoxNetgearStatus = New System.Windows.Forms.GroupBox()
        Me.lblNetgearStatus = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFoundModel = New System.Windows.Forms.TextBox()
        Me.cmdCheck = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSerialNumber = New System.Windows.Forms.TextBox()
        Me.WebBrowserNetgear = New System.Windows.Forms.WebBrowser()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdForceClose = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBoxNetgearStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(840, 592)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBoxNetgearStatus)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtFoundModel)
        Me.TabPage1.Controls.Add(Me.cmdCheck)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtSerialNumber)
        Me.TabPage1.Controls.Add(Me.WebBrowserNetgear)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(832, 563)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Netgear Serial Number Checker"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBoxNetgearStatus
        '
        Me.GroupBoxNetgearStatus.Controls.Add(Me.lblNetgearStatus)
        Me.GroupBoxNetgearStatus.Location = New System.Drawing.Point(229, 79)
        Me.GroupBoxNetgearStatus.Name = "GroupBoxNetgearStatus"
        Me.GroupBoxNetgearStatus.Size = New System.Drawing.Size(354, 63)
        Me.GroupBoxNetgearStatus.TabIndex = 6
        Me.GroupBoxNetgearStatus.TabStop = False
        Me.GroupBoxNetgearStatus.Visible = False
        '
        'lblNetgearStatus
        '
        Me.lblNetgearStatus.Location = New System.Drawing.Point(6, 16)
        Me.lblNetgearStatus.Name = "lblNetgearStatus"
        Me.lblNetgearStatus.Size = New System.Drawing.Size(342, 44)
        Me.lblNetgearStatus.TabIndex = 0
        Me.lblNetgearStatus.Text = "N/A"
        Me.lblNetgearStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(417, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Found Model"
        '
        'txtFoundModel
        '
        Me.txtFoundModel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtFoundModel.Location = New System.Drawing.Point(492, 14)
        Me.txtFoundModel.Name = "txtFoundModel"
        Me.txtFoundModel.Size = New System.Drawing.Size(152, 20)
        Me.txtFoundModel.TabIndex = 4
        Me.txtFoundModel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdCheck
        '
        Me.cmdCheck.Enabled = False
        Me.cmdCheck.Location = New System.Drawing.Point(255, 12)
        Me.cmdCheck.Name = "cmdCheck"
        Me.cmdCheck.Size = New System.Drawing.Size(74, 23)
        Me.cmdCheck.TabIndex = 3
        Me.cmdCheck.Text = "Check"
        Me.cmdCheck.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Serial Number"
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Location = New System.Drawing.Point(97, 14)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(152, 20)
        Me.txtSerialNumber.TabIndex = 1
        Me.txtSerialNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'WebBrowserNetgear
        '
        Me.WebBrowserNetgear.Location = New System.Drawing.Point(6, 48)
        Me.WebBrowserNetgear.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowserNetgear.Name = "WebBrowserNetgear"
        Me.WebBrowserNetgear.ScriptErrorsSuppressed = True
        Me.WebBrowserNetgear.Size = New System.Drawing.Size(820, 509)
        Me.WebBrowserNetgear.TabIndex = 0
        Me.WebBrowserNetgear.Url = New System.Uri("about:blank", System.UriKind.Absolute)
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(832, 563)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Future tool to come"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cmdForceClose
        '
        Me.cmdForceClose.Location = New System.Drawing.Point(739, 6)
        Me.cmdForceClose.Name = "cmdForceClose"
        Me.cmdForceClose.Size = New System.Drawing.Size(108, 23)
        Me.cmdForceClose.TabIndex = 6
        Me.cmdForceClose.Text = "Force Close"
        Me.cmdForceClose.UseVisualStyleBackColor = True
        '
        'frmTools
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(864, 616)
        Me.Controls.Add(Me.cmdForceClose)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTools"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tools"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBoxNetgearStatus.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Label1 As Label
    Friend WithEvents txtSerialNumber As TextBox
    Friend WithEvents WebBrowserNetgear As WebBrowser
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Label2 As Label
    Friend WithEvents txtFoundModel As TextBox
    Friend WithEvents cmdCheck As Button
    Friend WithEvents cmdForceClose As Button
    Friend WithEvents GroupBoxNetgearStatus As GroupBox
    Friend WithEvents lblNetgearStatus As Label
End Class
