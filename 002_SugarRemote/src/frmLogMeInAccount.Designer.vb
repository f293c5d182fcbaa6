<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogMeInAccount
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogMeInAccount))
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblProfileID = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblLoggedOnAccount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblAccount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblPassword = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdReLoad = New System.Windows.Forms.Button()
        Me.lblListCount = New System.Windows.Forms.Label()
        Me.cmdCopyIDToAccount = New System.Windows.Forms.Button()
        Me.cmdCreateContact = New System.Windows.Forms.Button()
        Me.cmdCopyIdToContact = New System.Windows.Forms.Button()
        Me.lblTarget = New System.Windows.Forms.Label()
        Me.lblSource = New System.Windows.Forms.Label()
        Me.cboContact = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdSearchContact = New System.Windows.Forms.Button()
        Me.txtSearchContact = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdSearchConnection = New System.Windows.Forms.Button()
        Me.txtSearchConnection = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstUsers = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UnLinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstConnections = New System.Windows.Forms.ListView()
        Me.cmdGetList = New System.Windows.Forms.Button()
        Me.GroupBoxWarning = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBoxWarning.SuspendLayout()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(3, 3)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(1166, 574)
        Me.WebBrowser1.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1180, 606)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.StatusStrip1)
        Me.TabPage2.Controls.Add(Me.WebBrowser1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1172, 580)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Web Browser"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.lblProfileID, Me.ToolStripStatusLabel7, Me.lblLoggedOnAccount, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.lblAccount, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.lblPassword})
        Me.StatusStrip1.Location = New System.Drawing.Point(3, 555)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1166, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(61, 17)
        Me.ToolStripStatusLabel3.Text = "Profile ID: "
        '
        'lblProfileID
        '
        Me.lblProfileID.Name = "lblProfileID"
        Me.lblProfileID.Size = New System.Drawing.Size(13, 17)
        Me.lblProfileID.Text = "0"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel7.Text = "|"
        '
        'lblLoggedOnAccount
        '
        Me.lblLoggedOnAccount.Name = "lblLoggedOnAccount"
        Me.lblLoggedOnAccount.Size = New System.Drawing.Size(135, 17)
        Me.lblLoggedOnAccount.Text = "Not Logged on Account"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = "|"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(93, 17)
        Me.ToolStripStatusLabel2.Text = "Account Name: "
        '
        'lblAccount
        '
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(58, 17)
        Me.lblAccount.Text = "No Name"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel4.Text = "|"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel5.Text = "Account Password: "
        '
        'lblPassword
        '
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(36, 17)
        Me.lblPassword.Text = "None"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cmdReLoad)
        Me.TabPage1.Controls.Add(Me.lblListCount)
        Me.TabPage1.Controls.Add(Me.cmdCopyIDToAccount)
        Me.TabPage1.Controls.Add(Me.cmdCreateContact)
        Me.TabPage1.Controls.Add(Me.cmdCopyIdToContact)
        Me.TabPage1.Controls.Add(Me.lblTarget)
        Me.TabPage1.Controls.Add(Me.lblSource)
        Me.TabPage1.Controls.Add(Me.cboContact)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.cmdSearchContact)
        Me.TabPage1.Controls.Add(Me.txtSearchContact)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.cmdSearchConnection)
        Me.TabPage1.Controls.Add(Me.txtSearchConnection)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.lstUsers)
        Me.TabPage1.Controls.Add(Me.lstConnections)
        Me.TabPage1.Controls.Add(Me.cmdGetList)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1172, 580)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "List of Connections"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cmdReLoad
        '
        Me.cmdReLoad.Location = New System.Drawing.Point(676, 19)
        Me.cmdReLoad.Name = "cmdReLoad"
        Me.cmdReLoad.Size = New System.Drawing.Size(110, 23)
        Me.cmdReLoad.TabIndex = 17
        Me.cmdReLoad.Text = "ReLoad"
        Me.cmdReLoad.UseVisualStyleBackColor = True
        '
        'lblListCount
        '
        Me.lblListCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListCount.Location = New System.Drawing.Point(142, 543)
        Me.lblListCount.Name = "lblListCount"
        Me.lblListCount.Size = New System.Drawing.Size(285, 10)
        Me.lblListCount.TabIndex = 16
        Me.lblListCount.Text = "List Count = 0"
        Me.lblListCount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdCopyIDToAccount
        '
        Me.cmdCopyIDToAccount.Enabled = False
        Me.cmdCopyIDToAccount.Location = New System.Drawing.Point(648, 518)
        Me.cmdCopyIDToAccount.Name = "cmdCopyIDToAccount"
        Me.cmdCopyIDToAccount.Size = New System.Drawing.Size(232, 23)
        Me.cmdCopyIDToAccount.TabIndex = 15
        Me.cmdCopyIDToAccount.Text = "Copy ID to Account"
        Me.cmdCopyIDToAccount.UseVisualStyleBackColor = True
        '
        'cmdCreateContact
        '
        Me.cmdCreateContact.Enabled = False
        Me.cmdCreateContact.Location = New System.Drawing.Point(1012, 518)
        Me.cmdCreateContact.Name = "cmdCreateContact"
        Me.cmdCreateContact.Size = New System.Drawing.Size(115, 23)
        Me.cmdCreateContact.TabIndex = 14
        Me.cmdCreateContact.Text = "Create New Contact"
        Me.cmdCreateContact.UseVisualStyleBackColor = True
        Me.cmdCreateContact.Visible = False
        '
        'cmdCopyIdToContact
        '
        Me.cmdCopyIdToContact.Location = New System.Drawing.Point(460, 518)
        Me.cmdCopyIdToContact.Name = "cmdCopyIdToContact"
        Me.cmdCopyIdToContact.Size = New System.Drawing.Size(164, 23)
        Me.cmdCopyIdToContact.TabIndex = 13
        Me.cmdCopyIdToContact.Text = "Copy ID to Contact"
        Me.cmdCopyIdToContact.UseVisualStyleBackColor = True
        '
        'lblTarget
        '
        Me.lblTarget.AutoSize = True
        Me.lblTarget.Location = New System.Drawing.Point(460, 502)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(70, 13)
        Me.lblTarget.TabIndex = 12
        Me.lblTarget.Text = "Target: None"
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.Location = New System.Drawing.Point(457, 489)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(73, 13)
        Me.lblSource.TabIndex = 11
        Me.lblSource.Text = "Source: None"
        Me.lblSource.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboContact
        '
        Me.cboContact.FormattingEnabled = True
        Me.cboContact.Location = New System.Drawing.Point(492, 21)
        Me.cboContact.Name = "cboContact"
        Me.cboContact.Size = New System.Drawing.Size(178, 21)
        Me.cboContact.Sorted = True
        Me.cboContact.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(457, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Filter"
        '
        'cmdSearchContact
        '
        Me.cmdSearchContact.Location = New System.Drawing.Point(1052, 20)
        Me.cmdSearchContact.Name = "cmdSearchContact"
        Me.cmdSearchContact.Size = New System.Drawing.Size(75, 23)
        Me.cmdSearchContact.TabIndex = 8
        Me.cmdSearchContact.Text = "Search"
        Me.cmdSearchContact.UseVisualStyleBackColor = True
        '
        'txtSearchContact
        '
        Me.txtSearchContact.Location = New System.Drawing.Point(922, 21)
        Me.txtSearchContact.Name = "txtSearchContact"
        Me.txtSearchContact.Size = New System.Drawing.Size(124, 20)
        Me.txtSearchContact.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(865, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Search"
        '
        'cmdSearchConnection
        '
        Me.cmdSearchConnection.Location = New System.Drawing.Point(357, 21)
        Me.cmdSearchConnection.Name = "cmdSearchConnection"
        Me.cmdSearchConnection.Size = New System.Drawing.Size(75, 23)
        Me.cmdSearchConnection.TabIndex = 5
        Me.cmdSearchConnection.Text = "Search"
        Me.cmdSearchConnection.UseVisualStyleBackColor = True
        '
        'txtSearchConnection
        '
        Me.txtSearchConnection.Location = New System.Drawing.Point(204, 23)
        Me.txtSearchConnection.Name = "txtSearchConnection"
        Me.txtSearchConnection.Size = New System.Drawing.Size(147, 20)
        Me.txtSearchConnection.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(157, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Search"
        '
        'lstUsers
        '
        Me.lstUsers.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lstUsers.HideSelection = False
        Me.lstUsers.Location = New System.Drawing.Point(460, 48)
        Me.lstUsers.MultiSelect = False
        Me.lstUsers.Name = "lstUsers"
        Me.lstUsers.Size = New System.Drawing.Size(667, 438)
        Me.lstUsers.TabIndex = 2
        Me.lstUsers.UseCompatibleStateImageBehavior = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UnLinkToolStripMenuItem, Me.ToolStripMenuItem1, Me.DeleteToolStripMenuItem, Me.ToolStripMenuItem2, Me.CancelToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 104)
        '
        'UnLinkToolStripMenuItem
        '
        Me.UnLinkToolStripMenuItem.Name = "UnLinkToolStripMenuItem"
        Me.UnLinkToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.UnLinkToolStripMenuItem.Text = "UnLink"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(149, 6)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(149, 6)
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CancelToolStripMenuItem.Text = "Cancel"
        '
        'lstConnections
        '
        Me.lstConnections.HideSelection = False
        Me.lstConnections.Location = New System.Drawing.Point(22, 48)
        Me.lstConnections.MultiSelect = False
        Me.lstConnections.Name = "lstConnections"
        Me.lstConnections.Size = New System.Drawing.Size(410, 493)
        Me.lstConnections.TabIndex = 1
        Me.lstConnections.UseCompatibleStateImageBehavior = False
        '
        'cmdGetList
        '
        Me.cmdGetList.Location = New System.Drawing.Point(22, 22)
        Me.cmdGetList.Name = "cmdGetList"
        Me.cmdGetList.Size = New System.Drawing.Size(123, 23)
        Me.cmdGetList.TabIndex = 0
        Me.cmdGetList.Text = "Get List of Connection"
        Me.cmdGetList.UseVisualStyleBackColor = True
        '
        'GroupBoxWarning
        '
        Me.GroupBoxWarning.Controls.Add(Me.Label3)
        Me.GroupBoxWarning.Location = New System.Drawing.Point(857, 90)
        Me.GroupBoxWarning.Name = "GroupBoxWarning"
        Me.GroupBoxWarning.Size = New System.Drawing.Size(277, 63)
        Me.GroupBoxWarning.TabIndex = 2
        Me.GroupBoxWarning.TabStop = False
        Me.GroupBoxWarning.Text = "Warning"
        Me.GroupBoxWarning.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(227, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "One moment please, as we log off the account"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 300000
        '
        'frmLogMeInAccount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1180, 606)
        Me.Controls.Add(Me.GroupBoxWarning)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLogMeInAccount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmLogMeInAccount"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBoxWarning.ResumeLayout(False)
        Me.GroupBoxWarning.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents lstConnections As System.Windows.Forms.ListView
    Friend WithEvents cmdGetList As System.Windows.Forms.Button
    Friend WithEvents lstUsers As System.Windows.Forms.ListView
    Friend WithEvents cmdSearchContact As System.Windows.Forms.Button
    Friend WithEvents txtSearchContact As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdSearchConnection As System.Windows.Forms.Button
    Friend WithEvents txtSearchConnection As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxWarning As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboContact As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    Friend WithEvents lblSource As System.Windows.Forms.Label
    Friend WithEvents cmdCopyIdToContact As System.Windows.Forms.Button
    Friend WithEvents cmdCreateContact As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents UnLinkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdCopyIDToAccount As System.Windows.Forms.Button
    Friend WithEvents lblListCount As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblLoggedOnAccount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblAccount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblPassword As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblProfileID As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdReLoad As System.Windows.Forms.Button
End Class
