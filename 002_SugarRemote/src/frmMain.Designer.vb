Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lstAccounts = New System.Windows.Forms.ListView()
        Me.RightClickAccountList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FullEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowMiscellaneousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.FixLogMeInLinksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckDSLOnBellPortalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.RcCallAccount = New System.Windows.Forms.ToolStripMenuItem()
        Me.AskAgainToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectPhoneToDialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBoxFilters = New System.Windows.Forms.GroupBox()
        Me.txtSearchReference = New System.Windows.Forms.TextBox()
        Me.txtSearchAccount = New System.Windows.Forms.TextBox()
        Me.txtSearchSomething = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdRefreashSearchBoxes = New System.Windows.Forms.Button()
        Me.cboReference = New System.Windows.Forms.ComboBox()
        Me.txtAnyNumber = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboAccounts = New System.Windows.Forms.ComboBox()
        Me.txtSearchForSomething = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCorporation = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBoxAccounts = New System.Windows.Forms.GroupBox()
        Me.cmdRefreshAccounts = New System.Windows.Forms.Button()
        Me.chkSameCorporation = New System.Windows.Forms.CheckBox()
        Me.GroupBoxContacts = New System.Windows.Forms.GroupBox()
        Me.cmdSearchExtensions = New System.Windows.Forms.Button()
        Me.cmdSearchContact = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSearchContact = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lstContacts = New System.Windows.Forms.ListView()
        Me.RcContactList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddNewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEmailThisContact = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopyFullName = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopyPhoneNumber = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCopyAnyDeskID = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopyIpAddress = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCopyEmailAddress = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopyEmailUserName = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopyEmailPassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCopyUserName = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopyUserPassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCopyNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator()
        Me.AsTABDelemitedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DialUsingAccount = New System.Windows.Forms.ToolStripMenuItem()
        Me.AskAgainToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DialUsingCell = New System.Windows.Forms.ToolStripMenuItem()
        Me.AskAgainToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.CancelToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBoxUsing = New System.Windows.Forms.GroupBox()
        Me.rbRustDesk = New System.Windows.Forms.RadioButton()
        Me.rcRemoteButtons = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RunToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.rdAnyDesk = New System.Windows.Forms.RadioButton()
        Me.rdWinbox = New System.Windows.Forms.RadioButton()
        Me.rdvSphere = New System.Windows.Forms.RadioButton()
        Me.rdPutty = New System.Windows.Forms.RadioButton()
        Me.rdAmmyy = New System.Windows.Forms.RadioButton()
        Me.rdTeamViewer = New System.Windows.Forms.RadioButton()
        Me.rdGrEsxi = New System.Windows.Forms.RadioButton()
        Me.rdWebBrowser = New System.Windows.Forms.RadioButton()
        Me.rdRemoteDesktop = New System.Windows.Forms.RadioButton()
        Me.lstLastConnected = New System.Windows.Forms.ListView()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtUserPassword = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.GroupBoxProperties = New System.Windows.Forms.GroupBox()
        Me.chkPreserve = New System.Windows.Forms.CheckBox()
        Me.cmdSendCredential = New System.Windows.Forms.Button()
        Me.chkDomain = New System.Windows.Forms.CheckBox()
        Me.chkAccountIP = New System.Windows.Forms.CheckBox()
        Me.cmdConnect = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdKnowledge = New System.Windows.Forms.Button()
        Me.cmdMikrotikMe = New System.Windows.Forms.Button()
        Me.cmdAnyDesk = New System.Windows.Forms.Button()
        Me.lblSeconds = New System.Windows.Forms.Label()
        Me.cmdPhone = New System.Windows.Forms.Button()
        Me.cmdSettings = New System.Windows.Forms.Button()
        Me.ContextMenuStripOpenForms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenCasesServiceCallsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMyTasksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMikrotikMeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowErrorLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateDesktopIconautoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripSeparator()
        Me.DialANumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Timer1Second = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxHistory = New System.Windows.Forms.GroupBox()
        Me.lstConnectionHistory = New System.Windows.Forms.ListView()
        Me.RightClickHistory = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.LoadThisRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddToFavoritesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowOnlyMyConnectionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowAllConnectionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.CancelToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdHistory = New System.Windows.Forms.Button()
        Me.GroupBoxBrowser = New System.Windows.Forms.GroupBox()
        Me.cmdHideBrowser = New System.Windows.Forms.Button()
        Me.WebBrowserPhone = New System.Windows.Forms.WebBrowser()
        Me.cmdFavorites = New System.Windows.Forms.Button()
        Me.GroupBoxFavorites = New System.Windows.Forms.GroupBox()
        Me.lstFavorites = New System.Windows.Forms.ListView()
        Me.RightClickFavorites = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LoadConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.CancelToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblMySqlConnected = New System.Windows.Forms.Label()
        Me.Timer1Seconds = New System.Windows.Forms.Timer(Me.components)
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rdAccountLevel = New System.Windows.Forms.RadioButton()
        Me.rdContactLevel = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdSaveLmiAccountInfo = New System.Windows.Forms.Button()
        Me.txtAccountUser = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAccountPassword = New System.Windows.Forms.TextBox()
        Me.lblAccountPassword = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OnlyMineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowALLUsersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBoxSearch = New System.Windows.Forms.GroupBox()
        Me.lstSearch = New System.Windows.Forms.ListView()
        Me.lstSearchAccount = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lstSearchReference = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TimerRemoteCommand = New System.Windows.Forms.Timer(Me.components)
        Me.RemoteCommandActive = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblNewVersionSeperator = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblNewVersionWarning = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblProtocol = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblNotSecure = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TimerNewVersionCheck = New System.Windows.Forms.Timer(Me.components)
        Me.TimerProtocol = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lstActiveConnections = New System.Windows.Forms.ListView()
        Me.RightClickAccountList.SuspendLayout()
        Me.GroupBoxFilters.SuspendLayout()
        Me.GroupBoxAccounts.SuspendLayout()
        Me.GroupBoxContacts.SuspendLayout()
        Me.RcContactList.SuspendLayout()
        Me.GroupBoxUsing.SuspendLayout()
        Me.rcRemoteButtons.SuspendLayout()
        Me.GroupBoxProperties.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ContextMenuStripOpenForms.SuspendLayout()
        Me.GroupBoxHistory.SuspendLayout()
        Me.RightClickHistory.SuspendLayout()
        Me.GroupBoxBrowser.SuspendLayout()
        Me.GroupBoxFavorites.SuspendLayout()
        Me.RightClickFavorites.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBoxSearch.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstAccounts
        '
        Me.lstAccounts.ContextMenuStrip = Me.RightClickAccountList
        Me.lstAccounts.HideSelection = False
        Me.lstAccounts.Location = New System.Drawing.Point(19, 19)
        Me.lstAccounts.Name = "lstAccounts"
        Me.lstAccounts.Size = New System.Drawing.Size(530, 162)
        Me.lstAccounts.TabIndex = 0
        Me.lstAccounts.UseCompatibleStateImageBehavior = False
        '
        'RightClickAccountList
        '
        Me.RightClickAccountList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditToolStripMenuItem1, Me.FullEditToolStripMenuItem, Me.ToolStripMenuItem15, Me.ShowMiscellaneousToolStripMenuItem, Me.ToolStripMenuItem12, Me.FixLogMeInLinksToolStripMenuItem, Me.ToolStripMenuItem11, Me.CheckDSLOnBellPortalToolStripMenuItem, Me.ToolStripMenuItem9, Me.RcCallAccount, Me.SelectPhoneToDialToolStripMenuItem, Me.ToolStripMenuItem1, Me.CancelToolStripMenuItem})
        Me.RightClickAccountList.Name = "RightClickAccountList"
        Me.RightClickAccountList.Size = New System.Drawing.Size(204, 210)
        '
        'EditToolStripMenuItem1
        '
        Me.EditToolStripMenuItem1.Name = "EditToolStripMenuItem1"
        Me.EditToolStripMenuItem1.Size = New System.Drawing.Size(203, 22)
        Me.EditToolStripMenuItem1.Text = "Edit"
        '
        'FullEditToolStripMenuItem
        '
        Me.FullEditToolStripMenuItem.Name = "FullEditToolStripMenuItem"
        Me.FullEditToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.FullEditToolStripMenuItem.Text = "Full Edit"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(200, 6)
        '
        'ShowMiscellaneousToolStripMenuItem
        '
        Me.ShowMiscellaneousToolStripMenuItem.Name = "ShowMiscellaneousToolStripMenuItem"
        Me.ShowMiscellaneousToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ShowMiscellaneousToolStripMenuItem.Text = "Show Miscellaneous"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(200, 6)
        '
        'FixLogMeInLinksToolStripMenuItem
        '
        Me.FixLogMeInLinksToolStripMenuItem.Name = "FixLogMeInLinksToolStripMenuItem"
        Me.FixLogMeInLinksToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.FixLogMeInLinksToolStripMenuItem.Text = "Fix LogMeIn Links"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(200, 6)
        '
        'CheckDSLOnBellPortalToolStripMenuItem
        '
        Me.CheckDSLOnBellPortalToolStripMenuItem.Name = "CheckDSLOnBellPortalToolStripMenuItem"
        Me.CheckDSLOnBellPortalToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.CheckDSLOnBellPortalToolStripMenuItem.Text = "Check DSL on Bell portal"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(200, 6)
        '
        'RcCallAccount
        '
        Me.RcCallAccount.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AskAgainToolStripMenuItem2})
        Me.RcCallAccount.Image = CType(resources.GetObject("RcCallAccount.Image"), System.Drawing.Image)
        Me.RcCallAccount.Name = "RcCallAccount"
        Me.RcCallAccount.Size = New System.Drawing.Size(203, 22)
        Me.RcCallAccount.Text = "Call: 000-000-0000"
        '
        'AskAgainToolStripMenuItem2
        '
        Me.AskAgainToolStripMenuItem2.Name = "AskAgainToolStripMenuItem2"
        Me.AskAgainToolStripMenuItem2.Size = New System.Drawing.Size(180, 22)
        Me.AskAgainToolStripMenuItem2.Text = "Ask Again"
        '
        'SelectPhoneToDialToolStripMenuItem
        '
        Me.SelectPhoneToDialToolStripMenuItem.Name = "SelectPhoneToDialToolStripMenuItem"
        Me.SelectPhoneToDialToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.SelectPhoneToDialToolStripMenuItem.Text = "Select Phone to Dial"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(200, 6)
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.CancelToolStripMenuItem.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Acount Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(228, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Ref. Num"
        '
        'GroupBoxFilters
        '
        Me.GroupBoxFilters.Controls.Add(Me.txtSearchReference)
        Me.GroupBoxFilters.Controls.Add(Me.txtSearchAccount)
        Me.GroupBoxFilters.Controls.Add(Me.txtSearchSomething)
        Me.GroupBoxFilters.Controls.Add(Me.Label5)
        Me.GroupBoxFilters.Controls.Add(Me.Label1)
        Me.GroupBoxFilters.Controls.Add(Me.cmdRefreashSearchBoxes)
        Me.GroupBoxFilters.Controls.Add(Me.Label2)
        Me.GroupBoxFilters.Enabled = False
        Me.GroupBoxFilters.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxFilters.Name = "GroupBoxFilters"
        Me.GroupBoxFilters.Size = New System.Drawing.Size(563, 76)
        Me.GroupBoxFilters.TabIndex = 0
        Me.GroupBoxFilters.TabStop = False
        Me.GroupBoxFilters.Text = "Search Boxes"
        '
        'txtSearchReference
        '
        Me.txtSearchReference.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSearchReference.Location = New System.Drawing.Point(231, 35)
        Me.txtSearchReference.Name = "txtSearchReference"
        Me.txtSearchReference.Size = New System.Drawing.Size(88, 20)
        Me.txtSearchReference.TabIndex = 1
        '
        'txtSearchAccount
        '
        Me.txtSearchAccount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSearchAccount.Location = New System.Drawing.Point(15, 35)
        Me.txtSearchAccount.Name = "txtSearchAccount"
        Me.txtSearchAccount.Size = New System.Drawing.Size(207, 20)
        Me.txtSearchAccount.TabIndex = 0
        '
        'txtSearchSomething
        '
        Me.txtSearchSomething.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSearchSomething.Location = New System.Drawing.Point(325, 35)
        Me.txtSearchSomething.Name = "txtSearchSomething"
        Me.txtSearchSomething.Size = New System.Drawing.Size(224, 20)
        Me.txtSearchSomething.TabIndex = 2
        Me.txtSearchSomething.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(322, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(185, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Multi-Search (space seperated words)"
        '
        'cmdRefreashSearchBoxes
        '
        Me.cmdRefreashSearchBoxes.Location = New System.Drawing.Point(98, 14)
        Me.cmdRefreashSearchBoxes.Name = "cmdRefreashSearchBoxes"
        Me.cmdRefreashSearchBoxes.Size = New System.Drawing.Size(124, 20)
        Me.cmdRefreashSearchBoxes.TabIndex = 3
        Me.cmdRefreashSearchBoxes.Text = "Refresh Search Boxes"
        Me.cmdRefreashSearchBoxes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRefreashSearchBoxes.UseVisualStyleBackColor = True
        '
        'cboReference
        '
        Me.cboReference.FormattingEnabled = True
        Me.cboReference.Location = New System.Drawing.Point(42, 163)
        Me.cboReference.Name = "cboReference"
        Me.cboReference.Size = New System.Drawing.Size(88, 21)
        Me.cboReference.Sorted = True
        Me.cboReference.TabIndex = 1
        '
        'txtAnyNumber
        '
        Me.txtAnyNumber.Location = New System.Drawing.Point(40, 226)
        Me.txtAnyNumber.Name = "txtAnyNumber"
        Me.txtAnyNumber.Size = New System.Drawing.Size(220, 20)
        Me.txtAnyNumber.TabIndex = 6
        Me.txtAnyNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(39, 210)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(173, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Search for Name or Phone Number"
        '
        'cboAccounts
        '
        Me.cboAccounts.FormattingEnabled = True
        Me.cboAccounts.Location = New System.Drawing.Point(40, 121)
        Me.cboAccounts.Name = "cboAccounts"
        Me.cboAccounts.Size = New System.Drawing.Size(210, 21)
        Me.cboAccounts.Sorted = True
        Me.cboAccounts.TabIndex = 0
        '
        'txtSearchForSomething
        '
        Me.txtSearchForSomething.Location = New System.Drawing.Point(133, 64)
        Me.txtSearchForSomething.Name = "txtSearchForSomething"
        Me.txtSearchForSomething.Size = New System.Drawing.Size(87, 20)
        Me.txtSearchForSomething.TabIndex = 10
        Me.txtSearchForSomething.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(130, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Contact"
        '
        'txtCorporation
        '
        Me.txtCorporation.Location = New System.Drawing.Point(40, 65)
        Me.txtCorporation.Name = "txtCorporation"
        Me.txtCorporation.Size = New System.Drawing.Size(87, 20)
        Me.txtCorporation.TabIndex = 8
        Me.txtCorporation.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(37, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Corporation"
        '
        'GroupBoxAccounts
        '
        Me.GroupBoxAccounts.Controls.Add(Me.cmdRefreshAccounts)
        Me.GroupBoxAccounts.Controls.Add(Me.lstAccounts)
        Me.GroupBoxAccounts.Controls.Add(Me.chkSameCorporation)
        Me.GroupBoxAccounts.Enabled = False
        Me.GroupBoxAccounts.Location = New System.Drawing.Point(12, 100)
        Me.GroupBoxAccounts.Name = "GroupBoxAccounts"
        Me.GroupBoxAccounts.Size = New System.Drawing.Size(563, 194)
        Me.GroupBoxAccounts.TabIndex = 1
        Me.GroupBoxAccounts.TabStop = False
        Me.GroupBoxAccounts.Text = "Found Profiles"
        '
        'cmdRefreshAccounts
        '
        Me.cmdRefreshAccounts.Location = New System.Drawing.Point(470, 0)
        Me.cmdRefreshAccounts.Name = "cmdRefreshAccounts"
        Me.cmdRefreshAccounts.Size = New System.Drawing.Size(75, 19)
        Me.cmdRefreshAccounts.TabIndex = 1
        Me.cmdRefreshAccounts.Text = "Refresh"
        Me.cmdRefreshAccounts.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRefreshAccounts.UseVisualStyleBackColor = True
        '
        'chkSameCorporation
        '
        Me.chkSameCorporation.AutoSize = True
        Me.chkSameCorporation.Location = New System.Drawing.Point(317, 1)
        Me.chkSameCorporation.Name = "chkSameCorporation"
        Me.chkSameCorporation.Size = New System.Drawing.Size(134, 17)
        Me.chkSameCorporation.TabIndex = 1
        Me.chkSameCorporation.Text = "Same Corporation Only"
        Me.chkSameCorporation.UseVisualStyleBackColor = True
        '
        'GroupBoxContacts
        '
        Me.GroupBoxContacts.Controls.Add(Me.cmdSearchExtensions)
        Me.GroupBoxContacts.Controls.Add(Me.cmdSearchContact)
        Me.GroupBoxContacts.Controls.Add(Me.Label3)
        Me.GroupBoxContacts.Controls.Add(Me.txtSearchContact)
        Me.GroupBoxContacts.Controls.Add(Me.Button1)
        Me.GroupBoxContacts.Controls.Add(Me.lstContacts)
        Me.GroupBoxContacts.Location = New System.Drawing.Point(12, 303)
        Me.GroupBoxContacts.Name = "GroupBoxContacts"
        Me.GroupBoxContacts.Size = New System.Drawing.Size(563, 229)
        Me.GroupBoxContacts.TabIndex = 2
        Me.GroupBoxContacts.TabStop = False
        Me.GroupBoxContacts.Text = "Found Contacts for (No Account Selected)"
        '
        'cmdSearchExtensions
        '
        Me.cmdSearchExtensions.Image = CType(resources.GetObject("cmdSearchExtensions.Image"), System.Drawing.Image)
        Me.cmdSearchExtensions.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSearchExtensions.Location = New System.Drawing.Point(15, 15)
        Me.cmdSearchExtensions.Name = "cmdSearchExtensions"
        Me.cmdSearchExtensions.Size = New System.Drawing.Size(75, 21)
        Me.cmdSearchExtensions.TabIndex = 6
        Me.cmdSearchExtensions.Text = "Search"
        Me.cmdSearchExtensions.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.cmdSearchExtensions, "Search for Contact Name in Phone Extension  Database")
        Me.cmdSearchExtensions.UseVisualStyleBackColor = True
        '
        'cmdSearchContact
        '
        Me.cmdSearchContact.Image = My.Resources.Resources.FIND
        Me.cmdSearchContact.Location = New System.Drawing.Point(426, 11)
        Me.cmdSearchContact.Name = "cmdSearchContact"
        Me.cmdSearchContact.Size = New System.Drawing.Size(25, 21)
        Me.cmdSearchContact.TabIndex = 5
        Me.cmdSearchContact.Text = "<"
        Me.cmdSearchContact.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSearchContact.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(256, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Find"
        '
        'txtSearchContact
        '
        Me.txtSearchContact.Location = New System.Drawing.Point(289, 12)
        Me.txtSearchContact.Name = "txtSearchContact"
        Me.txtSearchContact.Size = New System.Drawing.Size(131, 20)
        Me.txtSearchContact.TabIndex = 3
        Me.txtSearchContact.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(470, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 21)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Refresh"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lstContacts
        '
        Me.lstContacts.ContextMenuStrip = Me.RcContactList
        Me.lstContacts.HideSelection = False
        Me.lstContacts.Location = New System.Drawing.Point(15, 38)
        Me.lstContacts.Name = "lstContacts"
        Me.lstContacts.Size = New System.Drawing.Size(534, 178)
        Me.lstContacts.TabIndex = 0
        Me.lstContacts.UseCompatibleStateImageBehavior = False
        '
        'RcContactList
        '
        Me.RcContactList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNewToolStripMenuItem, Me.EditToolStripMenuItem, Me.ToolStripMenuItem23, Me.mnuEmailThisContact, Me.ToolStripMenuItem24, Me.CopyToClipboardToolStripMenuItem, Me.ToolStripMenuItem2, Me.DialUsingAccount, Me.DialUsingCell, Me.ToolStripMenuItem3, Me.DeleteToolStripMenuItem, Me.ToolStripMenuItem14, Me.CancelToolStripMenuItem1})
        Me.RcContactList.Name = "ContextMenuStripContact"
        Me.RcContactList.Size = New System.Drawing.Size(181, 232)
        '
        'AddNewToolStripMenuItem
        '
        Me.AddNewToolStripMenuItem.Image = My.Resources.Resources.plus
        Me.AddNewToolStripMenuItem.Name = "AddNewToolStripMenuItem"
        Me.AddNewToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AddNewToolStripMenuItem.Text = "Add New"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Image = My.Resources.Resources.Edit
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(177, 6)
        '
        'mnuEmailThisContact
        '
        Me.mnuEmailThisContact.Image = My.Resources.Resources.Email1
        Me.mnuEmailThisContact.Name = "mnuEmailThisContact"
        Me.mnuEmailThisContact.Size = New System.Drawing.Size(180, 22)
        Me.mnuEmailThisContact.Text = "Email This Contact"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(177, 6)
        '
        'CopyToClipboardToolStripMenuItem
        '
        Me.CopyToClipboardToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyFullName, Me.mnuCopyPhoneNumber, Me.ToolStripMenuItem19, Me.mnuCopyAnyDeskID, Me.mnuCopyIpAddress, Me.ToolStripMenuItem16, Me.mnuCopyEmailAddress, Me.mnuCopyEmailUserName, Me.mnuCopyEmailPassword, Me.ToolStripMenuItem20, Me.mnuCopyUserName, Me.mnuCopyUserPassword, Me.ToolStripMenuItem21, Me.mnuCopyNotes, Me.ToolStripMenuItem22, Me.AsTABDelemitedToolStripMenuItem})
        Me.CopyToClipboardToolStripMenuItem.Image = My.Resources.Resources.copy3
        Me.CopyToClipboardToolStripMenuItem.Name = "CopyToClipboardToolStripMenuItem"
        Me.CopyToClipboardToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.CopyToClipboardToolStripMenuItem.Text = "Copy to Clipboard"
        '
        'mnuCopyFullName
        '
        Me.mnuCopyFullName.Name = "mnuCopyFullName"
        Me.mnuCopyFullName.Size = New System.Drawing.Size(180, 22)
        Me.mnuCopyFullName.Text = "Full Name"
        '
        'mnuCopyPhoneNumber
        '
        Me.mnuCopyPhoneNumber.Name = "mnuCopyPhoneNumber"
        Me.mnuCopyPhoneNumber.Size = New System.Drawing.Size(180, 22)
        Me.mnuCopyPhoneNumber.Text = "Phone Number"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(177, 6)
        '
        'mnuCopyAnyDeskID
        '
        Me.mnuCopyAnyDeskID.Name = "mnuCopyAnyDeskID"
        Me.mnuCopyAnyDeskID.Size = New System.Drawing.Size(180, 22)
        Me.mnuCopyAnyDeskID.Text = "AnyDesk ID"
        '
        'mnuCopyIpAddress
        '
        Me.mnuCopyIpAddress.Name = "mnuCopyIpAddress"
        Me.mnuCopyIpAddress.Size = New System.Drawing.Size(180, 22)
        Me.mnuCopyIpAddress.Text = "IP Address (URL)"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(177, 6)
        '
        'mnuCopyEmailAddress
        '
        Me.mnuCopyEmailAddress.Name = "mnuCopyEmailAddress"
        Me.mnuCopyEmailAddress.Size = New System.Drawing.Size(180, 22)
        Me.mnuCopyEmailAddress.Text = "Email Address"
        '
        'mnuCopyEmailUserName
        '
        Me.mnuCopyEmailUserName.Name = "mnuCopyEmailUserName"
        Me.mnuCopyEmailUserName.Size = New System.Drawing.Size(180, 22)
        Me.mnuCopyEmailUserName.Text = "Email User Name"
        '
        'mnuCopyEmailPassword
        '
        Me.mnuCopyEmailPassword.Name = "mnuCopyEmailPassword"
        Me.mnuCopyEmailPassword.Size = New System.Drawing.Size(180, 22)
        Me.mnuCopyEmailPassword.Text = "Email Password"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(177, 6)
        '
        'mnuCopyUserName
        '
        Me.mnuCopyUserName.Name = "mnuCopyUserName"
        Me.mnuCopyUserName.Size = New System.Drawing.Size(180, 22)
        Me.mnuCopyUserName.Text = "User Name"
        '
        'mnuCopyUserPassword
        '
        Me.mnuCopyUserPassword.Name = "mnuCopyUserPassword"
        Me.mnuCopyUserPassword.Size = New System.Drawing.Size(180, 22)
        Me.mnuCopyUserPassword.Text = "User Password"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(177, 6)
        '
        'mnuCopyNotes
        '
        Me.mnuCopyNotes.Name = "mnuCopyNotes"
        Me.mnuCopyNotes.Size = New System.Drawing.Size(180, 22)
        Me.mnuCopyNotes.Text = "Notes"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(177, 6)
        '
        'AsTABDelemitedToolStripMenuItem
        '
        Me.AsTABDelemitedToolStripMenuItem.Name = "AsTABDelemitedToolStripMenuItem"
        Me.AsTABDelemitedToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AsTABDelemitedToolStripMenuItem.Text = "As TAB Delemited"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(177, 6)
        '
        'DialUsingAccount
        '
        Me.DialUsingAccount.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AskAgainToolStripMenuItem1})
        Me.DialUsingAccount.Image = CType(resources.GetObject("DialUsingAccount.Image"), System.Drawing.Image)
        Me.DialUsingAccount.Name = "DialUsingAccount"
        Me.DialUsingAccount.Size = New System.Drawing.Size(180, 22)
        Me.DialUsingAccount.Text = "Call Using: "
        '
        'AskAgainToolStripMenuItem1
        '
        Me.AskAgainToolStripMenuItem1.Name = "AskAgainToolStripMenuItem1"
        Me.AskAgainToolStripMenuItem1.Size = New System.Drawing.Size(127, 22)
        Me.AskAgainToolStripMenuItem1.Text = "Ask Again"
        '
        'DialUsingCell
        '
        Me.DialUsingCell.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AskAgainToolStripMenuItem})
        Me.DialUsingCell.Image = CType(resources.GetObject("DialUsingCell.Image"), System.Drawing.Image)
        Me.DialUsingCell.Name = "DialUsingCell"
        Me.DialUsingCell.Size = New System.Drawing.Size(180, 22)
        Me.DialUsingCell.Text = "Cell Phone: "
        '
        'AskAgainToolStripMenuItem
        '
        Me.AskAgainToolStripMenuItem.Name = "AskAgainToolStripMenuItem"
        Me.AskAgainToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.AskAgainToolStripMenuItem.Text = "Ask Again"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(177, 6)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Enabled = False
        Me.DeleteToolStripMenuItem.Image = My.Resources.Resources.Delete
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(177, 6)
        '
        'CancelToolStripMenuItem1
        '
        Me.CancelToolStripMenuItem1.Name = "CancelToolStripMenuItem1"
        Me.CancelToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.CancelToolStripMenuItem1.Text = "Cancel"
        '
        'GroupBoxUsing
        '
        Me.GroupBoxUsing.Controls.Add(Me.rbRustDesk)
        Me.GroupBoxUsing.Controls.Add(Me.RadioButton2)
        Me.GroupBoxUsing.Controls.Add(Me.RadioButton3)
        Me.GroupBoxUsing.Controls.Add(Me.rdAnyDesk)
        Me.GroupBoxUsing.Controls.Add(Me.rdWinbox)
        Me.GroupBoxUsing.Controls.Add(Me.rdvSphere)
        Me.GroupBoxUsing.Controls.Add(Me.rdPutty)
        Me.GroupBoxUsing.Controls.Add(Me.rdAmmyy)
        Me.GroupBoxUsing.Controls.Add(Me.rdTeamViewer)
        Me.GroupBoxUsing.Controls.Add(Me.rdGrEsxi)
        Me.GroupBoxUsing.Controls.Add(Me.rdWebBrowser)
        Me.GroupBoxUsing.Controls.Add(Me.rdRemoteDesktop)
        Me.GroupBoxUsing.Location = New System.Drawing.Point(587, 100)
        Me.GroupBoxUsing.Name = "GroupBoxUsing"
        Me.GroupBoxUsing.Size = New System.Drawing.Size(330, 148)
        Me.GroupBoxUsing.TabIndex = 4
        Me.GroupBoxUsing.TabStop = False
        Me.GroupBoxUsing.Text = "Connect Using"
        '
        'rbRustDesk
        '
        Me.rbRustDesk.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbRustDesk.ContextMenuStrip = Me.rcRemoteButtons
        Me.rbRustDesk.Location = New System.Drawing.Point(220, 109)
        Me.rbRustDesk.Name = "rbRustDesk"
        Me.rbRustDesk.Size = New System.Drawing.Size(95, 22)
        Me.rbRustDesk.TabIndex = 11
        Me.rbRustDesk.Text = "RustDesk"
        Me.rbRustDesk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbRustDesk.UseVisualStyleBackColor = True
        '
        'rcRemoteButtons
        '
        Me.rcRemoteButtons.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RunToolStripMenuItem})
        Me.rcRemoteButtons.Name = "ContextMenuStrip1"
        Me.rcRemoteButtons.Size = New System.Drawing.Size(99, 26)
        '
        'RunToolStripMenuItem
        '
        Me.RunToolStripMenuItem.Name = "RunToolStripMenuItem"
        Me.RunToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.RunToolStripMenuItem.Text = "Run "
        '
        'RadioButton2
        '
        Me.RadioButton2.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton2.ContextMenuStrip = Me.rcRemoteButtons
        Me.RadioButton2.Location = New System.Drawing.Point(119, 109)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(95, 22)
        Me.RadioButton2.TabIndex = 10
        Me.RadioButton2.Text = " "
        Me.RadioButton2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton3.ContextMenuStrip = Me.rcRemoteButtons
        Me.RadioButton3.Location = New System.Drawing.Point(18, 109)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(95, 22)
        Me.RadioButton3.TabIndex = 9
        Me.RadioButton3.Text = " "
        Me.RadioButton3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'rdAnyDesk
        '
        Me.rdAnyDesk.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdAnyDesk.ContextMenuStrip = Me.rcRemoteButtons
        Me.rdAnyDesk.Location = New System.Drawing.Point(220, 81)
        Me.rdAnyDesk.Name = "rdAnyDesk"
        Me.rdAnyDesk.Size = New System.Drawing.Size(95, 22)
        Me.rdAnyDesk.TabIndex = 8
        Me.rdAnyDesk.Text = "AnyDesk"
        Me.rdAnyDesk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdAnyDesk.UseVisualStyleBackColor = True
        '
        'rdWinbox
        '
        Me.rdWinbox.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdWinbox.ContextMenuStrip = Me.rcRemoteButtons
        Me.rdWinbox.Location = New System.Drawing.Point(220, 53)
        Me.rdWinbox.Name = "rdWinbox"
        Me.rdWinbox.Size = New System.Drawing.Size(95, 22)
        Me.rdWinbox.TabIndex = 7
        Me.rdWinbox.Text = "Winbox"
        Me.rdWinbox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdWinbox.UseVisualStyleBackColor = True
        '
        'rdvSphere
        '
        Me.rdvSphere.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdvSphere.ContextMenuStrip = Me.rcRemoteButtons
        Me.rdvSphere.Location = New System.Drawing.Point(220, 25)
        Me.rdvSphere.Name = "rdvSphere"
        Me.rdvSphere.Size = New System.Drawing.Size(95, 22)
        Me.rdvSphere.TabIndex = 6
        Me.rdvSphere.Text = "vSphere"
        Me.rdvSphere.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdvSphere.UseVisualStyleBackColor = True
        '
        'rdPutty
        '
        Me.rdPutty.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdPutty.ContextMenuStrip = Me.rcRemoteButtons
        Me.rdPutty.Location = New System.Drawing.Point(119, 81)
        Me.rdPutty.Name = "rdPutty"
        Me.rdPutty.Size = New System.Drawing.Size(95, 22)
        Me.rdPutty.TabIndex = 5
        Me.rdPutty.Text = "Putty"
        Me.rdPutty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdPutty.UseVisualStyleBackColor = True
        '
        'rdAmmyy
        '
        Me.rdAmmyy.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdAmmyy.ContextMenuStrip = Me.rcRemoteButtons
        Me.rdAmmyy.Location = New System.Drawing.Point(18, 81)
        Me.rdAmmyy.Name = "rdAmmyy"
        Me.rdAmmyy.Size = New System.Drawing.Size(95, 22)
        Me.rdAmmyy.TabIndex = 2
        Me.rdAmmyy.Text = "FileZilla SFTP"
        Me.rdAmmyy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdAmmyy.UseVisualStyleBackColor = True
        '
        'rdTeamViewer
        '
        Me.rdTeamViewer.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdTeamViewer.ContextMenuStrip = Me.rcRemoteButtons
        Me.rdTeamViewer.Location = New System.Drawing.Point(119, 53)
        Me.rdTeamViewer.Name = "rdTeamViewer"
        Me.rdTeamViewer.Size = New System.Drawing.Size(95, 22)
        Me.rdTeamViewer.TabIndex = 4
        Me.rdTeamViewer.Text = "Team Viewer"
        Me.rdTeamViewer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdTeamViewer.UseVisualStyleBackColor = True
        '
        'rdGrEsxi
        '
        Me.rdGrEsxi.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdGrEsxi.ContextMenuStrip = Me.rcRemoteButtons
        Me.rdGrEsxi.Location = New System.Drawing.Point(18, 53)
        Me.rdGrEsxi.Name = "rdGrEsxi"
        Me.rdGrEsxi.Size = New System.Drawing.Size(95, 22)
        Me.rdGrEsxi.TabIndex = 1
        Me.rdGrEsxi.Text = "GR-Esxi"
        Me.rdGrEsxi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdGrEsxi.UseVisualStyleBackColor = True
        '
        'rdWebBrowser
        '
        Me.rdWebBrowser.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdWebBrowser.ContextMenuStrip = Me.rcRemoteButtons
        Me.rdWebBrowser.Location = New System.Drawing.Point(119, 25)
        Me.rdWebBrowser.Name = "rdWebBrowser"
        Me.rdWebBrowser.Size = New System.Drawing.Size(95, 22)
        Me.rdWebBrowser.TabIndex = 3
        Me.rdWebBrowser.Text = "Web Browser"
        Me.rdWebBrowser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdWebBrowser.UseVisualStyleBackColor = True
        '
        'rdRemoteDesktop
        '
        Me.rdRemoteDesktop.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdRemoteDesktop.ContextMenuStrip = Me.rcRemoteButtons
        Me.rdRemoteDesktop.Location = New System.Drawing.Point(18, 25)
        Me.rdRemoteDesktop.Name = "rdRemoteDesktop"
        Me.rdRemoteDesktop.Size = New System.Drawing.Size(95, 22)
        Me.rdRemoteDesktop.TabIndex = 0
        Me.rdRemoteDesktop.Text = "Remote Desktop"
        Me.rdRemoteDesktop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdRemoteDesktop.UseVisualStyleBackColor = True
        '
        'lstLastConnected
        '
        Me.lstLastConnected.HideSelection = False
        Me.lstLastConnected.Location = New System.Drawing.Point(24, 422)
        Me.lstLastConnected.Name = "lstLastConnected"
        Me.lstLastConnected.Size = New System.Drawing.Size(297, 81)
        Me.lstLastConnected.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.lstLastConnected, "Who Last Connected")
        Me.lstLastConnected.UseCompatibleStateImageBehavior = False
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(20, 76)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(53, 13)
        Me.lblPassword.TabIndex = 11
        Me.lblPassword.Text = "Password"
        '
        'txtUserPassword
        '
        Me.txtUserPassword.Location = New System.Drawing.Point(104, 73)
        Me.txtUserPassword.Name = "txtUserPassword"
        Me.txtUserPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtUserPassword.Size = New System.Drawing.Size(148, 20)
        Me.txtUserPassword.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "User Name"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(104, 47)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(148, 20)
        Me.txtUserName.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "ID or IP"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(104, 21)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(148, 20)
        Me.txtAddress.TabIndex = 6
        '
        'GroupBoxProperties
        '
        Me.GroupBoxProperties.Controls.Add(Me.chkPreserve)
        Me.GroupBoxProperties.Controls.Add(Me.cmdSendCredential)
        Me.GroupBoxProperties.Controls.Add(Me.chkDomain)
        Me.GroupBoxProperties.Controls.Add(Me.chkAccountIP)
        Me.GroupBoxProperties.Controls.Add(Me.txtAddress)
        Me.GroupBoxProperties.Controls.Add(Me.Label9)
        Me.GroupBoxProperties.Controls.Add(Me.txtUserName)
        Me.GroupBoxProperties.Controls.Add(Me.Label8)
        Me.GroupBoxProperties.Controls.Add(Me.txtUserPassword)
        Me.GroupBoxProperties.Controls.Add(Me.lblPassword)
        Me.GroupBoxProperties.Controls.Add(Me.cmdConnect)
        Me.GroupBoxProperties.Location = New System.Drawing.Point(587, 254)
        Me.GroupBoxProperties.Name = "GroupBoxProperties"
        Me.GroupBoxProperties.Size = New System.Drawing.Size(330, 139)
        Me.GroupBoxProperties.TabIndex = 5
        Me.GroupBoxProperties.TabStop = False
        Me.GroupBoxProperties.Text = "Connection Properties"
        '
        'chkPreserve
        '
        Me.chkPreserve.AutoSize = True
        Me.chkPreserve.Location = New System.Drawing.Point(83, 25)
        Me.chkPreserve.Name = "chkPreserve"
        Me.chkPreserve.Size = New System.Drawing.Size(15, 14)
        Me.chkPreserve.TabIndex = 14
        Me.chkPreserve.TabStop = False
        Me.chkPreserve.UseVisualStyleBackColor = True
        '
        'cmdSendCredential
        '
        Me.cmdSendCredential.Location = New System.Drawing.Point(258, 73)
        Me.cmdSendCredential.Name = "cmdSendCredential"
        Me.cmdSendCredential.Size = New System.Drawing.Size(57, 20)
        Me.cmdSendCredential.TabIndex = 13
        Me.cmdSendCredential.Text = "Send"
        Me.ToolTip1.SetToolTip(Me.cmdSendCredential, "Open a Form to allow you to send" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the User Name and Password" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "using the SendKeys function.")
        Me.cmdSendCredential.UseVisualStyleBackColor = True
        '
        'chkDomain
        '
        Me.chkDomain.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkDomain.Checked = True
        Me.chkDomain.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDomain.Location = New System.Drawing.Point(258, 47)
        Me.chkDomain.Name = "chkDomain"
        Me.chkDomain.Size = New System.Drawing.Size(57, 20)
        Me.chkDomain.TabIndex = 10
        Me.chkDomain.Text = "Domain"
        Me.chkDomain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkDomain, "Format the User Name using the Domain Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from the selected Profile")
        Me.chkDomain.UseVisualStyleBackColor = True
        '
        'chkAccountIP
        '
        Me.chkAccountIP.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkAccountIP.Location = New System.Drawing.Point(258, 21)
        Me.chkAccountIP.Name = "chkAccountIP"
        Me.chkAccountIP.Size = New System.Drawing.Size(57, 20)
        Me.chkAccountIP.TabIndex = 7
        Me.chkAccountIP.Text = "Con.IP"
        Me.chkAccountIP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkAccountIP, "Switch between using the Profile IP or the Contact IP")
        Me.chkAccountIP.UseVisualStyleBackColor = True
        '
        'cmdConnect
        '
        Me.cmdConnect.Location = New System.Drawing.Point(23, 99)
        Me.cmdConnect.Name = "cmdConnect"
        Me.cmdConnect.Size = New System.Drawing.Size(292, 25)
        Me.cmdConnect.TabIndex = 0
        Me.cmdConnect.Text = "Connect"
        Me.ToolTip1.SetToolTip(Me.cmdConnect, "Connect using selected Parameters")
        Me.cmdConnect.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdKnowledge)
        Me.GroupBox1.Controls.Add(Me.cmdMikrotikMe)
        Me.GroupBox1.Controls.Add(Me.cmdAnyDesk)
        Me.GroupBox1.Controls.Add(Me.lblSeconds)
        Me.GroupBox1.Controls.Add(Me.cmdPhone)
        Me.GroupBox1.Controls.Add(Me.cmdSettings)
        Me.GroupBox1.Location = New System.Drawing.Point(587, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(330, 76)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Connection Level"
        '
        'cmdKnowledge
        '
        Me.cmdKnowledge.Image = CType(resources.GetObject("cmdKnowledge.Image"), System.Drawing.Image)
        Me.cmdKnowledge.Location = New System.Drawing.Point(267, 22)
        Me.cmdKnowledge.Name = "cmdKnowledge"
        Me.cmdKnowledge.Size = New System.Drawing.Size(48, 41)
        Me.cmdKnowledge.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmdKnowledge, "Open the Knowledge List")
        Me.cmdKnowledge.UseVisualStyleBackColor = True
        '
        'cmdMikrotikMe
        '
        Me.cmdMikrotikMe.Image = CType(resources.GetObject("cmdMikrotikMe.Image"), System.Drawing.Image)
        Me.cmdMikrotikMe.Location = New System.Drawing.Point(205, 22)
        Me.cmdMikrotikMe.Name = "cmdMikrotikMe"
        Me.cmdMikrotikMe.Size = New System.Drawing.Size(48, 41)
        Me.cmdMikrotikMe.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cmdMikrotikMe, "Open Mikrotik Me")
        Me.cmdMikrotikMe.UseVisualStyleBackColor = True
        '
        'cmdAnyDesk
        '
        Me.cmdAnyDesk.Image = CType(resources.GetObject("cmdAnyDesk.Image"), System.Drawing.Image)
        Me.cmdAnyDesk.Location = New System.Drawing.Point(143, 22)
        Me.cmdAnyDesk.Name = "cmdAnyDesk"
        Me.cmdAnyDesk.Size = New System.Drawing.Size(48, 41)
        Me.cmdAnyDesk.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmdAnyDesk, "Open the AnyDesk List")
        Me.cmdAnyDesk.UseVisualStyleBackColor = True
        '
        'lblSeconds
        '
        Me.lblSeconds.AutoSize = True
        Me.lblSeconds.Location = New System.Drawing.Point(126, 1)
        Me.lblSeconds.Name = "lblSeconds"
        Me.lblSeconds.Size = New System.Drawing.Size(19, 13)
        Me.lblSeconds.TabIndex = 3
        Me.lblSeconds.Text = "60"
        Me.lblSeconds.Visible = False
        '
        'cmdPhone
        '
        Me.cmdPhone.Image = My.Resources.Resources.Phone1
        Me.cmdPhone.Location = New System.Drawing.Point(81, 22)
        Me.cmdPhone.Name = "cmdPhone"
        Me.cmdPhone.Size = New System.Drawing.Size(48, 41)
        Me.cmdPhone.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmdPhone, "Open the Phone Number selection form")
        Me.cmdPhone.UseVisualStyleBackColor = True
        '
        'cmdSettings
        '
        Me.cmdSettings.ContextMenuStrip = Me.ContextMenuStripOpenForms
        Me.cmdSettings.Image = My.Resources.Resources.Gear2
        Me.cmdSettings.Location = New System.Drawing.Point(19, 22)
        Me.cmdSettings.Name = "cmdSettings"
        Me.cmdSettings.Size = New System.Drawing.Size(48, 41)
        Me.cmdSettings.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmdSettings, "Open the Settings window")
        Me.cmdSettings.UseVisualStyleBackColor = True
        '
        'ContextMenuStripOpenForms
        '
        Me.ContextMenuStripOpenForms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenCasesServiceCallsToolStripMenuItem, Me.OpenMyTasksToolStripMenuItem, Me.OpenMikrotikMeToolStripMenuItem, Me.ToolStripMenuItem17, Me.ToolStripMenuItem18, Me.ShowErrorLogToolStripMenuItem, Me.CreateDesktopIconautoToolStripMenuItem, Me.ToolStripMenuItem25, Me.DialANumberToolStripMenuItem})
        Me.ContextMenuStripOpenForms.Name = "ContextMenuStrip1"
        Me.ContextMenuStripOpenForms.Size = New System.Drawing.Size(216, 170)
        '
        'OpenCasesServiceCallsToolStripMenuItem
        '
        Me.OpenCasesServiceCallsToolStripMenuItem.Name = "OpenCasesServiceCallsToolStripMenuItem"
        Me.OpenCasesServiceCallsToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.OpenCasesServiceCallsToolStripMenuItem.Text = "Open Cases (Service Calls)"
        '
        'OpenMyTasksToolStripMenuItem
        '
        Me.OpenMyTasksToolStripMenuItem.Name = "OpenMyTasksToolStripMenuItem"
        Me.OpenMyTasksToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.OpenMyTasksToolStripMenuItem.Text = "Open My Tasks"
        '
        'OpenMikrotikMeToolStripMenuItem
        '
        Me.OpenMikrotikMeToolStripMenuItem.Name = "OpenMikrotikMeToolStripMenuItem"
        Me.OpenMikrotikMeToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.OpenMikrotikMeToolStripMenuItem.Text = "Open MikrotikMe"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripMenuItem17.Text = "Open Projects"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(212, 6)
        '
        'ShowErrorLogToolStripMenuItem
        '
        Me.ShowErrorLogToolStripMenuItem.Name = "ShowErrorLogToolStripMenuItem"
        Me.ShowErrorLogToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.ShowErrorLogToolStripMenuItem.Text = "Show Error Log"
        '
        'CreateDesktopIconautoToolStripMenuItem
        '
        Me.CreateDesktopIconautoToolStripMenuItem.Name = "CreateDesktopIconautoToolStripMenuItem"
        Me.CreateDesktopIconautoToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.CreateDesktopIconautoToolStripMenuItem.Text = "Create Desktop Icon (auto)"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(212, 6)
        '
        'DialANumberToolStripMenuItem
        '
        Me.DialANumberToolStripMenuItem.Name = "DialANumberToolStripMenuItem"
        Me.DialANumberToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.DialANumberToolStripMenuItem.Text = "Dial A Number"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(707, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "                "
        '
        'Timer1Second
        '
        Me.Timer1Second.Enabled = True
        Me.Timer1Second.Interval = 1000
        '
        'GroupBoxHistory
        '
        Me.GroupBoxHistory.Controls.Add(Me.lstConnectionHistory)
        Me.GroupBoxHistory.Location = New System.Drawing.Point(12, 542)
        Me.GroupBoxHistory.Name = "GroupBoxHistory"
        Me.GroupBoxHistory.Size = New System.Drawing.Size(908, 146)
        Me.GroupBoxHistory.TabIndex = 2
        Me.GroupBoxHistory.TabStop = False
        Me.GroupBoxHistory.Text = "Connection History"
        '
        'lstConnectionHistory
        '
        Me.lstConnectionHistory.ContextMenuStrip = Me.RightClickHistory
        Me.lstConnectionHistory.HideSelection = False
        Me.lstConnectionHistory.Location = New System.Drawing.Point(15, 19)
        Me.lstConnectionHistory.Name = "lstConnectionHistory"
        Me.lstConnectionHistory.Size = New System.Drawing.Size(876, 111)
        Me.lstConnectionHistory.TabIndex = 0
        Me.lstConnectionHistory.UseCompatibleStateImageBehavior = False
        '
        'RightClickHistory
        '
        Me.RightClickHistory.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.ToolStripMenuItem10, Me.LoadThisRecordToolStripMenuItem, Me.ToolStripMenuItem4, Me.AddToFavoritesToolStripMenuItem, Me.ToolStripMenuItem5, Me.ShowOnlyMyConnectionsToolStripMenuItem, Me.ShowAllConnectionsToolStripMenuItem, Me.ToolStripMenuItem13, Me.CancelToolStripMenuItem2})
        Me.RightClickHistory.Name = "RightClickHistory"
        Me.RightClickHistory.Size = New System.Drawing.Size(222, 160)
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(218, 6)
        '
        'LoadThisRecordToolStripMenuItem
        '
        Me.LoadThisRecordToolStripMenuItem.Name = "LoadThisRecordToolStripMenuItem"
        Me.LoadThisRecordToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.LoadThisRecordToolStripMenuItem.Text = "Load This Record"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(218, 6)
        '
        'AddToFavoritesToolStripMenuItem
        '
        Me.AddToFavoritesToolStripMenuItem.Name = "AddToFavoritesToolStripMenuItem"
        Me.AddToFavoritesToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.AddToFavoritesToolStripMenuItem.Text = "Add to Favorites"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(218, 6)
        '
        'ShowOnlyMyConnectionsToolStripMenuItem
        '
        Me.ShowOnlyMyConnectionsToolStripMenuItem.Name = "ShowOnlyMyConnectionsToolStripMenuItem"
        Me.ShowOnlyMyConnectionsToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ShowOnlyMyConnectionsToolStripMenuItem.Text = "Show Only My Connections"
        '
        'ShowAllConnectionsToolStripMenuItem
        '
        Me.ShowAllConnectionsToolStripMenuItem.Name = "ShowAllConnectionsToolStripMenuItem"
        Me.ShowAllConnectionsToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ShowAllConnectionsToolStripMenuItem.Text = "Show All Connections"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(218, 6)
        '
        'CancelToolStripMenuItem2
        '
        Me.CancelToolStripMenuItem2.Name = "CancelToolStripMenuItem2"
        Me.CancelToolStripMenuItem2.Size = New System.Drawing.Size(221, 22)
        Me.CancelToolStripMenuItem2.Text = "Cancel"
        '
        'cmdHistory
        '
        Me.cmdHistory.Location = New System.Drawing.Point(40, 276)
        Me.cmdHistory.Name = "cmdHistory"
        Me.cmdHistory.Size = New System.Drawing.Size(61, 35)
        Me.cmdHistory.TabIndex = 6
        Me.cmdHistory.Text = "History"
        Me.ToolTip1.SetToolTip(Me.cmdHistory, "Show the History panel")
        Me.cmdHistory.UseVisualStyleBackColor = True
        '
        'GroupBoxBrowser
        '
        Me.GroupBoxBrowser.Controls.Add(Me.cmdHideBrowser)
        Me.GroupBoxBrowser.Controls.Add(Me.WebBrowserPhone)
        Me.GroupBoxBrowser.Location = New System.Drawing.Point(1201, 23)
        Me.GroupBoxBrowser.Name = "GroupBoxBrowser"
        Me.GroupBoxBrowser.Size = New System.Drawing.Size(823, 596)
        Me.GroupBoxBrowser.TabIndex = 8
        Me.GroupBoxBrowser.TabStop = False
        Me.GroupBoxBrowser.Text = "Web Browser"
        Me.GroupBoxBrowser.Visible = False
        '
        'cmdHideBrowser
        '
        Me.cmdHideBrowser.Location = New System.Drawing.Point(666, 19)
        Me.cmdHideBrowser.Name = "cmdHideBrowser"
        Me.cmdHideBrowser.Size = New System.Drawing.Size(140, 23)
        Me.cmdHideBrowser.TabIndex = 1
        Me.cmdHideBrowser.Text = "Hide Browser"
        Me.cmdHideBrowser.UseVisualStyleBackColor = True
        '
        'WebBrowserPhone
        '
        Me.WebBrowserPhone.Location = New System.Drawing.Point(15, 48)
        Me.WebBrowserPhone.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowserPhone.Name = "WebBrowserPhone"
        Me.WebBrowserPhone.Size = New System.Drawing.Size(791, 532)
        Me.WebBrowserPhone.TabIndex = 0
        '
        'cmdFavorites
        '
        Me.cmdFavorites.Enabled = False
        Me.cmdFavorites.Location = New System.Drawing.Point(104, 276)
        Me.cmdFavorites.Name = "cmdFavorites"
        Me.cmdFavorites.Size = New System.Drawing.Size(61, 35)
        Me.cmdFavorites.TabIndex = 9
        Me.cmdFavorites.Text = "Favorites"
        Me.ToolTip1.SetToolTip(Me.cmdFavorites, "Show the Favorites panel")
        Me.cmdFavorites.UseVisualStyleBackColor = True
        '
        'GroupBoxFavorites
        '
        Me.GroupBoxFavorites.Controls.Add(Me.lstFavorites)
        Me.GroupBoxFavorites.Location = New System.Drawing.Point(12, 542)
        Me.GroupBoxFavorites.Name = "GroupBoxFavorites"
        Me.GroupBoxFavorites.Size = New System.Drawing.Size(908, 146)
        Me.GroupBoxFavorites.TabIndex = 10
        Me.GroupBoxFavorites.TabStop = False
        Me.GroupBoxFavorites.Text = "Favorite Connections"
        '
        'lstFavorites
        '
        Me.lstFavorites.ContextMenuStrip = Me.RightClickFavorites
        Me.lstFavorites.HideSelection = False
        Me.lstFavorites.Location = New System.Drawing.Point(15, 19)
        Me.lstFavorites.Name = "lstFavorites"
        Me.lstFavorites.Size = New System.Drawing.Size(876, 111)
        Me.lstFavorites.TabIndex = 0
        Me.lstFavorites.UseCompatibleStateImageBehavior = False
        '
        'RightClickFavorites
        '
        Me.RightClickFavorites.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadConnectionToolStripMenuItem, Me.ToolStripMenuItem6, Me.SaveListToolStripMenuItem, Me.LoadListToolStripMenuItem, Me.ToolStripMenuItem7, Me.DeleteRowToolStripMenuItem, Me.ToolStripMenuItem8, Me.CancelToolStripMenuItem3})
        Me.RightClickFavorites.Name = "ContextMenuStrip1"
        Me.RightClickFavorites.Size = New System.Drawing.Size(166, 132)
        '
        'LoadConnectionToolStripMenuItem
        '
        Me.LoadConnectionToolStripMenuItem.Name = "LoadConnectionToolStripMenuItem"
        Me.LoadConnectionToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.LoadConnectionToolStripMenuItem.Text = "Load Connection"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(162, 6)
        '
        'SaveListToolStripMenuItem
        '
        Me.SaveListToolStripMenuItem.Name = "SaveListToolStripMenuItem"
        Me.SaveListToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.SaveListToolStripMenuItem.Text = "Save List"
        '
        'LoadListToolStripMenuItem
        '
        Me.LoadListToolStripMenuItem.Name = "LoadListToolStripMenuItem"
        Me.LoadListToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.LoadListToolStripMenuItem.Text = "Load list"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(162, 6)
        '
        'DeleteRowToolStripMenuItem
        '
        Me.DeleteRowToolStripMenuItem.Name = "DeleteRowToolStripMenuItem"
        Me.DeleteRowToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.DeleteRowToolStripMenuItem.Text = "Delete Row"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(162, 6)
        '
        'CancelToolStripMenuItem3
        '
        Me.CancelToolStripMenuItem3.Name = "CancelToolStripMenuItem3"
        Me.CancelToolStripMenuItem3.Size = New System.Drawing.Size(165, 22)
        Me.CancelToolStripMenuItem3.Text = "Cancel"
        '
        'lblMySqlConnected
        '
        Me.lblMySqlConnected.Location = New System.Drawing.Point(797, 9)
        Me.lblMySqlConnected.Name = "lblMySqlConnected"
        Me.lblMySqlConnected.Size = New System.Drawing.Size(112, 17)
        Me.lblMySqlConnected.TabIndex = 5
        Me.lblMySqlConnected.Text = "MySQL Disconnected"
        Me.lblMySqlConnected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1Seconds
        '
        Me.Timer1Seconds.Interval = 1000
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(587, 88)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(330, 12)
        Me.lblStatus.TabIndex = 12
        Me.lblStatus.Text = "0"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdAccountLevel
        '
        Me.rdAccountLevel.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdAccountLevel.Image = CType(resources.GetObject("rdAccountLevel.Image"), System.Drawing.Image)
        Me.rdAccountLevel.Location = New System.Drawing.Point(24, 532)
        Me.rdAccountLevel.Name = "rdAccountLevel"
        Me.rdAccountLevel.Size = New System.Drawing.Size(48, 39)
        Me.rdAccountLevel.TabIndex = 0
        Me.rdAccountLevel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.rdAccountLevel, "Connect to selected Profile")
        Me.rdAccountLevel.UseVisualStyleBackColor = True
        '
        'rdContactLevel
        '
        Me.rdContactLevel.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdContactLevel.Image = CType(resources.GetObject("rdContactLevel.Image"), System.Drawing.Image)
        Me.rdContactLevel.Location = New System.Drawing.Point(85, 532)
        Me.rdContactLevel.Name = "rdContactLevel"
        Me.rdContactLevel.Size = New System.Drawing.Size(48, 39)
        Me.rdContactLevel.TabIndex = 1
        Me.rdContactLevel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.rdContactLevel, "Connect to selected Contact")
        Me.rdContactLevel.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lstLastConnected)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtSearchForSomething)
        Me.GroupBox3.Controls.Add(Me.cmdSaveLmiAccountInfo)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtAccountUser)
        Me.GroupBox3.Controls.Add(Me.cboAccounts)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.rdAccountLevel)
        Me.GroupBox3.Controls.Add(Me.txtAccountPassword)
        Me.GroupBox3.Controls.Add(Me.rdContactLevel)
        Me.GroupBox3.Controls.Add(Me.cboReference)
        Me.GroupBox3.Controls.Add(Me.lblAccountPassword)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtAnyNumber)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtCorporation)
        Me.GroupBox3.Controls.Add(Me.cmdHistory)
        Me.GroupBox3.Controls.Add(Me.cmdFavorites)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(983, 48)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(321, 624)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(39, 147)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Ref. Num"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(39, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Acount Name"
        '
        'cmdSaveLmiAccountInfo
        '
        Me.cmdSaveLmiAccountInfo.Location = New System.Drawing.Point(256, 379)
        Me.cmdSaveLmiAccountInfo.Name = "cmdSaveLmiAccountInfo"
        Me.cmdSaveLmiAccountInfo.Size = New System.Drawing.Size(57, 20)
        Me.cmdSaveLmiAccountInfo.TabIndex = 4
        Me.cmdSaveLmiAccountInfo.Text = "Save"
        Me.cmdSaveLmiAccountInfo.UseVisualStyleBackColor = True
        '
        'txtAccountUser
        '
        Me.txtAccountUser.Location = New System.Drawing.Point(102, 346)
        Me.txtAccountUser.Name = "txtAccountUser"
        Me.txtAccountUser.Size = New System.Drawing.Size(213, 20)
        Me.txtAccountUser.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 349)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Lmi Acc. User"
        '
        'txtAccountPassword
        '
        Me.txtAccountPassword.Location = New System.Drawing.Point(102, 379)
        Me.txtAccountPassword.Name = "txtAccountPassword"
        Me.txtAccountPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtAccountPassword.Size = New System.Drawing.Size(148, 20)
        Me.txtAccountPassword.TabIndex = 3
        '
        'lblAccountPassword
        '
        Me.lblAccountPassword.AutoSize = True
        Me.lblAccountPassword.Location = New System.Drawing.Point(18, 382)
        Me.lblAccountPassword.Name = "lblAccountPassword"
        Me.lblAccountPassword.Size = New System.Drawing.Size(77, 13)
        Me.lblAccountPassword.TabIndex = 2
        Me.lblAccountPassword.Text = "Lmi Acc. Pass."
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnlyMineToolStripMenuItem, Me.ShowALLUsersToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 48)
        '
        'OnlyMineToolStripMenuItem
        '
        Me.OnlyMineToolStripMenuItem.Name = "OnlyMineToolStripMenuItem"
        Me.OnlyMineToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.OnlyMineToolStripMenuItem.Text = "Show Only Mine"
        '
        'ShowALLUsersToolStripMenuItem
        '
        Me.ShowALLUsersToolStripMenuItem.Name = "ShowALLUsersToolStripMenuItem"
        Me.ShowALLUsersToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ShowALLUsersToolStripMenuItem.Text = "Show ALL Users"
        '
        'GroupBoxSearch
        '
        Me.GroupBoxSearch.Controls.Add(Me.lstSearch)
        Me.GroupBoxSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBoxSearch.Location = New System.Drawing.Point(12, 73)
        Me.GroupBoxSearch.Name = "GroupBoxSearch"
        Me.GroupBoxSearch.Size = New System.Drawing.Size(563, 459)
        Me.GroupBoxSearch.TabIndex = 14
        Me.GroupBoxSearch.TabStop = False
        Me.GroupBoxSearch.Text = "Search"
        Me.GroupBoxSearch.Visible = False
        '
        'lstSearch
        '
        Me.lstSearch.BackColor = System.Drawing.Color.LemonChiffon
        Me.lstSearch.HideSelection = False
        Me.lstSearch.Location = New System.Drawing.Point(15, 19)
        Me.lstSearch.Name = "lstSearch"
        Me.lstSearch.Size = New System.Drawing.Size(530, 423)
        Me.lstSearch.TabIndex = 0
        Me.lstSearch.UseCompatibleStateImageBehavior = False
        '
        'lstSearchAccount
        '
        Me.lstSearchAccount.BackColor = System.Drawing.Color.LemonChiffon
        Me.lstSearchAccount.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstSearchAccount.FullRowSelect = True
        Me.lstSearchAccount.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstSearchAccount.HideSelection = False
        Me.lstSearchAccount.Location = New System.Drawing.Point(27, 71)
        Me.lstSearchAccount.MultiSelect = False
        Me.lstSearchAccount.Name = "lstSearchAccount"
        Me.lstSearchAccount.Size = New System.Drawing.Size(207, 250)
        Me.lstSearchAccount.TabIndex = 1
        Me.lstSearchAccount.UseCompatibleStateImageBehavior = False
        Me.lstSearchAccount.View = System.Windows.Forms.View.Details
        Me.lstSearchAccount.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Name"
        Me.ColumnHeader2.Width = 179
        '
        'lstSearchReference
        '
        Me.lstSearchReference.BackColor = System.Drawing.Color.LemonChiffon
        Me.lstSearchReference.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lstSearchReference.FullRowSelect = True
        Me.lstSearchReference.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstSearchReference.HideSelection = False
        Me.lstSearchReference.Location = New System.Drawing.Point(243, 71)
        Me.lstSearchReference.MultiSelect = False
        Me.lstSearchReference.Name = "lstSearchReference"
        Me.lstSearchReference.Size = New System.Drawing.Size(135, 250)
        Me.lstSearchReference.TabIndex = 2
        Me.lstSearchReference.UseCompatibleStateImageBehavior = False
        Me.lstSearchReference.View = System.Windows.Forms.View.Details
        Me.lstSearchReference.Visible = False
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "ID"
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Reference"
        Me.ColumnHeader4.Width = 106
        '
        'RemoteCommandActive
        '
        Me.RemoteCommandActive.AutoSize = True
        Me.RemoteCommandActive.Location = New System.Drawing.Point(905, 290)
        Me.RemoteCommandActive.Name = "RemoteCommandActive"
        Me.RemoteCommandActive.Size = New System.Drawing.Size(10, 13)
        Me.RemoteCommandActive.TabIndex = 15
        Me.RemoteCommandActive.Text = "."
        Me.RemoteCommandActive.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblTime, Me.lblNewVersionSeperator, Me.lblNewVersionWarning, Me.ToolStripStatusLabel1, Me.lblProtocol, Me.lblNotSecure})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 699)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(924, 22)
        Me.StatusStrip1.TabIndex = 16
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblTime
        '
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(33, 17)
        Me.lblTime.Text = "Time"
        '
        'lblNewVersionSeperator
        '
        Me.lblNewVersionSeperator.Name = "lblNewVersionSeperator"
        Me.lblNewVersionSeperator.Size = New System.Drawing.Size(10, 17)
        Me.lblNewVersionSeperator.Text = "|"
        '
        'lblNewVersionWarning
        '
        Me.lblNewVersionWarning.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblNewVersionWarning.Name = "lblNewVersionWarning"
        Me.lblNewVersionWarning.Size = New System.Drawing.Size(123, 17)
        Me.lblNewVersionWarning.Text = "New Version Available"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = "|"
        '
        'lblProtocol
        '
        Me.lblProtocol.Name = "lblProtocol"
        Me.lblProtocol.Size = New System.Drawing.Size(29, 17)
        Me.lblProtocol.Text = "N/A"
        '
        'lblNotSecure
        '
        Me.lblNotSecure.BackColor = System.Drawing.Color.LightPink
        Me.lblNotSecure.Name = "lblNotSecure"
        Me.lblNotSecure.Size = New System.Drawing.Size(73, 17)
        Me.lblNotSecure.Text = "(Not Secure)"
        Me.lblNotSecure.Visible = False
        '
        'TimerNewVersionCheck
        '
        Me.TimerNewVersionCheck.Interval = 1000
        '
        'TimerProtocol
        '
        Me.TimerProtocol.Interval = 1000
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lstActiveConnections)
        Me.GroupBox2.Location = New System.Drawing.Point(587, 399)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(330, 133)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Active Connection"
        '
        'lstActiveConnections
        '
        Me.lstActiveConnections.HideSelection = False
        Me.lstActiveConnections.Location = New System.Drawing.Point(18, 19)
        Me.lstActiveConnections.Name = "lstActiveConnections"
        Me.lstActiveConnections.Size = New System.Drawing.Size(297, 101)
        Me.lstActiveConnections.TabIndex = 0
        Me.lstActiveConnections.UseCompatibleStateImageBehavior = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(924, 721)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lstSearchReference)
        Me.Controls.Add(Me.lstSearchAccount)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblMySqlConnected)
        Me.Controls.Add(Me.GroupBoxBrowser)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBoxProperties)
        Me.Controls.Add(Me.GroupBoxUsing)
        Me.Controls.Add(Me.GroupBoxFilters)
        Me.Controls.Add(Me.GroupBoxHistory)
        Me.Controls.Add(Me.GroupBoxFavorites)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.GroupBoxAccounts)
        Me.Controls.Add(Me.GroupBoxContacts)
        Me.Controls.Add(Me.GroupBoxSearch)
        Me.Controls.Add(Me.RemoteCommandActive)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sugar Remote"
        Me.RightClickAccountList.ResumeLayout(False)
        Me.GroupBoxFilters.ResumeLayout(False)
        Me.GroupBoxFilters.PerformLayout()
        Me.GroupBoxAccounts.ResumeLayout(False)
        Me.GroupBoxAccounts.PerformLayout()
        Me.GroupBoxContacts.ResumeLayout(False)
        Me.GroupBoxContacts.PerformLayout()
        Me.RcContactList.ResumeLayout(False)
        Me.GroupBoxUsing.ResumeLayout(False)
        Me.rcRemoteButtons.ResumeLayout(False)
        Me.GroupBoxProperties.ResumeLayout(False)
        Me.GroupBoxProperties.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ContextMenuStripOpenForms.ResumeLayout(False)
        Me.GroupBoxHistory.ResumeLayout(False)
        Me.RightClickHistory.ResumeLayout(False)
        Me.GroupBoxBrowser.ResumeLayout(False)
        Me.GroupBoxFavorites.ResumeLayout(False)
        Me.RightClickFavorites.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBoxSearch.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
