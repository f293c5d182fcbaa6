<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabGeneral = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.chkEditModally = New System.Windows.Forms.CheckBox()
        Me.chkOpenMyTasksAtStartup = New System.Windows.Forms.CheckBox()
        Me.chkTransparentWhileMoving = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numTransparentLevel = New System.Windows.Forms.NumericUpDown()
        Me.chkRdpClipboardAccess = New System.Windows.Forms.CheckBox()
        Me.chkMapDrives = New System.Windows.Forms.CheckBox()
        Me.chkIniFileInExeFolder = New System.Windows.Forms.CheckBox()
        Me.tabWebService = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtWebService = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtWebServicePath = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSugarURL = New System.Windows.Forms.TextBox()
        Me.chkWebServiceOverWriteSecurity = New System.Windows.Forms.CheckBox()
        Me.chkWebServiceSecure = New System.Windows.Forms.CheckBox()
        Me.chkCertificateAcceptAny = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboSecurityProtocolType = New System.Windows.Forms.ComboBox()
        Me.tabDatabase = New System.Windows.Forms.TabPage()
        Me.chkUsingMySQL = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMySQLDatabasePath = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtMySQLDatabaseUser = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMySQLDatabasePassword = New System.Windows.Forms.TextBox()
        Me.tabPhone = New System.Windows.Forms.TabPage()
        Me.chkUseFortiNet = New System.Windows.Forms.CheckBox()
        Me.chkUseFortinetPhone = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPhoneIP = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPhonePrefix = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPhoneUserName = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPhonePassword = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtSoftPhonePath = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtSoftPhoneProcessName = New System.Windows.Forms.TextBox()
        Me.tabBrowsers = New System.Windows.Forms.TabPage()
        Me.rdInternetExplorer = New System.Windows.Forms.RadioButton()
        Me.txtPathOfInternetExplorer = New System.Windows.Forms.TextBox()
        Me.rdMozillaFirefox = New System.Windows.Forms.RadioButton()
        Me.txtPathOfMozillaFirefox = New System.Windows.Forms.TextBox()
        Me.rdGoogleChrome = New System.Windows.Forms.RadioButton()
        Me.txtPathOfGoogleChrome = New System.Windows.Forms.TextBox()
        Me.rdOtherBrowser = New System.Windows.Forms.RadioButton()
        Me.txtPathOfOtherBrowser = New System.Windows.Forms.TextBox()
        Me.tabTools = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtTeamViewerPath = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtAnyDeskPath = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtAmmyyPath = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtUltraVNCPath = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtvSpherePath = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.tabWebService.SuspendLayout()
        Me.tabDatabase.SuspendLayout()
        Me.tabPhone.SuspendLayout()
        Me.tabBrowsers.SuspendLayout()
        Me.tabTools.SuspendLayout()
        CType(Me.numTransparentLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabGeneral)
        Me.TabControl1.Controls.Add(Me.tabWebService)
        Me.TabControl1.Controls.Add(Me.tabDatabase)
        Me.TabControl1.Controls.Add(Me.tabPhone)
        Me.TabControl1.Controls.Add(Me.tabBrowsers)
        Me.TabControl1.Controls.Add(Me.tabTools)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(534, 280)
        Me.TabControl1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User name"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(180, 12)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(330, 20)
        Me.txtUserName.TabIndex = 1
        '
        'chkEditModally
        '
        Me.chkEditModally.AutoSize = True
        Me.chkEditModally.Location = New System.Drawing.Point(180, 40)
        Me.chkEditModally.Name = "chkEditModally"
        Me.chkEditModally.Size = New System.Drawing.Size(300, 17)
        Me.chkEditModally.TabIndex = 2
        Me.chkEditModally.Text = "Edit records in a dialog"
        Me.chkEditModally.UseVisualStyleBackColor = True
        '
        'chkOpenMyTasksAtStartup
        '
        Me.chkOpenMyTasksAtStartup.AutoSize = True
        Me.chkOpenMyTasksAtStartup.Location = New System.Drawing.Point(180, 68)
        Me.chkOpenMyTasksAtStartup.Name = "chkOpenMyTasksAtStartup"
        Me.chkOpenMyTasksAtStartup.Size = New System.Drawing.Size(300, 17)
        Me.chkOpenMyTasksAtStartup.TabIndex = 3
        Me.chkOpenMyTasksAtStartup.Text = "Open my tasks at start-up"
        Me.chkOpenMyTasksAtStartup.UseVisualStyleBackColor = True
        '
        'chkTransparentWhileMoving
        '
        Me.chkTransparentWhileMoving.AutoSize = True
        Me.chkTransparentWhileMoving.Location = New System.Drawing.Point(180, 96)
        Me.chkTransparentWhileMoving.Name = "chkTransparentWhileMoving"
        Me.chkTransparentWhileMoving.Size = New System.Drawing.Size(300, 17)
        Me.chkTransparentWhileMoving.TabIndex = 4
        Me.chkTransparentWhileMoving.Text = "Transparent while moving"
        Me.chkTransparentWhileMoving.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 127)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Transparency level"
        '
        'numTransparentLevel
        '
        Me.numTransparentLevel.Location = New System.Drawing.Point(180, 124)
        Me.numTransparentLevel.Name = "numTransparentLevel"
        Me.numTransparentLevel.Size = New System.Drawing.Size(80, 20)
        Me.numTransparentLevel.TabIndex = 6
        Me.numTransparentLevel.DecimalPlaces = 2
        Me.numTransparentLevel.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.numTransparentLevel.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkRdpClipboardAccess
        '
        Me.chkRdpClipboardAccess.AutoSize = True
        Me.chkRdpClipboardAccess.Location = New System.Drawing.Point(180, 152)
        Me.chkRdpClipboardAccess.Name = "chkRdpClipboardAccess"
        Me.chkRdpClipboardAccess.Size = New System.Drawing.Size(300, 17)
        Me.chkRdpClipboardAccess.TabIndex = 7
        Me.chkRdpClipboardAccess.Text = "Remote desktop: clipboard access"
        Me.chkRdpClipboardAccess.UseVisualStyleBackColor = True
        '
        'chkMapDrives
        '
        Me.chkMapDrives.AutoSize = True
        Me.chkMapDrives.Location = New System.Drawing.Point(180, 180)
        Me.chkMapDrives.Name = "chkMapDrives"
        Me.chkMapDrives.Size = New System.Drawing.Size(300, 17)
        Me.chkMapDrives.TabIndex = 8
        Me.chkMapDrives.Text = "Remote desktop: map drives"
        Me.chkMapDrives.UseVisualStyleBackColor = True
        '
        'chkIniFileInExeFolder
        '
        Me.chkIniFileInExeFolder.AutoSize = True
        Me.chkIniFileInExeFolder.Location = New System.Drawing.Point(180, 208)
        Me.chkIniFileInExeFolder.Name = "chkIniFileInExeFolder"
        Me.chkIniFileInExeFolder.Size = New System.Drawing.Size(300, 17)
        Me.chkIniFileInExeFolder.TabIndex = 9
        Me.chkIniFileInExeFolder.Text = "Settings file in the program folder"
        Me.chkIniFileInExeFolder.UseVisualStyleBackColor = True
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.Label1)
        Me.tabGeneral.Controls.Add(Me.txtUserName)
        Me.tabGeneral.Controls.Add(Me.chkEditModally)
        Me.tabGeneral.Controls.Add(Me.chkOpenMyTasksAtStartup)
        Me.tabGeneral.Controls.Add(Me.chkTransparentWhileMoving)
        Me.tabGeneral.Controls.Add(Me.Label2)
        Me.tabGeneral.Controls.Add(Me.numTransparentLevel)
        Me.tabGeneral.Controls.Add(Me.chkRdpClipboardAccess)
        Me.tabGeneral.Controls.Add(Me.chkMapDrives)
        Me.tabGeneral.Controls.Add(Me.chkIniFileInExeFolder)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneral.Size = New System.Drawing.Size(526, 254)
        Me.tabGeneral.TabIndex = 0
        Me.tabGeneral.Text = "General"
        Me.tabGeneral.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Web service host"
        '
        'txtWebService
        '
        Me.txtWebService.Location = New System.Drawing.Point(180, 12)
        Me.txtWebService.Name = "txtWebService"
        Me.txtWebService.Size = New System.Drawing.Size(330, 20)
        Me.txtWebService.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Web service path"
        '
        'txtWebServicePath
        '
        Me.txtWebServicePath.Location = New System.Drawing.Point(180, 40)
        Me.txtWebServicePath.Name = "txtWebServicePath"
        Me.txtWebServicePath.Size = New System.Drawing.Size(330, 20)
        Me.txtWebServicePath.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "SugarCRM SOAP URL"
        '
        'txtSugarURL
        '
        Me.txtSugarURL.Location = New System.Drawing.Point(180, 68)
        Me.txtSugarURL.Name = "txtSugarURL"
        Me.txtSugarURL.Size = New System.Drawing.Size(330, 20)
        Me.txtSugarURL.TabIndex = 5
        '
        'chkWebServiceOverWriteSecurity
        '
        Me.chkWebServiceOverWriteSecurity.AutoSize = True
        Me.chkWebServiceOverWriteSecurity.Location = New System.Drawing.Point(180, 96)
        Me.chkWebServiceOverWriteSecurity.Name = "chkWebServiceOverWriteSecurity"
        Me.chkWebServiceOverWriteSecurity.Size = New System.Drawing.Size(300, 17)
        Me.chkWebServiceOverWriteSecurity.TabIndex = 6
        Me.chkWebServiceOverWriteSecurity.Text = "Use these security settings"
        Me.chkWebServiceOverWriteSecurity.UseVisualStyleBackColor = True
        '
        'chkWebServiceSecure
        '
        Me.chkWebServiceSecure.AutoSize = True
        Me.chkWebServiceSecure.Location = New System.Drawing.Point(180, 124)
        Me.chkWebServiceSecure.Name = "chkWebServiceSecure"
        Me.chkWebServiceSecure.Size = New System.Drawing.Size(300, 17)
        Me.chkWebServiceSecure.TabIndex = 7
        Me.chkWebServiceSecure.Text = "Secure (https)"
        Me.chkWebServiceSecure.UseVisualStyleBackColor = True
        '
        'chkCertificateAcceptAny
        '
        Me.chkCertificateAcceptAny.AutoSize = True
        Me.chkCertificateAcceptAny.Location = New System.Drawing.Point(180, 152)
        Me.chkCertificateAcceptAny.Name = "chkCertificateAcceptAny"
        Me.chkCertificateAcceptAny.Size = New System.Drawing.Size(300, 17)
        Me.chkCertificateAcceptAny.TabIndex = 8
        Me.chkCertificateAcceptAny.Text = "Accept any certificate"
        Me.chkCertificateAcceptAny.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 183)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Security protocol"
        '
        'cboSecurityProtocolType
        '
        Me.cboSecurityProtocolType.Location = New System.Drawing.Point(180, 180)
        Me.cboSecurityProtocolType.Name = "cboSecurityProtocolType"
        Me.cboSecurityProtocolType.Size = New System.Drawing.Size(150, 20)
        Me.cboSecurityProtocolType.TabIndex = 10
        Me.cboSecurityProtocolType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'tabWebService
        '
        Me.tabWebService.Controls.Add(Me.Label3)
        Me.tabWebService.Controls.Add(Me.txtWebService)
        Me.tabWebService.Controls.Add(Me.Label4)
        Me.tabWebService.Controls.Add(Me.txtWebServicePath)
        Me.tabWebService.Controls.Add(Me.Label5)
        Me.tabWebService.Controls.Add(Me.txtSugarURL)
        Me.tabWebService.Controls.Add(Me.chkWebServiceOverWriteSecurity)
        Me.tabWebService.Controls.Add(Me.chkWebServiceSecure)
        Me.tabWebService.Controls.Add(Me.chkCertificateAcceptAny)
        Me.tabWebService.Controls.Add(Me.Label6)
        Me.tabWebService.Controls.Add(Me.cboSecurityProtocolType)
        Me.tabWebService.Location = New System.Drawing.Point(4, 22)
        Me.tabWebService.Name = "tabWebService"
        Me.tabWebService.Padding = New System.Windows.Forms.Padding(3)
        Me.tabWebService.Size = New System.Drawing.Size(526, 254)
        Me.tabWebService.TabIndex = 1
        Me.tabWebService.Text = "Web Service"
        Me.tabWebService.UseVisualStyleBackColor = True
        '
        'chkUsingMySQL
        '
        Me.chkUsingMySQL.AutoSize = True
        Me.chkUsingMySQL.Location = New System.Drawing.Point(180, 12)
        Me.chkUsingMySQL.Name = "chkUsingMySQL"
        Me.chkUsingMySQL.Size = New System.Drawing.Size(300, 17)
        Me.chkUsingMySQL.TabIndex = 0
        Me.chkUsingMySQL.Text = "Use MySQL"
        Me.chkUsingMySQL.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "MySQL server"
        '
        'txtMySQLDatabasePath
        '
        Me.txtMySQLDatabasePath.Location = New System.Drawing.Point(180, 40)
        Me.txtMySQLDatabasePath.Name = "txtMySQLDatabasePath"
        Me.txtMySQLDatabasePath.Size = New System.Drawing.Size(330, 20)
        Me.txtMySQLDatabasePath.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "MySQL user"
        '
        'txtMySQLDatabaseUser
        '
        Me.txtMySQLDatabaseUser.Location = New System.Drawing.Point(180, 68)
        Me.txtMySQLDatabaseUser.Name = "txtMySQLDatabaseUser"
        Me.txtMySQLDatabaseUser.Size = New System.Drawing.Size(330, 20)
        Me.txtMySQLDatabaseUser.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 99)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "MySQL password"
        '
        'txtMySQLDatabasePassword
        '
        Me.txtMySQLDatabasePassword.Location = New System.Drawing.Point(180, 96)
        Me.txtMySQLDatabasePassword.Name = "txtMySQLDatabasePassword"
        Me.txtMySQLDatabasePassword.Size = New System.Drawing.Size(330, 20)
        Me.txtMySQLDatabasePassword.TabIndex = 6
        Me.txtMySQLDatabasePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'tabDatabase
        '
        Me.tabDatabase.Controls.Add(Me.chkUsingMySQL)
        Me.tabDatabase.Controls.Add(Me.Label7)
        Me.tabDatabase.Controls.Add(Me.txtMySQLDatabasePath)
        Me.tabDatabase.Controls.Add(Me.Label8)
        Me.tabDatabase.Controls.Add(Me.txtMySQLDatabaseUser)
        Me.tabDatabase.Controls.Add(Me.Label9)
        Me.tabDatabase.Controls.Add(Me.txtMySQLDatabasePassword)
        Me.tabDatabase.Location = New System.Drawing.Point(4, 22)
        Me.tabDatabase.Name = "tabDatabase"
        Me.tabDatabase.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDatabase.Size = New System.Drawing.Size(526, 254)
        Me.tabDatabase.TabIndex = 2
        Me.tabDatabase.Text = "Database"
        Me.tabDatabase.UseVisualStyleBackColor = True
        '
        'chkUseFortiNet
        '
        Me.chkUseFortiNet.AutoSize = True
        Me.chkUseFortiNet.Location = New System.Drawing.Point(180, 12)
        Me.chkUseFortiNet.Name = "chkUseFortiNet"
        Me.chkUseFortiNet.Size = New System.Drawing.Size(300, 17)
        Me.chkUseFortiNet.TabIndex = 0
        Me.chkUseFortiNet.Text = "Use FortiNet"
        Me.chkUseFortiNet.UseVisualStyleBackColor = True
        '
        'chkUseFortinetPhone
        '
        Me.chkUseFortinetPhone.AutoSize = True
        Me.chkUseFortinetPhone.Location = New System.Drawing.Point(180, 40)
        Me.chkUseFortinetPhone.Name = "chkUseFortinetPhone"
        Me.chkUseFortinetPhone.Size = New System.Drawing.Size(300, 17)
        Me.chkUseFortinetPhone.TabIndex = 1
        Me.chkUseFortinetPhone.Text = "Dial on the desk phone (else the softphone)"
        Me.chkUseFortinetPhone.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 71)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Phone IP address(es)"
        '
        'txtPhoneIP
        '
        Me.txtPhoneIP.Location = New System.Drawing.Point(180, 68)
        Me.txtPhoneIP.Name = "txtPhoneIP"
        Me.txtPhoneIP.Size = New System.Drawing.Size(330, 20)
        Me.txtPhoneIP.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 99)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Outside line prefix"
        '
        'txtPhonePrefix
        '
        Me.txtPhonePrefix.Location = New System.Drawing.Point(180, 96)
        Me.txtPhonePrefix.Name = "txtPhonePrefix"
        Me.txtPhonePrefix.Size = New System.Drawing.Size(330, 20)
        Me.txtPhonePrefix.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 127)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Phone user name"
        '
        'txtPhoneUserName
        '
        Me.txtPhoneUserName.Location = New System.Drawing.Point(180, 124)
        Me.txtPhoneUserName.Name = "txtPhoneUserName"
        Me.txtPhoneUserName.Size = New System.Drawing.Size(330, 20)
        Me.txtPhoneUserName.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 155)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Phone password"
        '
        'txtPhonePassword
        '
        Me.txtPhonePassword.Location = New System.Drawing.Point(180, 152)
        Me.txtPhonePassword.Name = "txtPhonePassword"
        Me.txtPhonePassword.Size = New System.Drawing.Size(330, 20)
        Me.txtPhonePassword.TabIndex = 9
        Me.txtPhonePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 183)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Softphone path"
        '
        'txtSoftPhonePath
        '
        Me.txtSoftPhonePath.Location = New System.Drawing.Point(180, 180)
        Me.txtSoftPhonePath.Name = "txtSoftPhonePath"
        Me.txtSoftPhonePath.Size = New System.Drawing.Size(330, 20)
        Me.txtSoftPhonePath.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 211)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Softphone process name"
        '
        'txtSoftPhoneProcessName
        '
        Me.txtSoftPhoneProcessName.Location = New System.Drawing.Point(180, 208)
        Me.txtSoftPhoneProcessName.Name = "txtSoftPhoneProcessName"
        Me.txtSoftPhoneProcessName.Size = New System.Drawing.Size(330, 20)
        Me.txtSoftPhoneProcessName.TabIndex = 13
        '
        'tabPhone
        '
        Me.tabPhone.Controls.Add(Me.chkUseFortiNet)
        Me.tabPhone.Controls.Add(Me.chkUseFortinetPhone)
        Me.tabPhone.Controls.Add(Me.Label10)
        Me.tabPhone.Controls.Add(Me.txtPhoneIP)
        Me.tabPhone.Controls.Add(Me.Label11)
        Me.tabPhone.Controls.Add(Me.txtPhonePrefix)
        Me.tabPhone.Controls.Add(Me.Label12)
        Me.tabPhone.Controls.Add(Me.txtPhoneUserName)
        Me.tabPhone.Controls.Add(Me.Label13)
        Me.tabPhone.Controls.Add(Me.txtPhonePassword)
        Me.tabPhone.Controls.Add(Me.Label14)
        Me.tabPhone.Controls.Add(Me.txtSoftPhonePath)
        Me.tabPhone.Controls.Add(Me.Label15)
        Me.tabPhone.Controls.Add(Me.txtSoftPhoneProcessName)
        Me.tabPhone.Location = New System.Drawing.Point(4, 22)
        Me.tabPhone.Name = "tabPhone"
        Me.tabPhone.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPhone.Size = New System.Drawing.Size(526, 254)
        Me.tabPhone.TabIndex = 3
        Me.tabPhone.Text = "Phone"
        Me.tabPhone.UseVisualStyleBackColor = True
        '
        'rdInternetExplorer
        '
        Me.rdInternetExplorer.AutoSize = True
        Me.rdInternetExplorer.Location = New System.Drawing.Point(12, 12)
        Me.rdInternetExplorer.Name = "rdInternetExplorer"
        Me.rdInternetExplorer.Size = New System.Drawing.Size(150, 17)
        Me.rdInternetExplorer.TabIndex = 0
        Me.rdInternetExplorer.TabStop = True
        Me.rdInternetExplorer.Text = "Internet Explorer"
        Me.rdInternetExplorer.UseVisualStyleBackColor = True
        '
        'txtPathOfInternetExplorer
        '
        Me.txtPathOfInternetExplorer.Location = New System.Drawing.Point(180, 10)
        Me.txtPathOfInternetExplorer.Name = "txtPathOfInternetExplorer"
        Me.txtPathOfInternetExplorer.Size = New System.Drawing.Size(330, 20)
        Me.txtPathOfInternetExplorer.TabIndex = 1
        '
        'rdMozillaFirefox
        '
        Me.rdMozillaFirefox.AutoSize = True
        Me.rdMozillaFirefox.Location = New System.Drawing.Point(12, 40)
        Me.rdMozillaFirefox.Name = "rdMozillaFirefox"
        Me.rdMozillaFirefox.Size = New System.Drawing.Size(150, 17)
        Me.rdMozillaFirefox.TabIndex = 2
        Me.rdMozillaFirefox.TabStop = True
        Me.rdMozillaFirefox.Text = "Mozilla Firefox"
        Me.rdMozillaFirefox.UseVisualStyleBackColor = True
        '
        'txtPathOfMozillaFirefox
        '
        Me.txtPathOfMozillaFirefox.Location = New System.Drawing.Point(180, 38)
        Me.txtPathOfMozillaFirefox.Name = "txtPathOfMozillaFirefox"
        Me.txtPathOfMozillaFirefox.Size = New System.Drawing.Size(330, 20)
        Me.txtPathOfMozillaFirefox.TabIndex = 3
        '
        'rdGoogleChrome
        '
        Me.rdGoogleChrome.AutoSize = True
        Me.rdGoogleChrome.Location = New System.Drawing.Point(12, 68)
        Me.rdGoogleChrome.Name = "rdGoogleChrome"
        Me.rdGoogleChrome.Size = New System.Drawing.Size(150, 17)
        Me.rdGoogleChrome.TabIndex = 4
        Me.rdGoogleChrome.TabStop = True
        Me.rdGoogleChrome.Text = "Google Chrome"
        Me.rdGoogleChrome.UseVisualStyleBackColor = True
        '
        'txtPathOfGoogleChrome
        '
        Me.txtPathOfGoogleChrome.Location = New System.Drawing.Point(180, 66)
        Me.txtPathOfGoogleChrome.Name = "txtPathOfGoogleChrome"
        Me.txtPathOfGoogleChrome.Size = New System.Drawing.Size(330, 20)
        Me.txtPathOfGoogleChrome.TabIndex = 5
        '
        'rdOtherBrowser
        '
        Me.rdOtherBrowser.AutoSize = True
        Me.rdOtherBrowser.Location = New System.Drawing.Point(12, 96)
        Me.rdOtherBrowser.Name = "rdOtherBrowser"
        Me.rdOtherBrowser.Size = New System.Drawing.Size(150, 17)
        Me.rdOtherBrowser.TabIndex = 6
        Me.rdOtherBrowser.TabStop = True
        Me.rdOtherBrowser.Text = "Other browser"
        Me.rdOtherBrowser.UseVisualStyleBackColor = True
        '
        'txtPathOfOtherBrowser
        '
        Me.txtPathOfOtherBrowser.Location = New System.Drawing.Point(180, 94)
        Me.txtPathOfOtherBrowser.Name = "txtPathOfOtherBrowser"
        Me.txtPathOfOtherBrowser.Size = New System.Drawing.Size(330, 20)
        Me.txtPathOfOtherBrowser.TabIndex = 7
        '
        'tabBrowsers
        '
        Me.tabBrowsers.Controls.Add(Me.rdInternetExplorer)
        Me.tabBrowsers.Controls.Add(Me.txtPathOfInternetExplorer)
        Me.tabBrowsers.Controls.Add(Me.rdMozillaFirefox)
        Me.tabBrowsers.Controls.Add(Me.txtPathOfMozillaFirefox)
        Me.tabBrowsers.Controls.Add(Me.rdGoogleChrome)
        Me.tabBrowsers.Controls.Add(Me.txtPathOfGoogleChrome)
        Me.tabBrowsers.Controls.Add(Me.rdOtherBrowser)
        Me.tabBrowsers.Controls.Add(Me.txtPathOfOtherBrowser)
        Me.tabBrowsers.Location = New System.Drawing.Point(4, 22)
        Me.tabBrowsers.Name = "tabBrowsers"
        Me.tabBrowsers.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBrowsers.Size = New System.Drawing.Size(526, 254)
        Me.tabBrowsers.TabIndex = 4
        Me.tabBrowsers.Text = "Browsers"
        Me.tabBrowsers.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 15)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(150, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "TeamViewer path"
        '
        'txtTeamViewerPath
        '
        Me.txtTeamViewerPath.Location = New System.Drawing.Point(180, 12)
        Me.txtTeamViewerPath.Name = "txtTeamViewerPath"
        Me.txtTeamViewerPath.Size = New System.Drawing.Size(330, 20)
        Me.txtTeamViewerPath.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 43)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "AnyDesk path"
        '
        'txtAnyDeskPath
        '
        Me.txtAnyDeskPath.Location = New System.Drawing.Point(180, 40)
        Me.txtAnyDeskPath.Name = "txtAnyDeskPath"
        Me.txtAnyDeskPath.Size = New System.Drawing.Size(330, 20)
        Me.txtAnyDeskPath.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(12, 71)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(150, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Ammyy path"
        '
        'txtAmmyyPath
        '
        Me.txtAmmyyPath.Location = New System.Drawing.Point(180, 68)
        Me.txtAmmyyPath.Name = "txtAmmyyPath"
        Me.txtAmmyyPath.Size = New System.Drawing.Size(330, 20)
        Me.txtAmmyyPath.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(12, 99)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(150, 13)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "UltraVNC path"
        '
        'txtUltraVNCPath
        '
        Me.txtUltraVNCPath.Location = New System.Drawing.Point(180, 96)
        Me.txtUltraVNCPath.Name = "txtUltraVNCPath"
        Me.txtUltraVNCPath.Size = New System.Drawing.Size(330, 20)
        Me.txtUltraVNCPath.TabIndex = 7
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 127)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(150, 13)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "vSphere path"
        '
        'txtvSpherePath
        '
        Me.txtvSpherePath.Location = New System.Drawing.Point(180, 124)
        Me.txtvSpherePath.Name = "txtvSpherePath"
        Me.txtvSpherePath.Size = New System.Drawing.Size(330, 20)
        Me.txtvSpherePath.TabIndex = 9
        '
        'tabTools
        '
        Me.tabTools.Controls.Add(Me.Label16)
        Me.tabTools.Controls.Add(Me.txtTeamViewerPath)
        Me.tabTools.Controls.Add(Me.Label17)
        Me.tabTools.Controls.Add(Me.txtAnyDeskPath)
        Me.tabTools.Controls.Add(Me.Label18)
        Me.tabTools.Controls.Add(Me.txtAmmyyPath)
        Me.tabTools.Controls.Add(Me.Label19)
        Me.tabTools.Controls.Add(Me.txtUltraVNCPath)
        Me.tabTools.Controls.Add(Me.Label20)
        Me.tabTools.Controls.Add(Me.txtvSpherePath)
        Me.tabTools.Location = New System.Drawing.Point(4, 22)
        Me.tabTools.Name = "tabTools"
        Me.tabTools.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTools.Size = New System.Drawing.Size(526, 254)
        Me.tabTools.TabIndex = 5
        Me.tabTools.Text = "Tools"
        Me.tabTools.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(390, 300)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(471, 300)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(558, 335)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.TabControl1.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.tabGeneral.PerformLayout()
        Me.tabWebService.ResumeLayout(False)
        Me.tabWebService.PerformLayout()
        Me.tabDatabase.ResumeLayout(False)
        Me.tabDatabase.PerformLayout()
        Me.tabPhone.ResumeLayout(False)
        Me.tabPhone.PerformLayout()
        Me.tabBrowsers.ResumeLayout(False)
        Me.tabBrowsers.PerformLayout()
        Me.tabTools.ResumeLayout(False)
        Me.tabTools.PerformLayout()
        CType(Me.numTransparentLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents chkEditModally As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpenMyTasksAtStartup As System.Windows.Forms.CheckBox
    Friend WithEvents chkTransparentWhileMoving As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numTransparentLevel As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkRdpClipboardAccess As System.Windows.Forms.CheckBox
    Friend WithEvents chkMapDrives As System.Windows.Forms.CheckBox
    Friend WithEvents chkIniFileInExeFolder As System.Windows.Forms.CheckBox
    Friend WithEvents tabWebService As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtWebService As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtWebServicePath As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSugarURL As System.Windows.Forms.TextBox
    Friend WithEvents chkWebServiceOverWriteSecurity As System.Windows.Forms.CheckBox
    Friend WithEvents chkWebServiceSecure As System.Windows.Forms.CheckBox
    Friend WithEvents chkCertificateAcceptAny As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboSecurityProtocolType As System.Windows.Forms.ComboBox
    Friend WithEvents tabDatabase As System.Windows.Forms.TabPage
    Friend WithEvents chkUsingMySQL As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMySQLDatabasePath As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMySQLDatabaseUser As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMySQLDatabasePassword As System.Windows.Forms.TextBox
    Friend WithEvents tabPhone As System.Windows.Forms.TabPage
    Friend WithEvents chkUseFortiNet As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseFortinetPhone As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPhoneIP As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPhonePrefix As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPhoneUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPhonePassword As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSoftPhonePath As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSoftPhoneProcessName As System.Windows.Forms.TextBox
    Friend WithEvents tabBrowsers As System.Windows.Forms.TabPage
    Friend WithEvents rdInternetExplorer As System.Windows.Forms.RadioButton
    Friend WithEvents txtPathOfInternetExplorer As System.Windows.Forms.TextBox
    Friend WithEvents rdMozillaFirefox As System.Windows.Forms.RadioButton
    Friend WithEvents txtPathOfMozillaFirefox As System.Windows.Forms.TextBox
    Friend WithEvents rdGoogleChrome As System.Windows.Forms.RadioButton
    Friend WithEvents txtPathOfGoogleChrome As System.Windows.Forms.TextBox
    Friend WithEvents rdOtherBrowser As System.Windows.Forms.RadioButton
    Friend WithEvents txtPathOfOtherBrowser As System.Windows.Forms.TextBox
    Friend WithEvents tabTools As System.Windows.Forms.TabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTeamViewerPath As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtAnyDeskPath As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtAmmyyPath As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtUltraVNCPath As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtvSpherePath As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
