Partial Class frmEditSugarAccount
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditSugarAccount))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.rbIsCustomerNo = New System.Windows.Forms.RadioButton()
        Me.rbIsCustomerYes = New System.Windows.Forms.RadioButton()
        Me.txtReference = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboCompany = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cboAccountType = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtProvince = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.txtPostalCode = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtOtherName = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtPagerName = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCellName = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtDataName = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtPoller = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtOther = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCell = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPager = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtData = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdNew = New System.Windows.Forms.ToolStripButton()
        Me.cmdOpen = New System.Windows.Forms.ToolStripButton()
        Me.cmdReload = New System.Windows.Forms.ToolStripButton()
        Me.cmdEdit = New System.Windows.Forms.ToolStripButton()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdShowPassword = New System.Windows.Forms.ToolStripButton()
        Me.cmdHidePassword = New System.Windows.Forms.ToolStripButton()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.Contacts = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmdNewContact = New System.Windows.Forms.Button()
        Me.lblContactListCount = New System.Windows.Forms.Label()
        Me.lstContacts = New System.Windows.Forms.ListView()
        Me.ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Position = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FirstName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LastName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Ext = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Cellular = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.pEmail = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.IP = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Lmi = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AnyDesk = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TV = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Ammyy = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MiscEntries = New System.Windows.Forms.TabPage()
        Me.cmdMiscListSearch = New System.Windows.Forms.Button()
        Me.lblMiscListCount = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtMiscSearch = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.lstMisc = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.RemoteInfo = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.txtVncID = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtVncPassword = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.txtServerIp = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtServerUser = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtServerPass = New System.Windows.Forms.TextBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.txtAnyDeskID = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtAnyDeskPass = New System.Windows.Forms.TextBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.txtTvID = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtTvPass = New System.Windows.Forms.TextBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.txtRustDeskID = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtRustDeskPassword = New System.Windows.Forms.TextBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.txtLmiUser = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtLmiPass = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtLmiID = New System.Windows.Forms.TextBox()
        Me.InternetInfo = New System.Windows.Forms.TabPage()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtInternetMemo = New System.Windows.Forms.TextBox()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.Primary = New System.Windows.Forms.TabPage()
        Me.txtInternetLogonPass_P = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtIp_P = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtInternetLogonName_P = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtDns_P = New System.Windows.Forms.TextBox()
        Me.txtDomain_P = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtHs_P = New System.Windows.Forms.TextBox()
        Me.Secondary = New System.Windows.Forms.TabPage()
        Me.txtInternetLogonPass_S = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtIp_S = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtInternetLogonName_S = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtDns_S = New System.Windows.Forms.TextBox()
        Me.txtDomain_S = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtHs_S = New System.Windows.Forms.TextBox()
        Me.Wireless = New System.Windows.Forms.TabPage()
        Me.txtInternetLogonPass_W = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtIp_W = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txtInternetLogonName_W = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtDns_W = New System.Windows.Forms.TextBox()
        Me.txtDomain_W = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtHs_W = New System.Windows.Forms.TextBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.Contacts.SuspendLayout()
        Me.MiscEntries.SuspendLayout()
        Me.RemoteInfo.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.InternetInfo.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.Primary.SuspendLayout()
        Me.Secondary.SuspendLayout()
        Me.Wireless.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.lblID)
        Me.GroupBox2.Controls.Add(Me.rbIsCustomerNo)
        Me.GroupBox2.Controls.Add(Me.rbIsCustomerYes)
        Me.GroupBox2.Controls.Add(Me.txtReference)
        Me.GroupBox2.Controls.Add(Me.txtName)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cboCompany)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.cboAccountType)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 28)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(337, 185)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Identifiers"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(23, 159)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(18, 13)
        Me.Label24.TabIndex = 18
        Me.Label24.Text = "ID"
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(26, 157)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(292, 17)
        Me.lblID.TabIndex = 17
        Me.lblID.Text = " "
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbIsCustomerNo
        '
        Me.rbIsCustomerNo.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbIsCustomerNo.Location = New System.Drawing.Point(224, 124)
        Me.rbIsCustomerNo.Name = "rbIsCustomerNo"
        Me.rbIsCustomerNo.Size = New System.Drawing.Size(94, 24)
        Me.rbIsCustomerNo.TabIndex = 5
        Me.rbIsCustomerNo.TabStop = True
        Me.rbIsCustomerNo.Text = "No"
        Me.rbIsCustomerNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbIsCustomerNo.UseVisualStyleBackColor = True
        '
        'rbIsCustomerYes
        '
        Me.rbIsCustomerYes.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbIsCustomerYes.Location = New System.Drawing.Point(120, 125)
        Me.rbIsCustomerYes.Name = "rbIsCustomerYes"
        Me.rbIsCustomerYes.Size = New System.Drawing.Size(94, 24)
        Me.rbIsCustomerYes.TabIndex = 4
        Me.rbIsCustomerYes.TabStop = True
        Me.rbIsCustomerYes.Text = "Yes"
        Me.rbIsCustomerYes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbIsCustomerYes.UseVisualStyleBackColor = True
        '
        'txtReference
        '
        Me.txtReference.Location = New System.Drawing.Point(120, 19)
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(198, 20)
        Me.txtReference.TabIndex = 0
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(120, 72)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(198, 20)
        Me.txtName.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Is Customer"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Name"
        '
        'cboCompany
        '
        Me.cboCompany.FormattingEnabled = True
        Me.cboCompany.Location = New System.Drawing.Point(120, 98)
        Me.cboCompany.Name = "cboCompany"
        Me.cboCompany.Size = New System.Drawing.Size(198, 21)
        Me.cboCompany.Sorted = True
        Me.cboCompany.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Reference"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Company"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(23, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Account Type"
        '
        'cboAccountType
        '
        Me.cboAccountType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccountType.FormattingEnabled = True
        Me.cboAccountType.Items.AddRange(New Object() {"-blank-", "Analyst", "Competitor", "Customer", "Ebay", "Entretien_Voitures", "Weltevia_Customers", "Home", "Integrator", "Investor", "BribeRix_Office", "BribeRix_Restaurant", "Nettoyeur_Landador", "None", "Notary", "Other", "Partner", "Press", "Prospect", "Reseller", "Service_Provider", "Store", "Supplier", "Tim_Ralvitix_s"})
        Me.cboAccountType.Location = New System.Drawing.Point(120, 45)
        Me.cboAccountType.Name = "cboAccountType"
        Me.cboAccountType.Size = New System.Drawing.Size(198, 21)
        Me.cboAccountType.Sorted = True
        Me.cboAccountType.TabIndex = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.txtProvince)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.txtCountry)
        Me.GroupBox6.Controls.Add(Me.txtPostalCode)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.txtAddress)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.txtAddress2)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.txtCity)
        Me.GroupBox6.Location = New System.Drawing.Point(365, 28)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(337, 185)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Address Information"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(24, 152)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(64, 13)
        Me.Label23.TabIndex = 19
        Me.Label23.Text = "Postal Code"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Province"
        '
        'txtProvince
        '
        Me.txtProvince.Location = New System.Drawing.Point(124, 97)
        Me.txtProvince.Name = "txtProvince"
        Me.txtProvince.Size = New System.Drawing.Size(195, 20)
        Me.txtProvince.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Country"
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(124, 123)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(195, 20)
        Me.txtCountry.TabIndex = 4
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Location = New System.Drawing.Point(124, 149)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(195, 20)
        Me.txtPostalCode.TabIndex = 5
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(24, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(45, 13)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Address"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(124, 19)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(195, 20)
        Me.txtAddress.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(24, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(54, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Address 2"
        '
        'txtAddress2
        '
        Me.txtAddress2.Enabled = False
        Me.txtAddress2.Location = New System.Drawing.Point(124, 45)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(195, 20)
        Me.txtAddress2.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(24, 74)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "City"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(124, 71)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(195, 20)
        Me.txtCity.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtOtherName)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtPagerName)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.txtCellName)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtDataName)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtPoller)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtOther)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtCell)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtPager)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtPhone)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtFax)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtData)
        Me.GroupBox1.Location = New System.Drawing.Point(718, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(337, 185)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Phone Information"
        '
        'txtOtherName
        '
        Me.txtOtherName.Location = New System.Drawing.Point(240, 149)
        Me.txtOtherName.Name = "txtOtherName"
        Me.txtOtherName.Size = New System.Drawing.Size(74, 20)
        Me.txtOtherName.TabIndex = 10
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(199, 152)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 13)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "Name"
        '
        'txtPagerName
        '
        Me.txtPagerName.Location = New System.Drawing.Point(240, 123)
        Me.txtPagerName.Name = "txtPagerName"
        Me.txtPagerName.Size = New System.Drawing.Size(74, 20)
        Me.txtPagerName.TabIndex = 8
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(199, 126)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 13)
        Me.Label22.TabIndex = 29
        Me.Label22.Text = "Name"
        '
        'txtCellName
        '
        Me.txtCellName.Location = New System.Drawing.Point(240, 97)
        Me.txtCellName.Name = "txtCellName"
        Me.txtCellName.Size = New System.Drawing.Size(74, 20)
        Me.txtCellName.TabIndex = 6
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(199, 100)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 13)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "Name"
        '
        'txtDataName
        '
        Me.txtDataName.Location = New System.Drawing.Point(240, 71)
        Me.txtDataName.Name = "txtDataName"
        Me.txtDataName.Size = New System.Drawing.Size(74, 20)
        Me.txtDataName.TabIndex = 4
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(199, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 13)
        Me.Label18.TabIndex = 25
        Me.Label18.Text = "Name"
        '
        'txtPoller
        '
        Me.txtPoller.Location = New System.Drawing.Point(240, 45)
        Me.txtPoller.Name = "txtPoller"
        Me.txtPoller.Size = New System.Drawing.Size(74, 20)
        Me.txtPoller.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(199, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 13)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Poller"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 152)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(33, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Other"
        '
        'txtOther
        '
        Me.txtOther.Location = New System.Drawing.Point(62, 149)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(117, 20)
        Me.txtOther.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Cell"
        '
        'txtCell
        '
        Me.txtCell.Location = New System.Drawing.Point(62, 97)
        Me.txtCell.Name = "txtCell"
        Me.txtCell.Size = New System.Drawing.Size(117, 20)
        Me.txtCell.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 126)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Pager"
        '
        'txtPager
        '
        Me.txtPager.Location = New System.Drawing.Point(62, 123)
        Me.txtPager.Name = "txtPager"
        Me.txtPager.Size = New System.Drawing.Size(117, 20)
        Me.txtPager.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(18, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Phone"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(62, 19)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(117, 20)
        Me.txtPhone.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(18, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Fax"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(62, 45)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(117, 20)
        Me.txtFax.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(18, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Data"
        '
        'txtData
        '
        Me.txtData.Location = New System.Drawing.Point(62, 71)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(117, 20)
        Me.txtData.TabIndex = 3
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNew, Me.cmdOpen, Me.cmdReload, Me.cmdEdit, Me.cmdSave, Me.toolStripSeparator, Me.cmdShowPassword, Me.cmdHidePassword})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1068, 25)
        Me.ToolStrip1.TabIndex = 20
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdNew
        '
        Me.cmdNew.Enabled = False
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(51, 22)
        Me.cmdNew.Text = "&New"
        '
        'cmdOpen
        '
        Me.cmdOpen.Enabled = False
        Me.cmdOpen.Image = CType(resources.GetObject("cmdOpen.Image"), System.Drawing.Image)
        Me.cmdOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(56, 22)
        Me.cmdOpen.Text = "&Open"
        '
        'cmdReload
        '
        Me.cmdReload.Image = CType(resources.GetObject("cmdReload.Image"), System.Drawing.Image)
        Me.cmdReload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdReload.Name = "cmdReload"
        Me.cmdReload.Size = New System.Drawing.Size(66, 22)
        Me.cmdReload.Text = "&ReLoad"
        '
        'cmdEdit
        '
        Me.cmdEdit.Image = CType(resources.GetObject("cmdEdit.Image"), System.Drawing.Image)
        Me.cmdEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(47, 22)
        Me.cmdEdit.Text = "&Edit"
        '
        'cmdSave
        '
        Me.cmdSave.Enabled = False
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(51, 22)
        Me.cmdSave.Text = "&Save"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'cmdShowPassword
        '
        Me.cmdShowPassword.Image = CType(resources.GetObject("cmdShowPassword.Image"), System.Drawing.Image)
        Me.cmdShowPassword.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdShowPassword.Name = "cmdShowPassword"
        Me.cmdShowPassword.Size = New System.Drawing.Size(109, 22)
        Me.cmdShowPassword.Text = "Show &Password"
        '
        'cmdHidePassword
        '
        Me.cmdHidePassword.Image = CType(resources.GetObject("cmdHidePassword.Image"), System.Drawing.Image)
        Me.cmdHidePassword.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdHidePassword.Name = "cmdHidePassword"
        Me.cmdHidePassword.Size = New System.Drawing.Size(105, 22)
        Me.cmdHidePassword.Text = "&Hide Password"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.Contacts)
        Me.TabControl2.Controls.Add(Me.MiscEntries)
        Me.TabControl2.Controls.Add(Me.RemoteInfo)
        Me.TabControl2.Controls.Add(Me.InternetInfo)
        Me.TabControl2.Location = New System.Drawing.Point(12, 226)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1043, 311)
        Me.TabControl2.TabIndex = 3
        '
        'Contacts
        '
        Me.Contacts.BackColor = System.Drawing.SystemColors.Control
        Me.Contacts.Controls.Add(Me.Label26)
        Me.Contacts.Controls.Add(Me.cmdNewContact)
        Me.Contacts.Controls.Add(Me.lblContactListCount)
        Me.Contacts.Controls.Add(Me.lstContacts)
        Me.Contacts.Location = New System.Drawing.Point(4, 22)
        Me.Contacts.Name = "Contacts"
        Me.Contacts.Padding = New System.Windows.Forms.Padding(3)
        Me.Contacts.Size = New System.Drawing.Size(1035, 285)
        Me.Contacts.TabIndex = 0
        Me.Contacts.Text = "Contacts List"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 11)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(207, 13)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "List of Associated Contact for this Account"
        '
        'cmdNewContact
        '
        Me.cmdNewContact.Location = New System.Drawing.Point(545, 6)
        Me.cmdNewContact.Name = "cmdNewContact"
        Me.cmdNewContact.Size = New System.Drawing.Size(123, 23)
        Me.cmdNewContact.TabIndex = 1
        Me.cmdNewContact.Text = "Create New Contact"
        Me.cmdNewContact.UseVisualStyleBackColor = True
        '
        'lblContactListCount
        '
        Me.lblContactListCount.Location = New System.Drawing.Point(825, 15)
        Me.lblContactListCount.Name = "lblContactListCount"
        Me.lblContactListCount.Size = New System.Drawing.Size(197, 17)
        Me.lblContactListCount.TabIndex = 1
        Me.lblContactListCount.Text = "List Count: 0"
        Me.lblContactListCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstContacts
        '
        Me.lstContacts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID, Me.Position, Me.FirstName, Me.LastName, Me.Ext, Me.Cellular, Me.pEmail, Me.IP, Me.Lmi, Me.AnyDesk, Me.TV, Me.Ammyy})
        Me.lstContacts.FullRowSelect = True
        Me.lstContacts.HideSelection = False
        Me.lstContacts.Location = New System.Drawing.Point(13, 35)
        Me.lstContacts.Name = "lstContacts"
        Me.lstContacts.Size = New System.Drawing.Size(1009, 236)
        Me.lstContacts.TabIndex = 2
        Me.lstContacts.UseCompatibleStateImageBehavior = False
        Me.lstContacts.View = System.Windows.Forms.View.Details
        '
        'ID
        '
        Me.ID.Text = "ID"
        Me.ID.Width = 0
        '
        'Position
        '
        Me.Position.Text = "Position"
        Me.Position.Width = 84
        '
        'FirstName
        '
        Me.FirstName.Text = "First Name"
        Me.FirstName.Width = 115
        '
        'LastName
        '
        Me.LastName.Text = "Last Name"
        Me.LastName.Width = 142
        '
        'Ext
        '
        Me.Ext.Text = "Ext."
        Me.Ext.Width = 56
        '
        'Cellular
        '
        Me.Cellular.Text = "Cellular"
        Me.Cellular.Width = 113
        '
        'pEmail
        '
        Me.pEmail.Text = "Email"
        Me.pEmail.Width = 185
        '
        'IP
        '
        Me.IP.Text = "IP"
        Me.IP.Width = 69
        '
        'Lmi
        '
        Me.Lmi.Text = "Lmi"
        Me.Lmi.Width = 47
        '
        'AnyDesk
        '
        Me.AnyDesk.Text = "AnyDesk"
        Me.AnyDesk.Width = 63
        '
        'TV
        '
        Me.TV.Text = "TV"
        Me.TV.Width = 46
        '
        'Ammyy
        '
        Me.Ammyy.Text = "Ammyy"
        Me.Ammyy.Width = 52
        '
        'MiscEntries
        '
        Me.MiscEntries.BackColor = System.Drawing.SystemColors.Control
        Me.MiscEntries.Controls.Add(Me.cmdMiscListSearch)
        Me.MiscEntries.Controls.Add(Me.lblMiscListCount)
        Me.MiscEntries.Controls.Add(Me.Label25)
        Me.MiscEntries.Controls.Add(Me.txtMiscSearch)
        Me.MiscEntries.Controls.Add(Me.Label71)
        Me.MiscEntries.Controls.Add(Me.Label70)
        Me.MiscEntries.Controls.Add(Me.txtNotes)
        Me.MiscEntries.Controls.Add(Me.lstMisc)
        Me.MiscEntries.Location = New System.Drawing.Point(4, 22)
        Me.MiscEntries.Name = "MiscEntries"
        Me.MiscEntries.Size = New System.Drawing.Size(1035, 285)
        Me.MiscEntries.TabIndex = 2
        Me.MiscEntries.Text = "Miscellaneous Items And Notes"
        '
        'cmdMiscListSearch
        '
        Me.cmdMiscListSearch.Location = New System.Drawing.Point(320, 6)
        Me.cmdMiscListSearch.Name = "cmdMiscListSearch"
        Me.cmdMiscListSearch.Size = New System.Drawing.Size(49, 20)
        Me.cmdMiscListSearch.TabIndex = 1
        Me.cmdMiscListSearch.Text = "Search"
        Me.cmdMiscListSearch.UseVisualStyleBackColor = True
        '
        'lblMiscListCount
        '
        Me.lblMiscListCount.Location = New System.Drawing.Point(354, 12)
        Me.lblMiscListCount.Name = "lblMiscListCount"
        Me.lblMiscListCount.Size = New System.Drawing.Size(167, 14)
        Me.lblMiscListCount.TabIndex = 19
        Me.lblMiscListCount.Text = "List Count: 0"
        Me.lblMiscListCount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(167, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 13)
        Me.Label25.TabIndex = 18
        Me.Label25.Text = "Search"
        '
        'txtMiscSearch
        '
        Me.txtMiscSearch.Location = New System.Drawing.Point(214, 6)
        Me.txtMiscSearch.Name = "txtMiscSearch"
        Me.txtMiscSearch.Size = New System.Drawing.Size(100, 20)
        Me.txtMiscSearch.TabIndex = 0
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(10, 12)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(88, 13)
        Me.Label71.TabIndex = 4
        Me.Label71.Text = "List of Misc Items"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(535, 9)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(35, 13)
        Me.Label70.TabIndex = 15
        Me.Label70.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(538, 25)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(481, 247)
        Me.txtNotes.TabIndex = 3
        '
        'lstMisc
        '
        Me.lstMisc.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lstMisc.FullRowSelect = True
        Me.lstMisc.HideSelection = False
        Me.lstMisc.Location = New System.Drawing.Point(13, 28)
        Me.lstMisc.MultiSelect = False
        Me.lstMisc.Name = "lstMisc"
        Me.lstMisc.Size = New System.Drawing.Size(508, 244)
        Me.lstMisc.TabIndex = 2
        Me.lstMisc.UseCompatibleStateImageBehavior = False
        Me.lstMisc.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Descriptor"
        Me.ColumnHeader2.Width = 203
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Value_1"
        Me.ColumnHeader3.Width = 146
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Value_2"
        Me.ColumnHeader4.Width = 130
        '
        'RemoteInfo
        '
        Me.RemoteInfo.BackColor = System.Drawing.SystemColors.Control
        Me.RemoteInfo.Controls.Add(Me.GroupBox11)
        Me.RemoteInfo.Controls.Add(Me.GroupBox12)
        Me.RemoteInfo.Controls.Add(Me.GroupBox13)
        Me.RemoteInfo.Controls.Add(Me.GroupBox14)
        Me.RemoteInfo.Controls.Add(Me.GroupBox15)
        Me.RemoteInfo.Controls.Add(Me.GroupBox16)
        Me.RemoteInfo.Location = New System.Drawing.Point(4, 22)
        Me.RemoteInfo.Name = "RemoteInfo"
        Me.RemoteInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.RemoteInfo.Size = New System.Drawing.Size(1035, 285)
        Me.RemoteInfo.TabIndex = 1
        Me.RemoteInfo.Text = "Remote Control Information"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.txtVncID)
        Me.GroupBox11.Controls.Add(Me.Label73)
        Me.GroupBox11.Controls.Add(Me.Label74)
        Me.GroupBox11.Controls.Add(Me.txtVncPassword)
        Me.GroupBox11.Location = New System.Drawing.Point(269, 114)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(226, 79)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "VNC Info"
        '
        'txtVncID
        '
        Me.txtVncID.Location = New System.Drawing.Point(93, 19)
        Me.txtVncID.Name = "txtVncID"
        Me.txtVncID.Size = New System.Drawing.Size(111, 20)
        Me.txtVncID.TabIndex = 0
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(17, 22)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(18, 13)
        Me.Label73.TabIndex = 6
        Me.Label73.Text = "ID"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(17, 48)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(53, 13)
        Me.Label74.TabIndex = 8
        Me.Label74.Text = "Password"
        '
        'txtVncPassword
        '
        Me.txtVncPassword.Location = New System.Drawing.Point(93, 45)
        Me.txtVncPassword.Name = "txtVncPassword"
        Me.txtVncPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtVncPassword.Size = New System.Drawing.Size(111, 20)
        Me.txtVncPassword.TabIndex = 1
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txtServerIp)
        Me.GroupBox12.Controls.Add(Me.Label13)
        Me.GroupBox12.Controls.Add(Me.txtServerUser)
        Me.GroupBox12.Controls.Add(Me.Label39)
        Me.GroupBox12.Controls.Add(Me.Label55)
        Me.GroupBox12.Controls.Add(Me.txtServerPass)
        Me.GroupBox12.Location = New System.Drawing.Point(22, 20)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(226, 173)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "IP Address"
        '
        'txtServerIp
        '
        Me.txtServerIp.Location = New System.Drawing.Point(58, 19)
        Me.txtServerIp.Name = "txtServerIp"
        Me.txtServerIp.Size = New System.Drawing.Size(146, 20)
        Me.txtServerIp.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 13)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "IP Add."
        '
        'txtServerUser
        '
        Me.txtServerUser.Location = New System.Drawing.Point(58, 45)
        Me.txtServerUser.Name = "txtServerUser"
        Me.txtServerUser.Size = New System.Drawing.Size(146, 20)
        Me.txtServerUser.TabIndex = 1
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(11, 48)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(29, 13)
        Me.Label39.TabIndex = 26
        Me.Label39.Text = "User"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(11, 74)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(33, 13)
        Me.Label55.TabIndex = 28
        Me.Label55.Text = "Pass."
        '
        'txtServerPass
        '
        Me.txtServerPass.Location = New System.Drawing.Point(58, 71)
        Me.txtServerPass.Name = "txtServerPass"
        Me.txtServerPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtServerPass.Size = New System.Drawing.Size(146, 20)
        Me.txtServerPass.TabIndex = 2
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.txtAnyDeskID)
        Me.GroupBox13.Controls.Add(Me.Label40)
        Me.GroupBox13.Controls.Add(Me.Label41)
        Me.GroupBox13.Controls.Add(Me.txtAnyDeskPass)
        Me.GroupBox13.Location = New System.Drawing.Point(269, 23)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(226, 79)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "AnyDesk"
        '
        'txtAnyDeskID
        '
        Me.txtAnyDeskID.Location = New System.Drawing.Point(58, 19)
        Me.txtAnyDeskID.Name = "txtAnyDeskID"
        Me.txtAnyDeskID.Size = New System.Drawing.Size(146, 20)
        Me.txtAnyDeskID.TabIndex = 0
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(11, 22)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(18, 13)
        Me.Label40.TabIndex = 26
        Me.Label40.Text = "ID"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(11, 48)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(41, 13)
        Me.Label41.TabIndex = 28
        Me.Label41.Text = "Passw."
        '
        'txtAnyDeskPass
        '
        Me.txtAnyDeskPass.Location = New System.Drawing.Point(58, 45)
        Me.txtAnyDeskPass.Name = "txtAnyDeskPass"
        Me.txtAnyDeskPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtAnyDeskPass.Size = New System.Drawing.Size(146, 20)
        Me.txtAnyDeskPass.TabIndex = 1
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.txtTvID)
        Me.GroupBox14.Controls.Add(Me.Label42)
        Me.GroupBox14.Controls.Add(Me.Label43)
        Me.GroupBox14.Controls.Add(Me.txtTvPass)
        Me.GroupBox14.Location = New System.Drawing.Point(518, 20)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(226, 82)
        Me.GroupBox14.TabIndex = 3
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "TeamViewer"
        '
        'txtTvID
        '
        Me.txtTvID.Location = New System.Drawing.Point(58, 19)
        Me.txtTvID.Name = "txtTvID"
        Me.txtTvID.Size = New System.Drawing.Size(142, 20)
        Me.txtTvID.TabIndex = 0
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(11, 22)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(18, 13)
        Me.Label42.TabIndex = 26
        Me.Label42.Text = "ID"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(11, 48)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(41, 13)
        Me.Label43.TabIndex = 28
        Me.Label43.Text = "Passw."
        '
        'txtTvPass
        '
        Me.txtTvPass.Location = New System.Drawing.Point(58, 45)
        Me.txtTvPass.Name = "txtTvPass"
        Me.txtTvPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtTvPass.Size = New System.Drawing.Size(142, 20)
        Me.txtTvPass.TabIndex = 1
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.txtRustDeskID)
        Me.GroupBox15.Controls.Add(Me.Label44)
        Me.GroupBox15.Controls.Add(Me.Label45)
        Me.GroupBox15.Controls.Add(Me.txtRustDeskPassword)
        Me.GroupBox15.Location = New System.Drawing.Point(518, 114)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(226, 82)
        Me.GroupBox15.TabIndex = 4
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "RustDesk"
        '
        'txtRustDeskID
        '
        Me.txtRustDeskID.Location = New System.Drawing.Point(58, 19)
        Me.txtRustDeskID.Name = "txtRustDeskID"
        Me.txtRustDeskID.Size = New System.Drawing.Size(142, 20)
        Me.txtRustDeskID.TabIndex = 0
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(11, 22)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(18, 13)
        Me.Label44.TabIndex = 26
        Me.Label44.Text = "ID"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(11, 48)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(41, 13)
        Me.Label45.TabIndex = 28
        Me.Label45.Text = "Passw."
        '
        'txtRustDeskPassword
        '
        Me.txtRustDeskPassword.Location = New System.Drawing.Point(58, 45)
        Me.txtRustDeskPassword.Name = "txtRustDeskPassword"
        Me.txtRustDeskPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRustDeskPassword.Size = New System.Drawing.Size(142, 20)
        Me.txtRustDeskPassword.TabIndex = 1
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.txtLmiUser)
        Me.GroupBox16.Controls.Add(Me.Label46)
        Me.GroupBox16.Controls.Add(Me.Label47)
        Me.GroupBox16.Controls.Add(Me.txtLmiPass)
        Me.GroupBox16.Controls.Add(Me.Label48)
        Me.GroupBox16.Controls.Add(Me.txtLmiID)
        Me.GroupBox16.Location = New System.Drawing.Point(764, 23)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(226, 173)
        Me.GroupBox16.TabIndex = 5
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "LogMeIn"
        '
        'txtLmiUser
        '
        Me.txtLmiUser.Location = New System.Drawing.Point(61, 45)
        Me.txtLmiUser.Name = "txtLmiUser"
        Me.txtLmiUser.Size = New System.Drawing.Size(146, 20)
        Me.txtLmiUser.TabIndex = 1
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(14, 48)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(29, 13)
        Me.Label46.TabIndex = 32
        Me.Label46.Text = "User"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(14, 74)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(41, 13)
        Me.Label47.TabIndex = 34
        Me.Label47.Text = "Passw."
        '
        'txtLmiPass
        '
        Me.txtLmiPass.Location = New System.Drawing.Point(61, 71)
        Me.txtLmiPass.Name = "txtLmiPass"
        Me.txtLmiPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtLmiPass.Size = New System.Drawing.Size(146, 20)
        Me.txtLmiPass.TabIndex = 2
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(14, 22)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(18, 13)
        Me.Label48.TabIndex = 36
        Me.Label48.Text = "ID"
        '
        'txtLmiID
        '
        Me.txtLmiID.Location = New System.Drawing.Point(61, 19)
        Me.txtLmiID.Name = "txtLmiID"
        Me.txtLmiID.Size = New System.Drawing.Size(146, 20)
        Me.txtLmiID.TabIndex = 0
        '
        'InternetInfo
        '
        Me.InternetInfo.BackColor = System.Drawing.SystemColors.Control
        Me.InternetInfo.Controls.Add(Me.Label72)
        Me.InternetInfo.Controls.Add(Me.txtInternetMemo)
        Me.InternetInfo.Controls.Add(Me.TabControl3)
        Me.InternetInfo.Location = New System.Drawing.Point(4, 22)
        Me.InternetInfo.Name = "InternetInfo"
        Me.InternetInfo.Size = New System.Drawing.Size(1035, 285)
        Me.InternetInfo.TabIndex = 3
        Me.InternetInfo.Text = "Network/Internet Information"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(431, 23)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(78, 13)
        Me.Label72.TabIndex = 9
        Me.Label72.Text = "Network Notes"
        '
        'txtInternetMemo
        '
        Me.txtInternetMemo.Location = New System.Drawing.Point(434, 39)
        Me.txtInternetMemo.Multiline = True
        Me.txtInternetMemo.Name = "txtInternetMemo"
        Me.txtInternetMemo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtInternetMemo.Size = New System.Drawing.Size(578, 226)
        Me.txtInternetMemo.TabIndex = 1
        '
        'TabControl3
        '
        Me.TabControl3.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl3.Controls.Add(Me.Primary)
        Me.TabControl3.Controls.Add(Me.Secondary)
        Me.TabControl3.Controls.Add(Me.Wireless)
        Me.TabControl3.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl3.Location = New System.Drawing.Point(21, 23)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(395, 246)
        Me.TabControl3.TabIndex = 0
        '
        'Primary
        '
        Me.Primary.BackColor = System.Drawing.SystemColors.Control
        Me.Primary.Controls.Add(Me.txtInternetLogonPass_P)
        Me.Primary.Controls.Add(Me.Label51)
        Me.Primary.Controls.Add(Me.txtIp_P)
        Me.Primary.Controls.Add(Me.Label52)
        Me.Primary.Controls.Add(Me.txtInternetLogonName_P)
        Me.Primary.Controls.Add(Me.Label53)
        Me.Primary.Controls.Add(Me.Label54)
        Me.Primary.Controls.Add(Me.txtDns_P)
        Me.Primary.Controls.Add(Me.txtDomain_P)
        Me.Primary.Controls.Add(Me.Label56)
        Me.Primary.Controls.Add(Me.Label57)
        Me.Primary.Controls.Add(Me.txtHs_P)
        Me.Primary.Location = New System.Drawing.Point(4, 25)
        Me.Primary.Name = "Primary"
        Me.Primary.Padding = New System.Windows.Forms.Padding(3)
        Me.Primary.Size = New System.Drawing.Size(387, 217)
        Me.Primary.TabIndex = 0
        Me.Primary.Text = "Primary Settings"
        '
        'txtInternetLogonPass_P
        '
        Me.txtInternetLogonPass_P.Location = New System.Drawing.Point(122, 169)
        Me.txtInternetLogonPass_P.Name = "txtInternetLogonPass_P"
        Me.txtInternetLogonPass_P.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtInternetLogonPass_P.Size = New System.Drawing.Size(213, 20)
        Me.txtInternetLogonPass_P.TabIndex = 5
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(34, 172)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(53, 13)
        Me.Label51.TabIndex = 32
        Me.Label51.Text = "Password"
        '
        'txtIp_P
        '
        Me.txtIp_P.Location = New System.Drawing.Point(122, 39)
        Me.txtIp_P.Name = "txtIp_P"
        Me.txtIp_P.Size = New System.Drawing.Size(213, 20)
        Me.txtIp_P.TabIndex = 0
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(34, 42)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(58, 13)
        Me.Label52.TabIndex = 22
        Me.Label52.Text = "IP Address"
        '
        'txtInternetLogonName_P
        '
        Me.txtInternetLogonName_P.Location = New System.Drawing.Point(122, 143)
        Me.txtInternetLogonName_P.Name = "txtInternetLogonName_P"
        Me.txtInternetLogonName_P.Size = New System.Drawing.Size(213, 20)
        Me.txtInternetLogonName_P.TabIndex = 4
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(34, 68)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(30, 13)
        Me.Label53.TabIndex = 24
        Me.Label53.Text = "DNS"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(34, 146)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(33, 13)
        Me.Label54.TabIndex = 30
        Me.Label54.Text = "Login"
        '
        'txtDns_P
        '
        Me.txtDns_P.Location = New System.Drawing.Point(122, 65)
        Me.txtDns_P.Name = "txtDns_P"
        Me.txtDns_P.Size = New System.Drawing.Size(213, 20)
        Me.txtDns_P.TabIndex = 1
        '
        'txtDomain_P
        '
        Me.txtDomain_P.Location = New System.Drawing.Point(122, 117)
        Me.txtDomain_P.Name = "txtDomain_P"
        Me.txtDomain_P.Size = New System.Drawing.Size(213, 20)
        Me.txtDomain_P.TabIndex = 3
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(34, 94)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(61, 13)
        Me.Label56.TabIndex = 26
        Me.Label56.Text = "Phone Line"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(34, 120)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(43, 13)
        Me.Label57.TabIndex = 28
        Me.Label57.Text = "Domain"
        '
        'txtHs_P
        '
        Me.txtHs_P.Location = New System.Drawing.Point(122, 91)
        Me.txtHs_P.Name = "txtHs_P"
        Me.txtHs_P.Size = New System.Drawing.Size(213, 20)
        Me.txtHs_P.TabIndex = 2
        '
        'Secondary
        '
        Me.Secondary.BackColor = System.Drawing.SystemColors.Control
        Me.Secondary.Controls.Add(Me.txtInternetLogonPass_S)
        Me.Secondary.Controls.Add(Me.Label58)
        Me.Secondary.Controls.Add(Me.txtIp_S)
        Me.Secondary.Controls.Add(Me.Label59)
        Me.Secondary.Controls.Add(Me.txtInternetLogonName_S)
        Me.Secondary.Controls.Add(Me.Label60)
        Me.Secondary.Controls.Add(Me.Label61)
        Me.Secondary.Controls.Add(Me.txtDns_S)
        Me.Secondary.Controls.Add(Me.txtDomain_S)
        Me.Secondary.Controls.Add(Me.Label62)
        Me.Secondary.Controls.Add(Me.Label63)
        Me.Secondary.Controls.Add(Me.txtHs_S)
        Me.Secondary.Location = New System.Drawing.Point(4, 25)
        Me.Secondary.Name = "Secondary"
        Me.Secondary.Padding = New System.Windows.Forms.Padding(3)
        Me.Secondary.Size = New System.Drawing.Size(387, 217)
        Me.Secondary.TabIndex = 1
        Me.Secondary.Text = "Secondary Settings"
        '
        'txtInternetLogonPass_S
        '
        Me.txtInternetLogonPass_S.Location = New System.Drawing.Point(122, 169)
        Me.txtInternetLogonPass_S.Name = "txtInternetLogonPass_S"
        Me.txtInternetLogonPass_S.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtInternetLogonPass_S.Size = New System.Drawing.Size(213, 20)
        Me.txtInternetLogonPass_S.TabIndex = 5
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(34, 172)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(53, 13)
        Me.Label58.TabIndex = 44
        Me.Label58.Text = "Password"
        '
        'txtIp_S
        '
        Me.txtIp_S.Location = New System.Drawing.Point(122, 39)
        Me.txtIp_S.Name = "txtIp_S"
        Me.txtIp_S.Size = New System.Drawing.Size(213, 20)
        Me.txtIp_S.TabIndex = 0
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(34, 42)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(58, 13)
        Me.Label59.TabIndex = 34
        Me.Label59.Text = "IP Address"
        '
        'txtInternetLogonName_S
        '
        Me.txtInternetLogonName_S.Location = New System.Drawing.Point(122, 143)
        Me.txtInternetLogonName_S.Name = "txtInternetLogonName_S"
        Me.txtInternetLogonName_S.Size = New System.Drawing.Size(213, 20)
        Me.txtInternetLogonName_S.TabIndex = 4
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(34, 68)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(30, 13)
        Me.Label60.TabIndex = 36
        Me.Label60.Text = "DNS"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(34, 146)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(33, 13)
        Me.Label61.TabIndex = 42
        Me.Label61.Text = "Login"
        '
        'txtDns_S
        '
        Me.txtDns_S.Location = New System.Drawing.Point(122, 65)
        Me.txtDns_S.Name = "txtDns_S"
        Me.txtDns_S.Size = New System.Drawing.Size(213, 20)
        Me.txtDns_S.TabIndex = 1
        '
        'txtDomain_S
        '
        Me.txtDomain_S.Location = New System.Drawing.Point(122, 117)
        Me.txtDomain_S.Name = "txtDomain_S"
        Me.txtDomain_S.Size = New System.Drawing.Size(213, 20)
        Me.txtDomain_S.TabIndex = 3
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(34, 94)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(61, 13)
        Me.Label62.TabIndex = 38
        Me.Label62.Text = "Phone Line"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(34, 120)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(43, 13)
        Me.Label63.TabIndex = 40
        Me.Label63.Text = "Domain"
        '
        'txtHs_S
        '
        Me.txtHs_S.Location = New System.Drawing.Point(122, 91)
        Me.txtHs_S.Name = "txtHs_S"
        Me.txtHs_S.Size = New System.Drawing.Size(213, 20)
        Me.txtHs_S.TabIndex = 2
        '
        'Wireless
        '
        Me.Wireless.Controls.Add(Me.txtInternetLogonPass_W)
        Me.Wireless.Controls.Add(Me.Label64)
        Me.Wireless.Controls.Add(Me.txtIp_W)
        Me.Wireless.Controls.Add(Me.Label65)
        Me.Wireless.Controls.Add(Me.txtInternetLogonName_W)
        Me.Wireless.Controls.Add(Me.Label66)
        Me.Wireless.Controls.Add(Me.Label67)
        Me.Wireless.Controls.Add(Me.txtDns_W)
        Me.Wireless.Controls.Add(Me.txtDomain_W)
        Me.Wireless.Controls.Add(Me.Label68)
        Me.Wireless.Controls.Add(Me.Label69)
        Me.Wireless.Controls.Add(Me.txtHs_W)
        Me.Wireless.Location = New System.Drawing.Point(4, 25)
        Me.Wireless.Name = "Wireless"
        Me.Wireless.Size = New System.Drawing.Size(387, 217)
        Me.Wireless.TabIndex = 2
        Me.Wireless.Text = "Wireless Settings"
        Me.Wireless.UseVisualStyleBackColor = True
        '
        'txtInternetLogonPass_W
        '
        Me.txtInternetLogonPass_W.Location = New System.Drawing.Point(122, 169)
        Me.txtInternetLogonPass_W.Name = "txtInternetLogonPass_W"
        Me.txtInternetLogonPass_W.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtInternetLogonPass_W.Size = New System.Drawing.Size(213, 20)
        Me.txtInternetLogonPass_W.TabIndex = 5
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(34, 172)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(53, 13)
        Me.Label64.TabIndex = 44
        Me.Label64.Text = "Password"
        '
        'txtIp_W
        '
        Me.txtIp_W.Location = New System.Drawing.Point(122, 39)
        Me.txtIp_W.Name = "txtIp_W"
        Me.txtIp_W.Size = New System.Drawing.Size(213, 20)
        Me.txtIp_W.TabIndex = 0
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(34, 42)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(58, 13)
        Me.Label65.TabIndex = 34
        Me.Label65.Text = "IP Address"
        '
        'txtInternetLogonName_W
        '
        Me.txtInternetLogonName_W.Location = New System.Drawing.Point(122, 143)
        Me.txtInternetLogonName_W.Name = "txtInternetLogonName_W"
        Me.txtInternetLogonName_W.Size = New System.Drawing.Size(213, 20)
        Me.txtInternetLogonName_W.TabIndex = 4
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(34, 68)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(30, 13)
        Me.Label66.TabIndex = 36
        Me.Label66.Text = "DNS"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(34, 146)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(33, 13)
        Me.Label67.TabIndex = 42
        Me.Label67.Text = "Login"
        '
        'txtDns_W
        '
        Me.txtDns_W.Location = New System.Drawing.Point(122, 65)
        Me.txtDns_W.Name = "txtDns_W"
        Me.txtDns_W.Size = New System.Drawing.Size(213, 20)
        Me.txtDns_W.TabIndex = 1
        '
        'txtDomain_W
        '
        Me.txtDomain_W.Location = New System.Drawing.Point(122, 117)
        Me.txtDomain_W.Name = "txtDomain_W"
        Me.txtDomain_W.Size = New System.Drawing.Size(213, 20)
        Me.txtDomain_W.TabIndex = 3
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(34, 94)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(61, 13)
        Me.Label68.TabIndex = 38
        Me.Label68.Text = "Phone Line"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(34, 120)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(43, 13)
        Me.Label69.TabIndex = 40
        Me.Label69.Text = "Domain"
        '
        'txtHs_W
        '
        Me.txtHs_W.Location = New System.Drawing.Point(122, 91)
        Me.txtHs_W.Name = "txtHs_W"
        Me.txtHs_W.Size = New System.Drawing.Size(213, 20)
        Me.txtHs_W.TabIndex = 2
        '
        'frmEditSugarAccount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1068, 549)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEditSugarAccount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Sugar Account"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.Contacts.ResumeLayout(False)
        Me.Contacts.PerformLayout()
        Me.MiscEntries.ResumeLayout(False)
        Me.MiscEntries.PerformLayout()
        Me.RemoteInfo.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.InternetInfo.ResumeLayout(False)
        Me.InternetInfo.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.Primary.ResumeLayout(False)
        Me.Primary.PerformLayout()
        Me.Secondary.ResumeLayout(False)
        Me.Secondary.PerformLayout()
        Me.Wireless.ResumeLayout(False)
        Me.Wireless.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
