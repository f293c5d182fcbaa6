Partial Class frmRemote
    Inherits System.Windows.Forms.Form

    'NOTE: The following Is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do Not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRemote))
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"wwfwefwef", "Access Point", ".EnGenius", "Kitchen", "admin", "555-555-0100", "203.0.113.10", "456789123", "951847623"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Empty, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"sf4s33t-fs34gws34-3g4g34g-43g34", "25687", "Northside Branch", "555-555-0101", "203.0.113.20", "1234567890", "987654321", ""}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Empty, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"12", "1111", "Northside Branch", "Remote Desktop", "2023-08-16 11:22:33"}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"", "2023-03-01 11:22:33", "John Smith", "RemoteDesktop"}, -1)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblRemoteType = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblRemoteName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSecondarySite = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TasksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExternalAppsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnyDeskToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileZillaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FireFoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GREsxiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GRMikroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PuttyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoteDesktopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RustDeskToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TeamViewerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UVNCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VSphereToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebBrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WinboxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnyDeskToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuaraVoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DialAPhoneNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KnowledgeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MikrotikToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyTasksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OPtionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.LoadLayoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveLayoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreateDesktopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.UpdateSugarRemoteToLatestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCallLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblUserName = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBoxFilters = New System.Windows.Forms.GroupBox()
        Me.txtSearchContact = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSearchReference = New System.Windows.Forms.TextBox()
        Me.txtSearchAccount = New System.Windows.Forms.TextBox()
        Me.txtSearchSomething = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdRefreashSearchBoxes = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lstSearchReference = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.lstSearchAccount = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.lstSearchAnything = New System.Windows.Forms.ListView()
        Me.GroupBoxProperties = New System.Windows.Forms.GroupBox()
        Me.PictureBoxWait = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblUsing = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboUsing = New System.Windows.Forms.ComboBox()
        Me.chkFreeze = New System.Windows.Forms.CheckBox()
        Me.cmdSendCredential = New System.Windows.Forms.Button()
        Me.chkDomain = New System.Windows.Forms.CheckBox()
        Me.chkAccIP = New System.Windows.Forms.CheckBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtUserPassword = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.cmdConnect = New System.Windows.Forms.Button()
        Me.lstContacts = New System.Windows.Forms.ListView()
        Me.Contact_ID = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Contact_Title = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Contact_FirstName = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Contact_LastName = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Email_c = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Contact_Phone = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Contact_IP = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Contact_User = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Contact_Anydesk = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Contact_RustDesk = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.phone_extention_c = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.windows_logon_password_c = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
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
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DialUsingAccount = New System.Windows.Forms.ToolStripMenuItem()
        Me.AskAgainToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DialUsingCell = New System.Windows.Forms.ToolStripMenuItem()
        Me.AskAgainToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.CancelToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdContact_Clear = New System.Windows.Forms.ToolStripButton()
        Me.cmdContact_Filter = New System.Windows.Forms.ToolStripButton()
        Me.txtContactFilter = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.lblListCount_Contacts = New System.Windows.Forms.ToolStripLabel()
        Me.lstAccounts = New System.Windows.Forms.ListView()
        Me.Account_ID = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Account_Reference = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Account_Name = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Account_Phone = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Account_IP = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Account_Anydesk = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.Account_RustDesk = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.RcAccountList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FullEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowMiscellaneousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.RcCallAccount = New System.Windows.Forms.ToolStripMenuItem()
        Me.AskAgainToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectPhoneToDialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdAccount_Clear = New System.Windows.Forms.ToolStripButton()
        Me.cmdAccount_Filter = New System.Windows.Forms.ToolStripButton()
        Me.txtAccountFilter = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel9 = New System.Windows.Forms.ToolStripLabel()
        Me.lblListCount_Account = New System.Windows.Forms.ToolStripLabel()
        Me.lstHistory = New System.Windows.Forms.ListView()
        Me.History_ID = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.History_AccountID = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.History_ContactID = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.History_Acc_Cont = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.History_Acc_Name = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.History_Con_Name = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.History_Using = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.History_LastConnect = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.lblListCount_History = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cboHistory_Last = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cboHistory_Show = New System.Windows.Forms.ToolStripComboBox()
        Me.cmdHistoryRefresh = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainerMain = New System.Windows.Forms.SplitContainer()
        Me.SplitContainerSearchAndFound = New System.Windows.Forms.SplitContainer()
        Me.SplitContainerAccountContact = New System.Windows.Forms.SplitContainer()
        Me.SplitContainerHistoryConnection = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lstLastConnected = New System.Windows.Forms.ListView()
        Me.LastConnected_ID = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.LastConnected_Date = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.LastConnected_User = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.LastConnected_Using = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.lstSearchContact = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.TimerTime = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBoxHourGlass = New System.Windows.Forms.PictureBox()
        Me.TimerSecondarySite = New System.Windows.Forms.Timer(Me.components)
        Me.TimerRestCheck = New System.Windows.Forms.Timer(Me.components)
        Me.lblSecondarySiteSeperator = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSecondsToCheck = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.StatusStrip1.SuspendLayout
        Me.MenuStrip1.SuspendLayout
        Me.GroupBoxFilters.SuspendLayout
        Me.GroupBoxProperties.SuspendLayout
        CType(Me.PictureBoxWait,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.RcContactList.SuspendLayout
        Me.ToolStrip2.SuspendLayout
        Me.RcAccountList.SuspendLayout
        Me.ToolStrip3.SuspendLayout
        Me.ToolStrip1.SuspendLayout
        CType(Me.SplitContainerMain,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SplitContainerMain.Panel1.SuspendLayout
        Me.SplitContainerMain.Panel2.SuspendLayout
        Me.SplitContainerMain.SuspendLayout
        CType(Me.SplitContainerSearchAndFound,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SplitContainerSearchAndFound.Panel1.SuspendLayout
        Me.SplitContainerSearchAndFound.Panel2.SuspendLayout
        Me.SplitContainerSearchAndFound.SuspendLayout
        CType(Me.SplitContainerAccountContact,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SplitContainerAccountContact.Panel1.SuspendLayout
        Me.SplitContainerAccountContact.Panel2.SuspendLayout
        Me.SplitContainerAccountContact.SuspendLayout
        CType(Me.SplitContainerHistoryConnection,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SplitContainerHistoryConnection.Panel1.SuspendLayout
        Me.SplitContainerHistoryConnection.Panel2.SuspendLayout
        Me.SplitContainerHistoryConnection.SuspendLayout
        Me.TabControl1.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.TabPage2.SuspendLayout
        CType(Me.PictureBoxHourGlass,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblTime, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel3, Me.lblRemoteType, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel6, Me.lblRemoteName, Me.ToolStripStatusLabel2, Me.lblStatus, Me.ProgressBar1, Me.ToolStripStatusLabel4, Me.lblSecondarySite, Me.lblSecondarySiteSeperator, Me.ToolStripStatusLabel8, Me.lblSecondsToCheck})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 533)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(945, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblTime
        '
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(33, 17)
        Me.lblTime.Text = "Time"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = "|"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(81, 17)
        Me.ToolStripStatusLabel3.Text = "Selected Type:"
        '
        'lblRemoteType
        '
        Me.lblRemoteType.Name = "lblRemoteType"
        Me.lblRemoteType.Size = New System.Drawing.Size(52, 17)
        Me.lblRemoteType.Text = "Account"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel5.Text = "|"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(89, 17)
        Me.ToolStripStatusLabel6.Text = "Selected Name:"
        '
        'lblRemoteName
        '
        Me.lblRemoteName.Name = "lblRemoteName"
        Me.lblRemoteName.Size = New System.Drawing.Size(72, 17)
        Me.lblRemoteName.Text = "Some Name"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel2.Text = "|"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(39, 17)
        Me.lblStatus.Text = "Status"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel4.Text = "|"
        '
        'lblSecondarySite
        '
        Me.lblSecondarySite.ForeColor = System.Drawing.Color.Red
        Me.lblSecondarySite.Name = "lblSecondarySite"
        Me.lblSecondarySite.Size = New System.Drawing.Size(84, 17)
        Me.lblSecondarySite.Text = "Secondary Site"
        Me.lblSecondarySite.Visible = false
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.OpenToolStripMenuItem1, Me.OPtionsToolStripMenuItem1, Me.HelpToolStripMenuItem, Me.ToolStripMenuItem2, Me.MainToolStripMenuItem, Me.ToolStripMenuItem4, Me.mnuCallLog, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.lblUserName, Me.ToolStripMenuItem8})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(945, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.toolStripSeparator, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.toolStripSeparator1, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.toolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"),System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N),System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.NewToolStripMenuItem.Text = "&New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"),System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O),System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(143, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"),System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S),System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save &As"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(143, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"),System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P),System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"),System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(143, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomizeToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.TasksToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ToolsToolStripMenuItem.Text = "&QuaraVo"
        '
        'CustomizeToolStripMenuItem
        '
        Me.CustomizeToolStripMenuItem.Name = "CustomizeToolStripMenuItem"
        Me.CustomizeToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.CustomizeToolStripMenuItem.Text = "Cases"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.OptionsToolStripMenuItem.Text = "Misc Items"
        '
        'TasksToolStripMenuItem
        '
        Me.TasksToolStripMenuItem.Name = "TasksToolStripMenuItem"
        Me.TasksToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.TasksToolStripMenuItem.Text = "Tasks"
        '
        'OpenToolStripMenuItem1
        '
        Me.OpenToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExternalAppsToolStripMenuItem, Me.AnyDeskToolStripMenuItem, Me.ToolStripMenuItem5, Me.QuaraVoToolStripMenuItem, Me.DialAPhoneNumberToolStripMenuItem, Me.KnowledgeToolStripMenuItem, Me.MikrotikToolStripMenuItem, Me.MyTasksToolStripMenuItem})
        Me.OpenToolStripMenuItem1.Name = "OpenToolStripMenuItem1"
        Me.OpenToolStripMenuItem1.Size = New System.Drawing.Size(48, 20)
        Me.OpenToolStripMenuItem1.Text = "&Open"
        '
        'ExternalAppsToolStripMenuItem
        '
        Me.ExternalAppsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnyDeskToolStripMenuItem1, Me.FileZillaToolStripMenuItem, Me.FireFoxToolStripMenuItem, Me.GREsxiToolStripMenuItem, Me.GRMikroToolStripMenuItem, Me.PuttyToolStripMenuItem, Me.RemoteDesktopToolStripMenuItem, Me.RustDeskToolStripMenuItem, Me.TeamViewerToolStripMenuItem, Me.UVNCToolStripMenuItem, Me.VSphereToolStripMenuItem, Me.WebBrowserToolStripMenuItem, Me.WinboxToolStripMenuItem})
        Me.ExternalAppsToolStripMenuItem.Image = My.Resources.Resources.ARW03RT
        Me.ExternalAppsToolStripMenuItem.Name = "ExternalAppsToolStripMenuItem"
        Me.ExternalAppsToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ExternalAppsToolStripMenuItem.Text = "External Apps"
        '
        'AnyDeskToolStripMenuItem1
        '
        Me.AnyDeskToolStripMenuItem1.Image = My.Resources.Resources.AnyDesk
        Me.AnyDeskToolStripMenuItem1.Name = "AnyDeskToolStripMenuItem1"
        Me.AnyDeskToolStripMenuItem1.Size = New System.Drawing.Size(163, 22)
        Me.AnyDeskToolStripMenuItem1.Text = "AnyDesk"
        '
        'FileZillaToolStripMenuItem
        '
        Me.FileZillaToolStripMenuItem.Image = My.Resources.Resources.FileZilla
        Me.FileZillaToolStripMenuItem.Name = "FileZillaToolStripMenuItem"
        Me.FileZillaToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.FileZillaToolStripMenuItem.Text = "FileZilla"
        '
        'FireFoxToolStripMenuItem
        '
        Me.FireFoxToolStripMenuItem.Image = My.Resources.Resources.Firefox
        Me.FireFoxToolStripMenuItem.Name = "FireFoxToolStripMenuItem"
        Me.FireFoxToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.FireFoxToolStripMenuItem.Text = "FireFox"
        '
        'GREsxiToolStripMenuItem
        '
        Me.GREsxiToolStripMenuItem.Image = My.Resources.Resources.GR_ESXi
        Me.GREsxiToolStripMenuItem.Name = "GREsxiToolStripMenuItem"
        Me.GREsxiToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.GREsxiToolStripMenuItem.Text = "GR_Esxi"
        '
        'GRMikroToolStripMenuItem
        '
        Me.GRMikroToolStripMenuItem.Image = My.Resources.Resources.GR_Mikro3
        Me.GRMikroToolStripMenuItem.Name = "GRMikroToolStripMenuItem"
        Me.GRMikroToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.GRMikroToolStripMenuItem.Text = "GR_Mikro"
        '
        'PuttyToolStripMenuItem
        '
        Me.PuttyToolStripMenuItem.Image = My.Resources.Resources.Putty
        Me.PuttyToolStripMenuItem.Name = "PuttyToolStripMenuItem"
        Me.PuttyToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.PuttyToolStripMenuItem.Text = "Putty"
        '
        'RemoteDesktopToolStripMenuItem
        '
        Me.RemoteDesktopToolStripMenuItem.Image = My.Resources.Resources.RemoteDesktopConnection
        Me.RemoteDesktopToolStripMenuItem.Name = "RemoteDesktopToolStripMenuItem"
        Me.RemoteDesktopToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.RemoteDesktopToolStripMenuItem.Text = "Remote_Desktop"
        '
        'RustDeskToolStripMenuItem
        '
        Me.RustDeskToolStripMenuItem.Image = My.Resources.Resources.RustDesk16
        Me.RustDeskToolStripMenuItem.Name = "RustDeskToolStripMenuItem"
        Me.RustDeskToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.RustDeskToolStripMenuItem.Text = "RustDesk"
        '
        'TeamViewerToolStripMenuItem
        '
        Me.TeamViewerToolStripMenuItem.Image = My.Resources.Resources.TeamViewer
        Me.TeamViewerToolStripMenuItem.Name = "TeamViewerToolStripMenuItem"
        Me.TeamViewerToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.TeamViewerToolStripMenuItem.Text = "Team_Viewer"
        '
        'UVNCToolStripMenuItem
        '
        Me.UVNCToolStripMenuItem.Image = My.Resources.Resources.vncviewer
        Me.UVNCToolStripMenuItem.Name = "UVNCToolStripMenuItem"
        Me.UVNCToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.UVNCToolStripMenuItem.Text = "uVNC"
        '
        'VSphereToolStripMenuItem
        '
        Me.VSphereToolStripMenuItem.Image = My.Resources.Resources.VpxClient
        Me.VSphereToolStripMenuItem.Name = "VSphereToolStripMenuItem"
        Me.VSphereToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.VSphereToolStripMenuItem.Text = "vSphere"
        '
        'WebBrowserToolStripMenuItem
        '
        Me.WebBrowserToolStripMenuItem.Image = My.Resources.Resources.iexplore
        Me.WebBrowserToolStripMenuItem.Name = "WebBrowserToolStripMenuItem"
        Me.WebBrowserToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.WebBrowserToolStripMenuItem.Text = "Internal_Browser"
        '
        'WinboxToolStripMenuItem
        '
        Me.WinboxToolStripMenuItem.Image = My.Resources.Resources.winbox
        Me.WinboxToolStripMenuItem.Name = "WinboxToolStripMenuItem"
        Me.WinboxToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.WinboxToolStripMenuItem.Text = "Winbox"
        '
        'AnyDeskToolStripMenuItem
        '
        Me.AnyDeskToolStripMenuItem.Image = My.Resources.Resources.AnyDesk
        Me.AnyDeskToolStripMenuItem.Name = "AnyDeskToolStripMenuItem"
        Me.AnyDeskToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.AnyDeskToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.AnyDeskToolStripMenuItem.Text = "AnyDesk"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = My.Resources.Resources.Phone1
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(208, 22)
        Me.ToolStripMenuItem5.Text = "&Call Log"
        '
        'QuaraVoToolStripMenuItem
        '
        Me.QuaraVoToolStripMenuItem.Image = My.Resources.Resources.QuaraVo2
        Me.QuaraVoToolStripMenuItem.Name = "QuaraVoToolStripMenuItem"
        Me.QuaraVoToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.QuaraVoToolStripMenuItem.Text = "QuaraVo"
        '
        'DialAPhoneNumberToolStripMenuItem
        '
        Me.DialAPhoneNumberToolStripMenuItem.Image = My.Resources.Resources.PhoneKeypad
        Me.DialAPhoneNumberToolStripMenuItem.Name = "DialAPhoneNumberToolStripMenuItem"
        Me.DialAPhoneNumberToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.DialAPhoneNumberToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.DialAPhoneNumberToolStripMenuItem.Text = "Dial A Phone Number"
        '
        'KnowledgeToolStripMenuItem
        '
        Me.KnowledgeToolStripMenuItem.Image = My.Resources.Resources.Knowledge2
        Me.KnowledgeToolStripMenuItem.Name = "KnowledgeToolStripMenuItem"
        Me.KnowledgeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.KnowledgeToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.KnowledgeToolStripMenuItem.Text = "Knowledge"
        '
        'MikrotikToolStripMenuItem
        '
        Me.MikrotikToolStripMenuItem.Image = My.Resources.Resources.Mikrotik_Setup1
        Me.MikrotikToolStripMenuItem.Name = "MikrotikToolStripMenuItem"
        Me.MikrotikToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.MikrotikToolStripMenuItem.Text = "Mikrotik-Me"
        '
        'MyTasksToolStripMenuItem
        '
        Me.MyTasksToolStripMenuItem.Image = My.Resources.Resources.tasks3
        Me.MyTasksToolStripMenuItem.Name = "MyTasksToolStripMenuItem"
        Me.MyTasksToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.MyTasksToolStripMenuItem.Text = "My Tasks"
        '
        'OPtionsToolStripMenuItem1
        '
        Me.OPtionsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.ToolStripMenuItem1, Me.LoadLayoutToolStripMenuItem, Me.SaveLayoutToolStripMenuItem, Me.ToolStripMenuItem9, Me.CreateDesktopToolStripMenuItem, Me.ToolStripMenuItem10, Me.UpdateSugarRemoteToLatestToolStripMenuItem})
        Me.OPtionsToolStripMenuItem1.Name = "OPtionsToolStripMenuItem1"
        Me.OPtionsToolStripMenuItem1.Size = New System.Drawing.Size(61, 20)
        Me.OPtionsToolStripMenuItem1.Text = "&Options"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(256, 6)
        '
        'LoadLayoutToolStripMenuItem
        '
        Me.LoadLayoutToolStripMenuItem.Name = "LoadLayoutToolStripMenuItem"
        Me.LoadLayoutToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.LoadLayoutToolStripMenuItem.Text = "Load Layout"
        '
        'SaveLayoutToolStripMenuItem
        '
        Me.SaveLayoutToolStripMenuItem.Name = "SaveLayoutToolStripMenuItem"
        Me.SaveLayoutToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.SaveLayoutToolStripMenuItem.Text = "Save Layout"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(256, 6)
        '
        'CreateDesktopToolStripMenuItem
        '
        Me.CreateDesktopToolStripMenuItem.Name = "CreateDesktopToolStripMenuItem"
        Me.CreateDesktopToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.CreateDesktopToolStripMenuItem.Text = "Create Desktop (Auto)"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(256, 6)
        '
        'UpdateSugarRemoteToLatestToolStripMenuItem
        '
        Me.UpdateSugarRemoteToLatestToolStripMenuItem.Name = "UpdateSugarRemoteToLatestToolStripMenuItem"
        Me.UpdateSugarRemoteToLatestToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.UpdateSugarRemoteToLatestToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.UpdateSugarRemoteToLatestToolStripMenuItem.Text = "Update SugarRemote to Latest"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.toolStripSeparator5, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.IndexToolStripMenuItem.Text = "&Index"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SearchToolStripMenuItem.Text = "&Search"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(177, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripMenuItem2.Text = "|"
        '
        'MainToolStripMenuItem
        '
        Me.MainToolStripMenuItem.Name = "MainToolStripMenuItem"
        Me.MainToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.MainToolStripMenuItem.Text = "Main"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripMenuItem4.Text = "|"
        '
        'mnuCallLog
        '
        Me.mnuCallLog.Image = My.Resources.Resources.Phone1
        Me.mnuCallLog.Name = "mnuCallLog"
        Me.mnuCallLog.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuCallLog.Size = New System.Drawing.Size(78, 20)
        Me.mnuCallLog.Text = "&Call Log"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = My.Resources.Resources.AnyDesk
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(81, 20)
        Me.ToolStripMenuItem6.Text = "AnyDesk"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Image = My.Resources.Resources.Knowledge2
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(94, 20)
        Me.ToolStripMenuItem7.Text = "Knowledge"
        '
        'lblUserName
        '
        Me.lblUserName.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblUserName.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Bold)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(36, 20)
        Me.lblUserName.Text = "NA"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(45, 20)
        Me.ToolStripMenuItem8.Text = "User:"
        '
        'GroupBoxFilters
        '
        Me.GroupBoxFilters.Controls.Add(Me.txtSearchContact)
        Me.GroupBoxFilters.Controls.Add(Me.Label3)
        Me.GroupBoxFilters.Controls.Add(Me.txtSearchReference)
        Me.GroupBoxFilters.Controls.Add(Me.txtSearchAccount)
        Me.GroupBoxFilters.Controls.Add(Me.txtSearchSomething)
        Me.GroupBoxFilters.Controls.Add(Me.Label5)
        Me.GroupBoxFilters.Controls.Add(Me.Label1)
        Me.GroupBoxFilters.Controls.Add(Me.cmdRefreashSearchBoxes)
        Me.GroupBoxFilters.Controls.Add(Me.Label2)
        Me.GroupBoxFilters.Location = New System.Drawing.Point(5, 3)
        Me.GroupBoxFilters.Name = "GroupBoxFilters"
        Me.GroupBoxFilters.Size = New System.Drawing.Size(585, 69)
        Me.GroupBoxFilters.TabIndex = 4
        Me.GroupBoxFilters.TabStop = false
        Me.GroupBoxFilters.Text = "Search Boxes"
        '
        'txtSearchContact
        '
        Me.txtSearchContact.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtSearchContact.Enabled = false
        Me.txtSearchContact.Location = New System.Drawing.Point(473, 35)
        Me.txtSearchContact.Name = "txtSearchContact"
        Me.txtSearchContact.Size = New System.Drawing.Size(106, 20)
        Me.txtSearchContact.TabIndex = 8
        Me.txtSearchContact.Visible = false
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Enabled = false
        Me.Label3.Location = New System.Drawing.Point(470, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Contact"
        Me.Label3.Visible = false
        '
        'txtSearchReference
        '
        Me.txtSearchReference.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtSearchReference.Location = New System.Drawing.Point(171, 35)
        Me.txtSearchReference.Name = "txtSearchReference"
        Me.txtSearchReference.Size = New System.Drawing.Size(88, 20)
        Me.txtSearchReference.TabIndex = 1
        '
        'txtSearchAccount
        '
        Me.txtSearchAccount.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtSearchAccount.Location = New System.Drawing.Point(15, 35)
        Me.txtSearchAccount.Name = "txtSearchAccount"
        Me.txtSearchAccount.Size = New System.Drawing.Size(150, 20)
        Me.txtSearchAccount.TabIndex = 0
        '
        'txtSearchSomething
        '
        Me.txtSearchSomething.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtSearchSomething.Location = New System.Drawing.Point(265, 35)
        Me.txtSearchSomething.Name = "txtSearchSomething"
        Me.txtSearchSomething.Size = New System.Drawing.Size(314, 20)
        Me.txtSearchSomething.TabIndex = 2
        Me.txtSearchSomething.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Location = New System.Drawing.Point(262, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(185, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Multi-Search (space seperated words)"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Acount"
        '
        'cmdRefreashSearchBoxes
        '
        Me.cmdRefreashSearchBoxes.Location = New System.Drawing.Point(72, 14)
        Me.cmdRefreashSearchBoxes.Name = "cmdRefreashSearchBoxes"
        Me.cmdRefreashSearchBoxes.Size = New System.Drawing.Size(93, 20)
        Me.cmdRefreashSearchBoxes.TabIndex = 3
        Me.cmdRefreashSearchBoxes.Text = "Refresh Boxes"
        Me.cmdRefreashSearchBoxes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRefreashSearchBoxes.UseVisualStyleBackColor = true
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(168, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Ref. Num"
        '
        'lstSearchReference
        '
        Me.lstSearchReference.BackColor = System.Drawing.Color.LemonChiffon
        Me.lstSearchReference.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lstSearchReference.FullRowSelect = true
        Me.lstSearchReference.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstSearchReference.HideSelection = false
        Me.lstSearchReference.Location = New System.Drawing.Point(181, 88)
        Me.lstSearchReference.MultiSelect = false
        Me.lstSearchReference.Name = "lstSearchReference"
        Me.lstSearchReference.Size = New System.Drawing.Size(190, 13)
        Me.lstSearchReference.TabIndex = 9
        Me.lstSearchReference.UseCompatibleStateImageBehavior = false
        Me.lstSearchReference.View = System.Windows.Forms.View.Details
        Me.lstSearchReference.Visible = false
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
        'lstSearchAccount
        '
        Me.lstSearchAccount.BackColor = System.Drawing.Color.LemonChiffon
        Me.lstSearchAccount.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstSearchAccount.FullRowSelect = true
        Me.lstSearchAccount.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstSearchAccount.HideSelection = false
        Me.lstSearchAccount.Location = New System.Drawing.Point(25, 88)
        Me.lstSearchAccount.MultiSelect = false
        Me.lstSearchAccount.Name = "lstSearchAccount"
        Me.lstSearchAccount.Size = New System.Drawing.Size(262, 14)
        Me.lstSearchAccount.TabIndex = 8
        Me.lstSearchAccount.UseCompatibleStateImageBehavior = false
        Me.lstSearchAccount.View = System.Windows.Forms.View.Details
        Me.lstSearchAccount.Visible = false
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
        'lstSearchAnything
        '
        Me.lstSearchAnything.BackColor = System.Drawing.Color.LemonChiffon
        Me.lstSearchAnything.HideSelection = false
        Me.lstSearchAnything.Location = New System.Drawing.Point(25, 88)
        Me.lstSearchAnything.Name = "lstSearchAnything"
        Me.lstSearchAnything.Size = New System.Drawing.Size(564, 13)
        Me.lstSearchAnything.TabIndex = 10
        Me.lstSearchAnything.UseCompatibleStateImageBehavior = false
        Me.lstSearchAnything.View = System.Windows.Forms.View.Details
        Me.lstSearchAnything.Visible = false
        '
        'GroupBoxProperties
        '
        Me.GroupBoxProperties.Controls.Add(Me.PictureBoxWait)
        Me.GroupBoxProperties.Controls.Add(Me.PictureBox1)
        Me.GroupBoxProperties.Controls.Add(Me.lblUsing)
        Me.GroupBoxProperties.Controls.Add(Me.Label4)
        Me.GroupBoxProperties.Controls.Add(Me.cboUsing)
        Me.GroupBoxProperties.Controls.Add(Me.chkFreeze)
        Me.GroupBoxProperties.Controls.Add(Me.cmdSendCredential)
        Me.GroupBoxProperties.Controls.Add(Me.chkDomain)
        Me.GroupBoxProperties.Controls.Add(Me.chkAccIP)
        Me.GroupBoxProperties.Controls.Add(Me.txtAddress)
        Me.GroupBoxProperties.Controls.Add(Me.Label9)
        Me.GroupBoxProperties.Controls.Add(Me.txtUserName)
        Me.GroupBoxProperties.Controls.Add(Me.Label8)
        Me.GroupBoxProperties.Controls.Add(Me.txtUserPassword)
        Me.GroupBoxProperties.Controls.Add(Me.lblPassword)
        Me.GroupBoxProperties.Controls.Add(Me.cmdConnect)
        Me.GroupBoxProperties.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxProperties.Name = "GroupBoxProperties"
        Me.GroupBoxProperties.Size = New System.Drawing.Size(330, 204)
        Me.GroupBoxProperties.TabIndex = 6
        Me.GroupBoxProperties.TabStop = false
        Me.GroupBoxProperties.Text = "Connection Properties"
        '
        'PictureBoxWait
        '
        Me.PictureBoxWait.Image = My.Resources.Resources.HourGlass
        Me.PictureBoxWait.Location = New System.Drawing.Point(247, 1)
        Me.PictureBoxWait.Name = "PictureBoxWait"
        Me.PictureBoxWait.Size = New System.Drawing.Size(69, 78)
        Me.PictureBoxWait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxWait.TabIndex = 19
        Me.PictureBoxWait.TabStop = false
        Me.PictureBoxWait.Visible = false
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources._1394
        Me.PictureBox1.Location = New System.Drawing.Point(72, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = false
        '
        'lblUsing
        '
        Me.lblUsing.AutoSize = true
        Me.lblUsing.Location = New System.Drawing.Point(49, 28)
        Me.lblUsing.Name = "lblUsing"
        Me.lblUsing.Size = New System.Drawing.Size(13, 13)
        Me.lblUsing.TabIndex = 17
        Me.lblUsing.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(9, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Using"
        '
        'cboUsing
        '
        Me.cboUsing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUsing.FormattingEnabled = true
        Me.cboUsing.Items.AddRange(New Object() {"AnyDesk", "FileZilla_FTP", "GR_Esxi", "GR_Mikro", "None", "Putty", "Remote_Desktop", "RustDesk", "Team_Viewer", "uVNC", "vSphere", "Web_Browser", "Winbox"})
        Me.cboUsing.Location = New System.Drawing.Point(99, 25)
        Me.cboUsing.Name = "cboUsing"
        Me.cboUsing.Size = New System.Drawing.Size(142, 21)
        Me.cboUsing.Sorted = true
        Me.cboUsing.TabIndex = 15
        '
        'chkFreeze
        '
        Me.chkFreeze.AutoSize = true
        Me.chkFreeze.Location = New System.Drawing.Point(72, 62)
        Me.chkFreeze.Name = "chkFreeze"
        Me.chkFreeze.Size = New System.Drawing.Size(104, 17)
        Me.chkFreeze.TabIndex = 14
        Me.chkFreeze.TabStop = false
        Me.chkFreeze.Text = "Keep the Values"
        Me.chkFreeze.UseVisualStyleBackColor = true
        '
        'cmdSendCredential
        '
        Me.cmdSendCredential.Location = New System.Drawing.Point(247, 137)
        Me.cmdSendCredential.Name = "cmdSendCredential"
        Me.cmdSendCredential.Size = New System.Drawing.Size(72, 20)
        Me.cmdSendCredential.TabIndex = 13
        Me.cmdSendCredential.Text = "Send"
        Me.cmdSendCredential.UseVisualStyleBackColor = true
        '
        'chkDomain
        '
        Me.chkDomain.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkDomain.Checked = true
        Me.chkDomain.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDomain.Location = New System.Drawing.Point(247, 111)
        Me.chkDomain.Name = "chkDomain"
        Me.chkDomain.Size = New System.Drawing.Size(72, 20)
        Me.chkDomain.TabIndex = 10
        Me.chkDomain.Text = "Domain"
        Me.chkDomain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkDomain.UseVisualStyleBackColor = true
        '
        'chkAccIP
        '
        Me.chkAccIP.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkAccIP.Location = New System.Drawing.Point(247, 85)
        Me.chkAccIP.Name = "chkAccIP"
        Me.chkAccIP.Size = New System.Drawing.Size(72, 20)
        Me.chkAccIP.TabIndex = 7
        Me.chkAccIP.Text = "Acc.IP"
        Me.chkAccIP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkAccIP.UseVisualStyleBackColor = true
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(72, 85)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(169, 20)
        Me.txtAddress.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Location = New System.Drawing.Point(9, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "ID or IP"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(72, 111)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(169, 20)
        Me.txtUserName.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Location = New System.Drawing.Point(9, 114)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "User Name"
        '
        'txtUserPassword
        '
        Me.txtUserPassword.Location = New System.Drawing.Point(72, 137)
        Me.txtUserPassword.Name = "txtUserPassword"
        Me.txtUserPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtUserPassword.Size = New System.Drawing.Size(169, 20)
        Me.txtUserPassword.TabIndex = 12
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = true
        Me.lblPassword.Location = New System.Drawing.Point(9, 140)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(53, 13)
        Me.lblPassword.TabIndex = 11
        Me.lblPassword.Text = "Password"
        '
        'cmdConnect
        '
        Me.cmdConnect.Location = New System.Drawing.Point(12, 169)
        Me.cmdConnect.Name = "cmdConnect"
        Me.cmdConnect.Size = New System.Drawing.Size(307, 25)
        Me.cmdConnect.TabIndex = 0
        Me.cmdConnect.Text = "Connect"
        Me.cmdConnect.UseVisualStyleBackColor = true
        '
        'lstContacts
        '
        Me.lstContacts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Contact_ID, Me.Contact_Title, Me.Contact_FirstName, Me.Contact_LastName, Me.Email_c, Me.Contact_Phone, Me.Contact_IP, Me.Contact_User, Me.Contact_Anydesk, Me.Contact_RustDesk, Me.phone_extention_c, Me.windows_logon_password_c})
        Me.lstContacts.ContextMenuStrip = Me.RcContactList
        Me.lstContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstContacts.FullRowSelect = true
        Me.lstContacts.HideSelection = false
        Me.lstContacts.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.lstContacts.Location = New System.Drawing.Point(0, 25)
        Me.lstContacts.Name = "lstContacts"
        Me.lstContacts.Size = New System.Drawing.Size(595, 181)
        Me.lstContacts.TabIndex = 0
        Me.lstContacts.UseCompatibleStateImageBehavior = false
        Me.lstContacts.View = System.Windows.Forms.View.Details
        '
        'Contact_ID
        '
        Me.Contact_ID.Text = "ID"
        Me.Contact_ID.Width = 0
        '
        'Contact_Title
        '
        Me.Contact_Title.Text = "Title"
        Me.Contact_Title.Width = 72
        '
        'Contact_FirstName
        '
        Me.Contact_FirstName.Text = "First"
        Me.Contact_FirstName.Width = 70
        '
        'Contact_LastName
        '
        Me.Contact_LastName.Text = "Last"
        Me.Contact_LastName.Width = 67
        '
        'Email_c
        '
        Me.Email_c.Text = "Email"
        Me.Email_c.Width = 48
        '
        'Contact_Phone
        '
        Me.Contact_Phone.Text = "Phone"
        Me.Contact_Phone.Width = 79
        '
        'Contact_IP
        '
        Me.Contact_IP.Text = "IP"
        Me.Contact_IP.Width = 46
        '
        'Contact_User
        '
        Me.Contact_User.Text = "User"
        Me.Contact_User.Width = 56
        '
        'Contact_Anydesk
        '
        Me.Contact_Anydesk.Text = "Anydesk"
        Me.Contact_Anydesk.Width = 57
        '
        'Contact_RustDesk
        '
        Me.Contact_RustDesk.Text = "RustDesk"
        Me.Contact_RustDesk.Width = 61
        '
        'phone_extention_c
        '
        Me.phone_extention_c.Text = "Ext"
        Me.phone_extention_c.Width = 0
        '
        'windows_logon_password_c
        '
        Me.windows_logon_password_c.Text = "windows_logon_password_c"
        Me.windows_logon_password_c.Width = 0
        '
        'RcContactList
        '
        Me.RcContactList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNewToolStripMenuItem, Me.EditToolStripMenuItem, Me.ToolStripMenuItem23, Me.mnuEmailThisContact, Me.ToolStripMenuItem24, Me.CopyToClipboardToolStripMenuItem, Me.ToolStripSeparator3, Me.DialUsingAccount, Me.DialUsingCell, Me.ToolStripMenuItem3, Me.DeleteToolStripMenuItem, Me.ToolStripMenuItem14, Me.CancelToolStripMenuItem1})
        Me.RcContactList.Name = "ContextMenuStripContact"
        Me.RcContactList.Size = New System.Drawing.Size(173, 210)
        '
        'AddNewToolStripMenuItem
        '
        Me.AddNewToolStripMenuItem.Image = My.Resources.Resources.plus
        Me.AddNewToolStripMenuItem.Name = "AddNewToolStripMenuItem"
        Me.AddNewToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.AddNewToolStripMenuItem.Text = "Add New"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Image = My.Resources.Resources.Edit
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(169, 6)
        '
        'mnuEmailThisContact
        '
        Me.mnuEmailThisContact.Image = My.Resources.Resources.Email1
        Me.mnuEmailThisContact.Name = "mnuEmailThisContact"
        Me.mnuEmailThisContact.Size = New System.Drawing.Size(172, 22)
        Me.mnuEmailThisContact.Text = "Email This Contact"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(169, 6)
        '
        'CopyToClipboardToolStripMenuItem
        '
        Me.CopyToClipboardToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyFullName, Me.mnuCopyPhoneNumber, Me.ToolStripMenuItem19, Me.mnuCopyAnyDeskID, Me.mnuCopyIpAddress, Me.ToolStripMenuItem16, Me.mnuCopyEmailAddress, Me.mnuCopyEmailUserName, Me.mnuCopyEmailPassword, Me.ToolStripMenuItem20, Me.mnuCopyUserName, Me.mnuCopyUserPassword, Me.ToolStripMenuItem21, Me.mnuCopyNotes, Me.ToolStripMenuItem22, Me.AsTABDelemitedToolStripMenuItem})
        Me.CopyToClipboardToolStripMenuItem.Image = My.Resources.Resources.copy3
        Me.CopyToClipboardToolStripMenuItem.Name = "CopyToClipboardToolStripMenuItem"
        Me.CopyToClipboardToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.CopyToClipboardToolStripMenuItem.Text = "Copy to Clipboard"
        '
        'mnuCopyFullName
        '
        Me.mnuCopyFullName.Name = "mnuCopyFullName"
        Me.mnuCopyFullName.Size = New System.Drawing.Size(167, 22)
        Me.mnuCopyFullName.Text = "Full Name"
        '
        'mnuCopyPhoneNumber
        '
        Me.mnuCopyPhoneNumber.Name = "mnuCopyPhoneNumber"
        Me.mnuCopyPhoneNumber.Size = New System.Drawing.Size(167, 22)
        Me.mnuCopyPhoneNumber.Text = "Phone Number"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(164, 6)
        '
        'mnuCopyAnyDeskID
        '
        Me.mnuCopyAnyDeskID.Name = "mnuCopyAnyDeskID"
        Me.mnuCopyAnyDeskID.Size = New System.Drawing.Size(167, 22)
        Me.mnuCopyAnyDeskID.Text = "AnyDesk ID"
        '
        'mnuCopyIpAddress
        '
        Me.mnuCopyIpAddress.Name = "mnuCopyIpAddress"
        Me.mnuCopyIpAddress.Size = New System.Drawing.Size(167, 22)
        Me.mnuCopyIpAddress.Text = "IP Address (URL)"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(164, 6)
        '
        'mnuCopyEmailAddress
        '
        Me.mnuCopyEmailAddress.Name = "mnuCopyEmailAddress"
        Me.mnuCopyEmailAddress.Size = New System.Drawing.Size(167, 22)
        Me.mnuCopyEmailAddress.Text = "Email Address"
        '
        'mnuCopyEmailUserName
        '
        Me.mnuCopyEmailUserName.Enabled = false
        Me.mnuCopyEmailUserName.Name = "mnuCopyEmailUserName"
        Me.mnuCopyEmailUserName.Size = New System.Drawing.Size(167, 22)
        Me.mnuCopyEmailUserName.Text = "Email User Name"
        '
        'mnuCopyEmailPassword
        '
        Me.mnuCopyEmailPassword.Enabled = false
        Me.mnuCopyEmailPassword.Name = "mnuCopyEmailPassword"
        Me.mnuCopyEmailPassword.Size = New System.Drawing.Size(167, 22)
        Me.mnuCopyEmailPassword.Text = "Email Password"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(164, 6)
        '
        'mnuCopyUserName
        '
        Me.mnuCopyUserName.Name = "mnuCopyUserName"
        Me.mnuCopyUserName.Size = New System.Drawing.Size(167, 22)
        Me.mnuCopyUserName.Text = "User Name"
        '
        'mnuCopyUserPassword
        '
        Me.mnuCopyUserPassword.Name = "mnuCopyUserPassword"
        Me.mnuCopyUserPassword.Size = New System.Drawing.Size(167, 22)
        Me.mnuCopyUserPassword.Text = "User Password"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(164, 6)
        '
        'mnuCopyNotes
        '
        Me.mnuCopyNotes.Enabled = false
        Me.mnuCopyNotes.Name = "mnuCopyNotes"
        Me.mnuCopyNotes.Size = New System.Drawing.Size(167, 22)
        Me.mnuCopyNotes.Text = "Notes"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(164, 6)
        '
        'AsTABDelemitedToolStripMenuItem
        '
        Me.AsTABDelemitedToolStripMenuItem.Enabled = false
        Me.AsTABDelemitedToolStripMenuItem.Name = "AsTABDelemitedToolStripMenuItem"
        Me.AsTABDelemitedToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.AsTABDelemitedToolStripMenuItem.Text = "As TAB Delemited"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(169, 6)
        '
        'DialUsingAccount
        '
        Me.DialUsingAccount.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AskAgainToolStripMenuItem1})
        Me.DialUsingAccount.Image = CType(resources.GetObject("DialUsingAccount.Image"),System.Drawing.Image)
        Me.DialUsingAccount.Name = "DialUsingAccount"
        Me.DialUsingAccount.Size = New System.Drawing.Size(172, 22)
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
        Me.DialUsingCell.Image = CType(resources.GetObject("DialUsingCell.Image"),System.Drawing.Image)
        Me.DialUsingCell.Name = "DialUsingCell"
        Me.DialUsingCell.Size = New System.Drawing.Size(172, 22)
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
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(169, 6)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Enabled = false
        Me.DeleteToolStripMenuItem.Image = My.Resources.Resources.Delete
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(169, 6)
        '
        'CancelToolStripMenuItem1
        '
        Me.CancelToolStripMenuItem1.Name = "CancelToolStripMenuItem1"
        Me.CancelToolStripMenuItem1.Size = New System.Drawing.Size(172, 22)
        Me.CancelToolStripMenuItem1.Text = "Cancel"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.ToolStripSeparator7, Me.cmdContact_Clear, Me.cmdContact_Filter, Me.txtContactFilter, Me.ToolStripLabel4, Me.ToolStripLabel7, Me.lblListCount_Contacts})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(595, 25)
        Me.ToolStrip2.TabIndex = 3
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(54, 22)
        Me.ToolStripLabel3.Text = "Contacts"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'cmdContact_Clear
        '
        Me.cmdContact_Clear.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdContact_Clear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdContact_Clear.Image = My.Resources.Resources.Broom
        Me.cmdContact_Clear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdContact_Clear.Name = "cmdContact_Clear"
        Me.cmdContact_Clear.Size = New System.Drawing.Size(23, 22)
        Me.cmdContact_Clear.Text = "Search"
        '
        'cmdContact_Filter
        '
        Me.cmdContact_Filter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdContact_Filter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdContact_Filter.Image = My.Resources.Resources.filter
        Me.cmdContact_Filter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdContact_Filter.Name = "cmdContact_Filter"
        Me.cmdContact_Filter.Size = New System.Drawing.Size(23, 22)
        Me.cmdContact_Filter.Text = "Search"
        '
        'txtContactFilter
        '
        Me.txtContactFilter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.txtContactFilter.Name = "txtContactFilter"
        Me.txtContactFilter.Size = New System.Drawing.Size(70, 25)
        Me.txtContactFilter.TextBox.MinimumSize = New System.Drawing.Size(70, 0) 'Mono sizes a ToolStripTextBox by its text; this keeps its width
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(33, 22)
        Me.ToolStripLabel4.Text = "Filter"
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(43, 22)
        Me.ToolStripLabel7.Text = "Count:"
        '
        'lblListCount_Contacts
        '
        Me.lblListCount_Contacts.Name = "lblListCount_Contacts"
        Me.lblListCount_Contacts.Size = New System.Drawing.Size(13, 22)
        Me.lblListCount_Contacts.Text = "0"
        '
        'lstAccounts
        '
        Me.lstAccounts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Account_ID, Me.Account_Reference, Me.Account_Name, Me.Account_Phone, Me.Account_IP, Me.Account_Anydesk, Me.Account_RustDesk})
        Me.lstAccounts.ContextMenuStrip = Me.RcAccountList
        Me.lstAccounts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstAccounts.FullRowSelect = true
        Me.lstAccounts.HideSelection = false
        Me.lstAccounts.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem2})
        Me.lstAccounts.Location = New System.Drawing.Point(0, 25)
        Me.lstAccounts.Name = "lstAccounts"
        Me.lstAccounts.Size = New System.Drawing.Size(595, 182)
        Me.lstAccounts.TabIndex = 0
        Me.lstAccounts.UseCompatibleStateImageBehavior = false
        Me.lstAccounts.View = System.Windows.Forms.View.Details
        '
        'Account_ID
        '
        Me.Account_ID.Text = "ID"
        Me.Account_ID.Width = 0
        '
        'Account_Reference
        '
        Me.Account_Reference.Text = "Ref"
        Me.Account_Reference.Width = 51
        '
        'Account_Name
        '
        Me.Account_Name.Text = "Account Name"
        Me.Account_Name.Width = 147
        '
        'Account_Phone
        '
        Me.Account_Phone.Text = "Phone"
        Me.Account_Phone.Width = 93
        '
        'Account_IP
        '
        Me.Account_IP.Text = "IP"
        Me.Account_IP.Width = 110
        '
        'Account_Anydesk
        '
        Me.Account_Anydesk.Text = "Anydesk"
        Me.Account_Anydesk.Width = 82
        '
        'Account_RustDesk
        '
        Me.Account_RustDesk.Text = "RustDesk"
        Me.Account_RustDesk.Width = 75
        '
        'RcAccountList
        '
        Me.RcAccountList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditToolStripMenuItem1, Me.FullEditToolStripMenuItem, Me.ToolStripMenuItem15, Me.ShowMiscellaneousToolStripMenuItem, Me.ToolStripMenuItem12, Me.RcCallAccount, Me.SelectPhoneToDialToolStripMenuItem, Me.ToolStripSeparator6, Me.CancelToolStripMenuItem})
        Me.RcAccountList.Name = "RightClickAccountList"
        Me.RcAccountList.Size = New System.Drawing.Size(182, 154)
        '
        'EditToolStripMenuItem1
        '
        Me.EditToolStripMenuItem1.Name = "EditToolStripMenuItem1"
        Me.EditToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.EditToolStripMenuItem1.Text = "Edit"
        '
        'FullEditToolStripMenuItem
        '
        Me.FullEditToolStripMenuItem.Name = "FullEditToolStripMenuItem"
        Me.FullEditToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.FullEditToolStripMenuItem.Text = "Full Edit"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(178, 6)
        '
        'ShowMiscellaneousToolStripMenuItem
        '
        Me.ShowMiscellaneousToolStripMenuItem.Name = "ShowMiscellaneousToolStripMenuItem"
        Me.ShowMiscellaneousToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ShowMiscellaneousToolStripMenuItem.Text = "Show Miscellaneous"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(178, 6)
        '
        'RcCallAccount
        '
        Me.RcCallAccount.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AskAgainToolStripMenuItem2})
        Me.RcCallAccount.Image = CType(resources.GetObject("RcCallAccount.Image"),System.Drawing.Image)
        Me.RcCallAccount.Name = "RcCallAccount"
        Me.RcCallAccount.Size = New System.Drawing.Size(181, 22)
        Me.RcCallAccount.Text = "Call: 000-000-0000"
        '
        'AskAgainToolStripMenuItem2
        '
        Me.AskAgainToolStripMenuItem2.Name = "AskAgainToolStripMenuItem2"
        Me.AskAgainToolStripMenuItem2.Size = New System.Drawing.Size(127, 22)
        Me.AskAgainToolStripMenuItem2.Text = "Ask Again"
        '
        'SelectPhoneToDialToolStripMenuItem
        '
        Me.SelectPhoneToDialToolStripMenuItem.Name = "SelectPhoneToDialToolStripMenuItem"
        Me.SelectPhoneToDialToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.SelectPhoneToDialToolStripMenuItem.Text = "Select Phone to Dial"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(178, 6)
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.CancelToolStripMenuItem.Text = "Cancel"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel5, Me.ToolStripSeparator8, Me.cmdAccount_Clear, Me.cmdAccount_Filter, Me.txtAccountFilter, Me.ToolStripLabel6, Me.ToolStripLabel9, Me.lblListCount_Account})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(595, 25)
        Me.ToolStrip3.TabIndex = 4
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripLabel5.Text = "Account (Profile)"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'cmdAccount_Clear
        '
        Me.cmdAccount_Clear.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdAccount_Clear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAccount_Clear.Image = My.Resources.Resources.Broom
        Me.cmdAccount_Clear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAccount_Clear.Name = "cmdAccount_Clear"
        Me.cmdAccount_Clear.Size = New System.Drawing.Size(23, 22)
        Me.cmdAccount_Clear.Text = "Search"
        '
        'cmdAccount_Filter
        '
        Me.cmdAccount_Filter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdAccount_Filter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAccount_Filter.Image = My.Resources.Resources.filter
        Me.cmdAccount_Filter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAccount_Filter.Name = "cmdAccount_Filter"
        Me.cmdAccount_Filter.Size = New System.Drawing.Size(23, 22)
        Me.cmdAccount_Filter.Text = "Search"
        '
        'txtAccountFilter
        '
        Me.txtAccountFilter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.txtAccountFilter.Name = "txtAccountFilter"
        Me.txtAccountFilter.Size = New System.Drawing.Size(70, 25)
        Me.txtAccountFilter.TextBox.MinimumSize = New System.Drawing.Size(70, 0) 'Mono sizes a ToolStripTextBox by its text; this keeps its width
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(33, 22)
        Me.ToolStripLabel6.Text = "Filter"
        '
        'ToolStripLabel9
        '
        Me.ToolStripLabel9.Name = "ToolStripLabel9"
        Me.ToolStripLabel9.Size = New System.Drawing.Size(43, 22)
        Me.ToolStripLabel9.Text = "Count:"
        '
        'lblListCount_Account
        '
        Me.lblListCount_Account.Name = "lblListCount_Account"
        Me.lblListCount_Account.Size = New System.Drawing.Size(13, 22)
        Me.lblListCount_Account.Text = "0"
        '
        'lstHistory
        '
        Me.lstHistory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.History_ID, Me.History_AccountID, Me.History_ContactID, Me.History_Acc_Cont, Me.History_Acc_Name, Me.History_Con_Name, Me.History_Using, Me.History_LastConnect})
        Me.lstHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstHistory.FullRowSelect = true
        Me.lstHistory.HideSelection = false
        Me.lstHistory.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem3})
        Me.lstHistory.Location = New System.Drawing.Point(3, 28)
        Me.lstHistory.Name = "lstHistory"
        Me.lstHistory.Size = New System.Drawing.Size(312, 228)
        Me.lstHistory.SmallImageList = Me.ImageList1
        Me.lstHistory.StateImageList = Me.ImageList1
        Me.lstHistory.TabIndex = 0
        Me.lstHistory.UseCompatibleStateImageBehavior = false
        Me.lstHistory.View = System.Windows.Forms.View.Details
        '
        'History_ID
        '
        Me.History_ID.Text = "ID"
        Me.History_ID.Width = 0
        '
        'History_AccountID
        '
        Me.History_AccountID.Text = "AccountID"
        Me.History_AccountID.Width = 0
        '
        'History_ContactID
        '
        Me.History_ContactID.Text = "ContactID"
        Me.History_ContactID.Width = 0
        '
        'History_Acc_Cont
        '
        Me.History_Acc_Cont.Text = "Acc/Cont"
        Me.History_Acc_Cont.Width = 0
        '
        'History_Acc_Name
        '
        Me.History_Acc_Name.Text = "Acc.Name"
        Me.History_Acc_Name.Width = 105
        '
        'History_Con_Name
        '
        Me.History_Con_Name.Text = "Con.Name"
        Me.History_Con_Name.Width = 110
        '
        'History_Using
        '
        Me.History_Using.Text = "Using"
        Me.History_Using.Width = 70
        '
        'History_LastConnect
        '
        Me.History_LastConnect.Text = "Last Connect"
        Me.History_LastConnect.Width = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "RDP.ico")
        Me.ImageList1.Images.SetKeyName(1, "winbox.ico")
        Me.ImageList1.Images.SetKeyName(2, "logmein3.ico")
        Me.ImageList1.Images.SetKeyName(3, "TeamViewer.ico")
        Me.ImageList1.Images.SetKeyName(4, "Ammyy.ico")
        Me.ImageList1.Images.SetKeyName(5, "vncviewer.ico")
        Me.ImageList1.Images.SetKeyName(6, "Chrome.ico")
        Me.ImageList1.Images.SetKeyName(7, "VpxClient.ico")
        Me.ImageList1.Images.SetKeyName(8, "AnyDesk.ico")
        Me.ImageList1.Images.SetKeyName(9, "GR-Mikro3.ico")
        Me.ImageList1.Images.SetKeyName(10, "putty.ico")
        Me.ImageList1.Images.SetKeyName(11, "RustDesk.ico")
        Me.ImageList1.Images.SetKeyName(12, "GR-ESXi.ico")
        Me.ImageList1.Images.SetKeyName(13, "FileZilla.ico")
        Me.ImageList1.Images.SetKeyName(14, "1394.ico")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblListCount_History, Me.ToolStripLabel1, Me.cboHistory_Last, Me.ToolStripSeparator4, Me.ToolStripLabel2, Me.cboHistory_Show, Me.cmdHistoryRefresh})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(312, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'lblListCount_History
        '
        Me.lblListCount_History.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblListCount_History.Name = "lblListCount_History"
        Me.lblListCount_History.Size = New System.Drawing.Size(13, 22)
        Me.lblListCount_History.Text = "0"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(28, 22)
        Me.ToolStripLabel1.Text = "Last"
        '
        'cboHistory_Last
        '
        Me.cboHistory_Last.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHistory_Last.Items.AddRange(New Object() {"10", "25", "50", "100", "500"})
        Me.cboHistory_Last.Name = "cboHistory_Last"
        Me.cboHistory_Last.Size = New System.Drawing.Size(75, 25)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(36, 22)
        Me.ToolStripLabel2.Text = "Show"
        '
        'cboHistory_Show
        '
        Me.cboHistory_Show.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHistory_Show.Items.AddRange(New Object() {"Mine", "All"})
        Me.cboHistory_Show.Name = "cboHistory_Show"
        Me.cboHistory_Show.Size = New System.Drawing.Size(75, 25)
        '
        'cmdHistoryRefresh
        '
        Me.cmdHistoryRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdHistoryRefresh.Image = My.Resources.Resources.Refresh2
        Me.cmdHistoryRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdHistoryRefresh.Name = "cmdHistoryRefresh"
        Me.cmdHistoryRefresh.Size = New System.Drawing.Size(23, 22)
        Me.cmdHistoryRefresh.ToolTipText = "Refresh The List"
        '
        'SplitContainerMain
        '
        Me.SplitContainerMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerMain.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainerMain.Name = "SplitContainerMain"
        '
        'SplitContainerMain.Panel1
        '
        Me.SplitContainerMain.Panel1.Controls.Add(Me.SplitContainerSearchAndFound)
        Me.SplitContainerMain.Panel1.Padding = New System.Windows.Forms.Padding(5)
        '
        'SplitContainerMain.Panel2
        '
        Me.SplitContainerMain.Panel2.Controls.Add(Me.SplitContainerHistoryConnection)
        Me.SplitContainerMain.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.SplitContainerMain.Size = New System.Drawing.Size(945, 509)
        Me.SplitContainerMain.SplitterDistance = 605
        Me.SplitContainerMain.TabIndex = 11
        '
        'SplitContainerSearchAndFound
        '
        Me.SplitContainerSearchAndFound.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerSearchAndFound.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerSearchAndFound.Location = New System.Drawing.Point(5, 5)
        Me.SplitContainerSearchAndFound.Name = "SplitContainerSearchAndFound"
        Me.SplitContainerSearchAndFound.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerSearchAndFound.Panel1
        '
        Me.SplitContainerSearchAndFound.Panel1.Controls.Add(Me.GroupBoxFilters)
        '
        'SplitContainerSearchAndFound.Panel2
        '
        Me.SplitContainerSearchAndFound.Panel2.Controls.Add(Me.SplitContainerAccountContact)
        Me.SplitContainerSearchAndFound.Size = New System.Drawing.Size(595, 499)
        Me.SplitContainerSearchAndFound.SplitterDistance = 78
        Me.SplitContainerSearchAndFound.TabIndex = 11
        '
        'SplitContainerAccountContact
        '
        Me.SplitContainerAccountContact.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerAccountContact.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerAccountContact.Name = "SplitContainerAccountContact"
        Me.SplitContainerAccountContact.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerAccountContact.Panel1
        '
        Me.SplitContainerAccountContact.Panel1.Controls.Add(Me.lstAccounts)
        Me.SplitContainerAccountContact.Panel1.Controls.Add(Me.ToolStrip3)
        '
        'SplitContainerAccountContact.Panel2
        '
        Me.SplitContainerAccountContact.Panel2.Controls.Add(Me.lstContacts)
        Me.SplitContainerAccountContact.Panel2.Controls.Add(Me.ToolStrip2)
        Me.SplitContainerAccountContact.Size = New System.Drawing.Size(595, 417)
        Me.SplitContainerAccountContact.SplitterDistance = 207
        Me.SplitContainerAccountContact.TabIndex = 10
        '
        'SplitContainerHistoryConnection
        '
        Me.SplitContainerHistoryConnection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerHistoryConnection.Location = New System.Drawing.Point(5, 5)
        Me.SplitContainerHistoryConnection.Name = "SplitContainerHistoryConnection"
        Me.SplitContainerHistoryConnection.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerHistoryConnection.Panel1
        '
        Me.SplitContainerHistoryConnection.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainerHistoryConnection.Panel2
        '
        Me.SplitContainerHistoryConnection.Panel2.Controls.Add(Me.GroupBoxProperties)
        Me.SplitContainerHistoryConnection.Size = New System.Drawing.Size(326, 499)
        Me.SplitContainerHistoryConnection.SplitterDistance = 285
        Me.SplitContainerHistoryConnection.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(326, 285)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lstHistory)
        Me.TabPage1.Controls.Add(Me.ToolStrip1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(318, 259)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Connection History"
        Me.TabPage1.UseVisualStyleBackColor = true
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lstLastConnected)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(318, 259)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Last Connected"
        Me.TabPage2.UseVisualStyleBackColor = true
        '
        'lstLastConnected
        '
        Me.lstLastConnected.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.LastConnected_ID, Me.LastConnected_Date, Me.LastConnected_User, Me.LastConnected_Using})
        Me.lstLastConnected.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstLastConnected.HideSelection = false
        Me.lstLastConnected.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem4})
        Me.lstLastConnected.Location = New System.Drawing.Point(3, 3)
        Me.lstLastConnected.Name = "lstLastConnected"
        Me.lstLastConnected.Size = New System.Drawing.Size(312, 253)
        Me.lstLastConnected.TabIndex = 15
        Me.lstLastConnected.UseCompatibleStateImageBehavior = false
        Me.lstLastConnected.View = System.Windows.Forms.View.Details
        '
        'LastConnected_ID
        '
        Me.LastConnected_ID.Text = "ID"
        Me.LastConnected_ID.Width = 0
        '
        'LastConnected_Date
        '
        Me.LastConnected_Date.Text = "Date"
        Me.LastConnected_Date.Width = 115
        '
        'LastConnected_User
        '
        Me.LastConnected_User.Text = "User"
        Me.LastConnected_User.Width = 87
        '
        'LastConnected_Using
        '
        Me.LastConnected_Using.Text = "Using"
        Me.LastConnected_Using.Width = 92
        '
        'lstSearchContact
        '
        Me.lstSearchContact.BackColor = System.Drawing.Color.LemonChiffon
        Me.lstSearchContact.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lstSearchContact.FullRowSelect = true
        Me.lstSearchContact.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstSearchContact.HideSelection = false
        Me.lstSearchContact.Location = New System.Drawing.Point(483, 88)
        Me.lstSearchContact.MultiSelect = false
        Me.lstSearchContact.Name = "lstSearchContact"
        Me.lstSearchContact.Size = New System.Drawing.Size(262, 14)
        Me.lstSearchContact.TabIndex = 12
        Me.lstSearchContact.UseCompatibleStateImageBehavior = false
        Me.lstSearchContact.View = System.Windows.Forms.View.Details
        Me.lstSearchContact.Visible = false
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "ID"
        Me.ColumnHeader5.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Name"
        Me.ColumnHeader6.Width = 179
        '
        'TimerTime
        '
        Me.TimerTime.Enabled = true
        Me.TimerTime.Interval = 1000
        '
        'PictureBoxHourGlass
        '
        Me.PictureBoxHourGlass.Image = CType(resources.GetObject("PictureBoxHourGlass.Image"),System.Drawing.Image)
        Me.PictureBoxHourGlass.Location = New System.Drawing.Point(469, 202)
        Me.PictureBoxHourGlass.Name = "PictureBoxHourGlass"
        Me.PictureBoxHourGlass.Size = New System.Drawing.Size(100, 108)
        Me.PictureBoxHourGlass.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxHourGlass.TabIndex = 13
        Me.PictureBoxHourGlass.TabStop = false
        Me.PictureBoxHourGlass.Visible = false
        '
        'TimerSecondarySite
        '
        Me.TimerSecondarySite.Enabled = true
        Me.TimerSecondarySite.Interval = 500
        '
        'TimerRestCheck
        '
        Me.TimerRestCheck.Enabled = true
        Me.TimerRestCheck.Interval = 1000
        '
        'lblSecondarySiteSeperator
        '
        Me.lblSecondarySiteSeperator.Name = "lblSecondarySiteSeperator"
        Me.lblSecondarySiteSeperator.Size = New System.Drawing.Size(10, 17)
        Me.lblSecondarySiteSeperator.Text = "|"
        Me.lblSecondarySiteSeperator.Visible = false
        '
        'lblSecondsToCheck
        '
        Me.lblSecondsToCheck.Name = "lblSecondsToCheck"
        Me.lblSecondsToCheck.Size = New System.Drawing.Size(19, 17)
        Me.lblSecondsToCheck.Text = "60"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(71, 17)
        Me.ToolStripStatusLabel8.Text = "Next Check:"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(100, 16)
        Me.ProgressBar1.Visible = false
        '
        'frmRemote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(945, 555)
        Me.Controls.Add(Me.PictureBoxHourGlass)
        Me.Controls.Add(Me.lstSearchReference)
        Me.Controls.Add(Me.lstSearchAccount)
        Me.Controls.Add(Me.lstSearchAnything)
        Me.Controls.Add(Me.SplitContainerMain)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lstSearchContact)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmRemote"
        Me.Text = "Remote Control"
        Me.StatusStrip1.ResumeLayout(false)
        Me.StatusStrip1.PerformLayout
        Me.MenuStrip1.ResumeLayout(false)
        Me.MenuStrip1.PerformLayout
        Me.GroupBoxFilters.ResumeLayout(false)
        Me.GroupBoxFilters.PerformLayout
        Me.GroupBoxProperties.ResumeLayout(false)
        Me.GroupBoxProperties.PerformLayout
        CType(Me.PictureBoxWait,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        Me.RcContactList.ResumeLayout(false)
        Me.ToolStrip2.ResumeLayout(false)
        Me.ToolStrip2.PerformLayout
        Me.RcAccountList.ResumeLayout(false)
        Me.ToolStrip3.ResumeLayout(false)
        Me.ToolStrip3.PerformLayout
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        Me.SplitContainerMain.Panel1.ResumeLayout(false)
        Me.SplitContainerMain.Panel2.ResumeLayout(false)
        CType(Me.SplitContainerMain,System.ComponentModel.ISupportInitialize).EndInit
        Me.SplitContainerMain.ResumeLayout(false)
        Me.SplitContainerSearchAndFound.Panel1.ResumeLayout(false)
        Me.SplitContainerSearchAndFound.Panel2.ResumeLayout(false)
        CType(Me.SplitContainerSearchAndFound,System.ComponentModel.ISupportInitialize).EndInit
        Me.SplitContainerSearchAndFound.ResumeLayout(false)
        Me.SplitContainerAccountContact.Panel1.ResumeLayout(false)
        Me.SplitContainerAccountContact.Panel1.PerformLayout
        Me.SplitContainerAccountContact.Panel2.ResumeLayout(false)
        Me.SplitContainerAccountContact.Panel2.PerformLayout
        CType(Me.SplitContainerAccountContact,System.ComponentModel.ISupportInitialize).EndInit
        Me.SplitContainerAccountContact.ResumeLayout(false)
        Me.SplitContainerHistoryConnection.Panel1.ResumeLayout(false)
        Me.SplitContainerHistoryConnection.Panel2.ResumeLayout(false)
        CType(Me.SplitContainerHistoryConnection,System.ComponentModel.ISupportInitialize).EndInit
        Me.SplitContainerHistoryConnection.ResumeLayout(false)
        Me.TabControl1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage1.PerformLayout
        Me.TabPage2.ResumeLayout(false)
        CType(Me.PictureBoxHourGlass,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBoxFilters As System.Windows.Forms.GroupBox
    Friend WithEvents txtSearchReference As System.Windows.Forms.TextBox
    Friend WithEvents txtSearchAccount As System.Windows.Forms.TextBox
    Friend WithEvents txtSearchSomething As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdRefreashSearchBoxes As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstSearchReference As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstSearchAccount As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstSearchAnything As System.Windows.Forms.ListView
    Friend WithEvents GroupBoxProperties As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSendCredential As System.Windows.Forms.Button
    Friend WithEvents chkDomain As System.Windows.Forms.CheckBox
    Friend WithEvents chkAccIP As System.Windows.Forms.CheckBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUserPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents cmdConnect As System.Windows.Forms.Button
    Friend WithEvents cboUsing As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lstContacts As System.Windows.Forms.ListView
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents cmdContact_Filter As ToolStripButton
    Friend WithEvents txtContactFilter As ToolStripTextBox
    Friend WithEvents ToolStripLabel4 As ToolStripLabel
    Friend WithEvents ToolStripLabel7 As ToolStripLabel
    Friend WithEvents lblListCount_Contacts As ToolStripLabel
    Friend WithEvents lstAccounts As ListView
    Friend WithEvents ToolStrip3 As ToolStrip
    Friend WithEvents ToolStripLabel5 As ToolStripLabel
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents cmdAccount_Filter As ToolStripButton
    Friend WithEvents txtAccountFilter As ToolStripTextBox
    Friend WithEvents ToolStripLabel6 As ToolStripLabel
    Friend WithEvents ToolStripLabel9 As ToolStripLabel
    Friend WithEvents lblListCount_Account As ToolStripLabel
    Friend WithEvents lstHistory As ListView
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents lblListCount_History As ToolStripLabel
    Friend WithEvents TasksToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents MikrotikToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MyTasksToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CallTeckToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OPtionsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Contact_ID As ColumnHeader
    Friend WithEvents Contact_Title As ColumnHeader
    Friend WithEvents Contact_FirstName As ColumnHeader
    Friend WithEvents Contact_LastName As ColumnHeader
    Friend WithEvents Contact_User As ColumnHeader
    Friend WithEvents Account_ID As ColumnHeader
    Friend WithEvents Account_Reference As ColumnHeader
    Friend WithEvents Account_Name As ColumnHeader
    Friend WithEvents Account_IP As ColumnHeader
    Friend WithEvents Account_Phone As ColumnHeader
    Friend WithEvents Account_Anydesk As ColumnHeader
    Friend WithEvents Account_RustDesk As ColumnHeader
    Friend WithEvents History_ID As ColumnHeader
    Friend WithEvents History_Acc_Cont As ColumnHeader
    Friend WithEvents History_Acc_Name As ColumnHeader
    Friend WithEvents History_Using As ColumnHeader
    Friend WithEvents History_LastConnect As ColumnHeader
    Friend WithEvents lblUsing As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Contact_Phone As ColumnHeader
    Friend WithEvents Contact_IP As ColumnHeader
    Friend WithEvents Contact_Anydesk As ColumnHeader
    Friend WithEvents Contact_RustDesk As ColumnHeader
    Friend WithEvents SplitContainerMain As SplitContainer
    Friend WithEvents SplitContainerSearchAndFound As SplitContainer
    Friend WithEvents SplitContainerAccountContact As SplitContainer
    Friend WithEvents SplitContainerHistoryConnection As SplitContainer
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents lblRemoteType As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Friend WithEvents lblRemoteName As ToolStripStatusLabel
    Friend WithEvents SaveLayoutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents chkFreeze As CheckBox
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents LoadLayoutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents txtSearchContact As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents lstSearchContact As ListView
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents MainToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TimerTime As Timer
    Friend WithEvents cmdAccount_Clear As ToolStripButton
    Friend WithEvents cmdContact_Clear As ToolStripButton
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents lstLastConnected As ListView
    Friend WithEvents LastConnected_ID As ColumnHeader
    Friend WithEvents LastConnected_Date As ColumnHeader
    Friend WithEvents LastConnected_User As ColumnHeader
    Friend WithEvents LastConnected_Using As ColumnHeader
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents cboHistory_Last As ToolStripComboBox
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents cboHistory_Show As ToolStripComboBox
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents lblStatus As ToolStripStatusLabel
    Friend WithEvents History_AccountID As ColumnHeader
    Friend WithEvents History_ContactID As ColumnHeader
    Friend WithEvents History_Con_Name As ColumnHeader
    Friend WithEvents Email_c As ColumnHeader
    Friend WithEvents RcContactList As ContextMenuStrip
    Friend WithEvents AddNewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As ToolStripSeparator
    Friend WithEvents mnuEmailThisContact As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As ToolStripSeparator
    Friend WithEvents CopyToClipboardToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuCopyFullName As ToolStripMenuItem
    Friend WithEvents mnuCopyPhoneNumber As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As ToolStripSeparator
    Friend WithEvents mnuCopyAnyDeskID As ToolStripMenuItem
    Friend WithEvents mnuCopyIpAddress As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As ToolStripSeparator
    Friend WithEvents mnuCopyEmailAddress As ToolStripMenuItem
    Friend WithEvents mnuCopyEmailUserName As ToolStripMenuItem
    Friend WithEvents mnuCopyEmailPassword As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As ToolStripSeparator
    Friend WithEvents mnuCopyUserName As ToolStripMenuItem
    Friend WithEvents mnuCopyUserPassword As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As ToolStripSeparator
    Friend WithEvents mnuCopyNotes As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As ToolStripSeparator
    Friend WithEvents AsTABDelemitedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents DialUsingAccount As ToolStripMenuItem
    Friend WithEvents AskAgainToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DialUsingCell As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AskAgainToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CancelToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RcAccountList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FullEditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowMiscellaneousToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RcCallAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AskAgainToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectPhoneToDialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents phone_extention_c As System.Windows.Forms.ColumnHeader
    Friend WithEvents windows_logon_password_c As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCallLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnyDeskToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KnowledgeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuaraVoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBoxHourGlass As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CreateDesktopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents PictureBoxWait As PictureBox
    Friend WithEvents ExternalAppsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnyDeskToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents FileZillaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GREsxiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GRMikroToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PuttyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RemoteDesktopToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RustDeskToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TeamViewerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UVNCToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VSphereToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WebBrowserToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WinboxToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents lblUserName As ToolStripMenuItem
    Friend WithEvents cmdHistoryRefresh As System.Windows.Forms.ToolStripButton
End Class
