Imports System.Data.OleDb
Imports CandyWrapper.clsFileIO
Imports CandyWrapper.clsMySQL
Imports CandyWrapper.clsWindowSupport
Imports CandyWrapper.clsWindowSupport.TextBoxValidation
Imports Microsoft.VisualBasic.Logging
Imports Microsoft.Win32
Imports SugarRemote.modDataInAndOut

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This stays Nothing until something assigns it, so code that uses it must not run before form
    ''' setup.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that any method with a Handles clause naming one of these fields is
    ''' wired to the control. Assigning a different control to one of these fields moves those
    ''' handlers off the old control and onto the new one.
    ''' </summary>
    Friend WithEvents lstAccounts As System.Windows.Forms.ListView
    ''' <summary>
    ''' Friend scope lets any code in the same assembly, not only this form, read these controls or
    ''' replace them, so a change of type or name here can break callers outside this class as well
    ''' as the handlers in its other partial parts.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Enabled or Visible to False on a GroupBox also disables or hides every control
    ''' placed inside it. Toggling the box is therefore enough to toggle its contents, and a child
    ''' stays unusable while its box is off, whatever its own Enabled value says.
    ''' </summary>
    Friend WithEvents GroupBoxFilters As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxAccounts As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxContacts As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each ListView row is a ListViewItem whose own Text is SubItems(0). Column n of a Details
    ''' view is therefore SubItems(n), and reading an index past the last subitem added to a row
    ''' throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents lstContacts As System.Windows.Forms.ListView
    Friend WithEvents GroupBoxUsing As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A ComboBox with nothing chosen reports SelectedIndex as -1 and SelectedItem as Nothing. Code
    ''' reading the choice has to handle that case, because clearing or refilling the Items
    ''' collection can return the box to it.
    ''' </summary>
    Friend WithEvents cboReference As System.Windows.Forms.ComboBox
    Friend WithEvents cboAccounts As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' RadioButtons with AutoCheck on uncheck each other only when they share the same parent
    ''' container. Which of these buttons exclude each other depends on the group box each one is
    ''' placed in, not on its name.
    ''' </summary>
    Friend WithEvents rdTeamViewer As System.Windows.Forms.RadioButton
    Friend WithEvents rdGrEsxi As System.Windows.Forms.RadioButton
    Friend WithEvents rdWebBrowser As System.Windows.Forms.RadioButton
    Friend WithEvents rdRemoteDesktop As System.Windows.Forms.RadioButton
    Friend WithEvents rdPutty As System.Windows.Forms.RadioButton
    Friend WithEvents rdAmmyy As System.Windows.Forms.RadioButton
    Friend WithEvents cmdSettings As System.Windows.Forms.Button
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    ''' <summary>
    ''' PasswordChar or UseSystemPasswordChar only masks what is drawn on screen. The Text property
    ''' still returns the value exactly as typed.
    ''' </summary>
    Friend WithEvents txtUserPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxProperties As System.Windows.Forms.GroupBox
    Friend WithEvents cmdConnect As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdContactLevel As System.Windows.Forms.RadioButton
    Friend WithEvents rdAccountLevel As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A ContextMenuStrip appears on right-click only for a control whose ContextMenuStrip property
    ''' is set to it. These fields alone do not say which list each menu serves.
    ''' </summary>
    Friend WithEvents RightClickAccountList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FixLogMeInLinksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Separators only divide a menu visually. They carry no command, so numbering gaps among these
    ''' separator names do not matter to behaviour.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RcContactList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' CancelToolStripMenuItem and the items named with 1, 2 and 3 after it are four separate
    ''' objects whose names differ only by a trailing digit. A handler reacts to the ones its
    ''' Handles clause names, and one handler may list several of them.
    ''' </summary>
    Friend WithEvents CancelToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdRefreshAccounts As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Timer1Second and Timer1Seconds (declared further down) are two separate timers whose names
    ''' differ by one letter, so check which one a handler is bound to before changing it.
    ''' </summary>
    Friend WithEvents Timer1Second As System.Windows.Forms.Timer
    Friend WithEvents GroupBoxHistory As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A click on empty space in a ListView can leave SelectedItems empty. Check
    ''' SelectedItems.Count before reading SelectedItems(0), or an ArgumentOutOfRangeException
    ''' follows.
    ''' </summary>
    Friend WithEvents lstConnectionHistory As System.Windows.Forms.ListView
    Friend WithEvents cmdHistory As System.Windows.Forms.Button
    Friend WithEvents GroupBoxBrowser As System.Windows.Forms.GroupBox
    Friend WithEvents cmdHideBrowser As System.Windows.Forms.Button
    ''' <summary>
    ''' The WebBrowser control hosts an ActiveX browser and works only on a single-threaded
    ''' apartment thread. Create it, navigate it and read it from the form's UI thread.
    ''' </summary>
    Friend WithEvents WebBrowserPhone As System.Windows.Forms.WebBrowser
    Friend WithEvents SelectPhoneToDialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' With ThreeState on, Checked is True for both the Checked and the Indeterminate state. Read
    ''' CheckState when the two must be told apart.
    ''' </summary>
    Friend WithEvents chkAccountIP As System.Windows.Forms.CheckBox
    Friend WithEvents cmdFavorites As System.Windows.Forms.Button
    Friend WithEvents GroupBoxFavorites As System.Windows.Forms.GroupBox
    Friend WithEvents lstFavorites As System.Windows.Forms.ListView
    Friend WithEvents RightClickHistory As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LoadThisRecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddToFavoritesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CancelToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightClickFavorites As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LoadConnectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CancelToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdSearchContact As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSearchContact As System.Windows.Forms.TextBox
    Friend WithEvents cmdPhone As System.Windows.Forms.Button
    Friend WithEvents lblMySqlConnected As System.Windows.Forms.Label
    Friend WithEvents Timer1Seconds As System.Windows.Forms.Timer
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents txtAnyNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkDomain As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSendCredential As System.Windows.Forms.Button
    ''' <summary>
    ''' One ToolTip serves any number of controls. Text is attached to each control with SetToolTip,
    ''' and a control given no text shows no tip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rdAnyDesk As System.Windows.Forms.RadioButton
    Friend WithEvents rdWinbox As System.Windows.Forms.RadioButton
    Friend WithEvents rdvSphere As System.Windows.Forms.RadioButton
    Friend WithEvents AddNewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCorporation As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtSearchForSomething As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckDSLOnBellPortalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblSeconds As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' Adding items to a ListView keeps the rows already there. A refill needs Items.Clear first,
    ''' and wrapping the adds in BeginUpdate and EndUpdate avoids a redraw for each row.
    ''' </summary>
    Friend WithEvents lstLastConnected As System.Windows.Forms.ListView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OnlyMineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowALLUsersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowOnlyMyConnectionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowAllConnectionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyToClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowMiscellaneousToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdAnyDesk As System.Windows.Forms.Button
    Friend WithEvents cmdRefreashSearchBoxes As System.Windows.Forms.Button
    Friend WithEvents GroupBoxSearch As System.Windows.Forms.GroupBox
    Friend WithEvents lstSearch As System.Windows.Forms.ListView
    ''' <summary>
    ''' txtSearchSomething and txtSearchForSomething are two different text boxes with
    ''' near-identical names. TextChanged fires on every keystroke and also when code assigns Text,
    ''' so a search wired to it reruns in both cases.
    ''' </summary>
    Friend WithEvents txtSearchSomething As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSearchAccount As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lstSearchAccount As System.Windows.Forms.ListView
    ''' <summary>
    ''' A ColumnHeader shows only after it has been added to a ListView's Columns collection. Its
    ''' Width is in pixels, and -1 or -2 size it to the content or to the header.
    ''' </summary>
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstSearchReference As System.Windows.Forms.ListView
    Friend WithEvents txtSearchReference As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents DialUsingAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DialUsingCell As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' AskAgainToolStripMenuItem and the items named with 1 and 2 after it are three separate
    ''' objects with near-identical names. Confirm which menu holds each one before editing its
    ''' handler.
    ''' </summary>
    Friend WithEvents AskAgainToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AskAgainToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The Rc prefix is shared by the ContextMenuStrip RcContactList and this ToolStripMenuItem, so
    ''' the prefix does not tell the type. Because Visual Basic identifiers ignore case,
    ''' rcRemoteButtons and Rc names share a naming space.
    ''' </summary>
    Friend WithEvents RcCallAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AskAgainToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdMikrotikMe As System.Windows.Forms.Button
    Friend WithEvents cmdKnowledge As System.Windows.Forms.Button
    Friend WithEvents FullEditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdSearchExtensions As System.Windows.Forms.Button
    Friend WithEvents chkSameCorporation As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStripOpenForms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenCasesServiceCallsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenMyTasksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenMikrotikMeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowErrorLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rcRemoteButtons As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RunToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread through the message loop. A slow handler
    ''' freezes the form and delays the next tick rather than running alongside it, and a handler
    ''' may touch controls directly without Invoke.
    ''' </summary>
    Friend WithEvents TimerRemoteCommand As System.Windows.Forms.Timer
    Friend WithEvents RemoteCommandActive As System.Windows.Forms.Label
    Friend WithEvents CreateDesktopIconautoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripStatusLabel items are not Controls. They are reached through StatusStrip1.Items
    ''' rather than the form's Controls collection, and a label with Spring set to True takes
    ''' whatever width the other items leave.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblTime As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Interval is in milliseconds, and the Timer rejects a value below 1 with an
    ''' ArgumentOutOfRangeException. Ticks occur only while Enabled is True.
    ''' </summary>
    Friend WithEvents TimerNewVersionCheck As System.Windows.Forms.Timer
    Friend WithEvents lblNewVersionSeperator As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblNewVersionWarning As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblProtocol As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Start and Stop do the same as setting Enabled to True and False. Calling Start on a running
    ''' timer leaves it running.
    ''' </summary>
    Friend WithEvents TimerProtocol As System.Windows.Forms.Timer
    Friend WithEvents lblNotSecure As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuCopyFullName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopyPhoneNumber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCopyAnyDeskID As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopyIpAddress As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCopyEmailAddress As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopyEmailUserName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopyEmailPassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCopyUserName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopyUserPassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AsTABDelemitedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopyNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEmailThisContact As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' This button uses the rb prefix where the other remote-tool buttons use rd. A search for
    ''' either prefix alone misses some of them, and RadioButton2 and RadioButton3 match neither.
    ''' </summary>
    Friend WithEvents rbRustDesk As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdSaveLmiAccountInfo As System.Windows.Forms.Button
    Friend WithEvents txtAccountUser As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAccountPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblAccountPassword As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Unless Sorting or ListViewItemSorter is set, a ListView keeps rows in the order they were
    ''' added. Setting Sorting re-sorts by the item Text and ignores the subitems.
    ''' </summary>
    Friend WithEvents lstActiveConnections As System.Windows.Forms.ListView
    Friend WithEvents chkPreserve As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DialANumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These are typed Object, so assignment accepts any value without a type check, and Nothing is
    ''' a legal value. Convert them before comparing them with the String account IDs below.
    ''' </summary>
    Private mSelectedAccountID As Object
    Private mSelectedContactID As Object
    ''' <summary>
    ''' A String field starts as Nothing. String.IsNullOrEmpty treats that and an empty value alike,
    ''' while IsNothing is True only for Nothing.
    ''' </summary>
    Private mSelectedAccountIDFromContact As String
    ''' <summary>
    ''' Both tables are Nothing until they are filled, and reading a member of either before then
    ''' throws a NullReferenceException.
    ''' </summary>
    Private moAccountDataTable As DataTable
    ''' <summary>
    ''' A DataTable supports concurrent reads but not concurrent writes. Fill and change it from one
    ''' thread at a time, and Rows.Count is 0 on a table that is filled but has no matching records.
    ''' </summary>
    Private moReferenceDataTable As DataTable
    ''' <summary>
    ''' If Contact_Stuc is a Structure, this field is never Nothing, and assigning it to a local
    ''' copies the value, so edits to the copy do not reach the field. If it is a Class, the field
    ''' starts as Nothing, and assignment shares one object.
    ''' </summary>
    Private moSelectedContact As Contact_Stuc
    ''' <summary>
    ''' The same rule applies to ActiveRecord_struc. Changing a member through a copy of a Structure
    ''' leaves mActiveRecord unchanged until the copy is assigned back to it.
    ''' </summary>
    Private mActiveRecord As ActiveRecord_struc

End Class
