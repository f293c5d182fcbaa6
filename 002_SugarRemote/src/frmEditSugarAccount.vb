' Declares the controls and private state of a Windows Forms dialog for editing one account
' record. The record is spread over several areas: name, reference, type and company; a postal
' address block; a set of numbered contact lines; and a tab control holding a contact list,
' miscellaneous entries, remote-access credentials and three parallel sets of internet connection
' details. Every control field is declared WithEvents, so Handles clauses in this class bind to
' the control assigned to the field at the time. The three private fields at the end hold
' form-level state that outlives any single event handler.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEditSugarAccount
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Identity group of the record: the name and reference text boxes plus the account type and
    ''' company combo boxes, each with its caption label.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtReference As System.Windows.Forms.TextBox
    Friend WithEvents cboAccountType As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Postal address block. Address, Address2, City, Province, Country and PostalCode are separate
    ''' text boxes, so each line is read and written on its own rather than parsed out of one
    ''' string.
    ''' </summary>
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtProvince As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Contact number group. Each number box (Other, Pager, Cell, Data) has a matching "Name" text
    ''' box beside it, so a change to one kind of number usually needs the same change to its
    ''' partner field.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtOtherName As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtPagerName As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtCellName As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtDataName As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtPoller As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCell As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPager As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Toolbar commands for the record: new, open, save, edit, hide and show password, and reload.
    ''' Reassigning any of these WithEvents fields moves its Handles bindings to the new button and
    ''' drops them from the old one.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdHidePassword As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Outer tab control. Its pages are Contacts, MiscEntries, RemoteInfo and InternetInfo, each
    ''' declared just before its own child controls below.
    ''' </summary>
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents Contacts As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Contacts list view. The column headers declared here and the TV and Ammyy headers further
    ''' down show in the order they are added to the list's Columns collection, not in their
    ''' declaration order.
    ''' </summary>
    Friend WithEvents lstContacts As System.Windows.Forms.ListView
    Friend WithEvents ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Position As System.Windows.Forms.ColumnHeader
    Friend WithEvents FirstName As System.Windows.Forms.ColumnHeader
    Friend WithEvents LastName As System.Windows.Forms.ColumnHeader
    Friend WithEvents Ext As System.Windows.Forms.ColumnHeader
    Friend WithEvents Cellular As System.Windows.Forms.ColumnHeader
    Friend WithEvents pEmail As System.Windows.Forms.ColumnHeader
    Friend WithEvents Lmi As System.Windows.Forms.ColumnHeader
    Friend WithEvents IP As System.Windows.Forms.ColumnHeader
    Friend WithEvents AnyDesk As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' MiscEntries page: a notes text box and a four-column list whose headers have generic names,
    ''' so their meaning comes only from the header text set at design time.
    ''' </summary>
    Friend WithEvents MiscEntries As System.Windows.Forms.TabPage
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lstMisc As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' RemoteInfo page: one group per remote access method, each pairing an ID or user name box
    ''' with a password box. The Lmi group adds a third field, txtLmiID, next to the user and
    ''' password.
    ''' </summary>
    Friend WithEvents RemoteInfo As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents txtServerUser As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtServerPass As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAnyDeskID As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtAnyDeskPass As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTvID As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtTvPass As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRustDeskID As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtRustDeskPassword As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLmiUser As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtLmiPass As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtLmiID As System.Windows.Forms.TextBox
    ''' <summary>
    ''' InternetInfo page: a free-text memo plus a nested tab control for separate connection
    ''' profiles.
    ''' </summary>
    Friend WithEvents InternetInfo As System.Windows.Forms.TabPage
    Friend WithEvents txtInternetMemo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Nested tabs Primary, Secondary and Wireless carry the same seven fields: logon name, logon
    ''' password, IP, DNS, domain and Hs, with the suffixes _P, _S and _W. Code that reads one
    ''' profile by suffix needs the same control names on all three pages.
    ''' </summary>
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents Primary As System.Windows.Forms.TabPage
    Friend WithEvents txtInternetLogonPass_P As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtIp_P As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtInternetLogonName_P As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtDns_P As System.Windows.Forms.TextBox
    Friend WithEvents txtDomain_P As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtHs_P As System.Windows.Forms.TextBox
    Friend WithEvents Secondary As System.Windows.Forms.TabPage
    Friend WithEvents txtInternetLogonPass_S As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtIp_S As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtInternetLogonName_S As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtDns_S As System.Windows.Forms.TextBox
    Friend WithEvents txtDomain_S As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents txtHs_S As System.Windows.Forms.TextBox
    Friend WithEvents Wireless As System.Windows.Forms.TabPage
    Friend WithEvents txtInternetLogonPass_W As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents txtIp_W As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txtInternetLogonName_W As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtDns_W As System.Windows.Forms.TextBox
    Friend WithEvents txtDomain_W As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txtHs_W As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    ''' <summary>
    ''' Extra remote access group holding a VNC ID and password box, placed apart from the other
    ''' RemoteInfo groups in the declaration order.
    ''' </summary>
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents txtVncID As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txtVncPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents cmdReload As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Yes and No choice for whether the account is a customer. Windows Forms radio buttons clear
    ''' each other only when they share the same parent container, so both must stay in one
    ''' container to remain exclusive.
    ''' </summary>
    Friend WithEvents rbIsCustomerNo As System.Windows.Forms.RadioButton
    Friend WithEvents rbIsCustomerYes As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Server IP box that goes with txtServerUser and txtServerPass in the server credentials
    ''' group.
    ''' </summary>
    Friend WithEvents txtServerIp As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label that displays the record's ID rather than a text box, so the ID is shown on the form
    ''' but cannot be typed into it.
    ''' </summary>
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TV As System.Windows.Forms.ColumnHeader
    Friend WithEvents Ammyy As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Search row and item count for the miscellaneous list: a count label, a search text box and
    ''' the button that starts the search.
    ''' </summary>
    Friend WithEvents lblMiscListCount As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtMiscSearch As System.Windows.Forms.TextBox
    Friend WithEvents cmdMiscListSearch As System.Windows.Forms.Button
    ''' <summary>
    ''' Show password button kept as its own control next to cmdHidePassword, so each action has a
    ''' separate Click event.
    ''' </summary>
    Friend WithEvents cmdShowPassword As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Button for adding a contact to the Contacts list, plus a label for the number of contacts
    ''' listed.
    ''' </summary>
    Friend WithEvents cmdNewContact As System.Windows.Forms.Button
    Friend WithEvents lblContactListCount As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label

    '----------------------------------------------------------------------------------------
    '********************** Internal variables for this form  **************************
    '----------------------------------------------------------------------------------------
    Private msModuleName As String
    ''' <summary>
    ''' Form-level Boolean flag. It starts as False whenever a new instance of the form is created.
    ''' </summary>
    Private mbOK As Boolean
    ''' <summary>
    ''' Reference to a TransparentMoveResize_class instance, held at form level so the object stays
    ''' reachable for as long as the form is. It is Nothing until something assigns it, so any use
    ''' must come after that assignment.
    ''' </summary>
    Private MakeMoveTransparent As TransparentMoveResize_class
End Class
