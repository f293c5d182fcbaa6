Imports System.IO
Imports System.Reflection

' frmRemote, the main window (issue 4), driven through its controls against the stand-ins: the
' sample corporation Northwind Holdings with the accounts Northwind Bakery and Northwind Cafe.
Public Class FrmRemoteTests
    Implements IClassFixture(Of FrmRemoteTests.Closer)

    ''' <summary>Closes the shared window after the class, before the runner unloads.</summary>
    Public Class Closer
        Implements IDisposable
        ''' <summary>
        ''' Runs once after the last test of the class. It disposes the shared window and clears the
        ''' field.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If moForm IsNot Nothing Then moForm.Dispose()
            moForm = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' Ids from the sample data: demo's user, tech2's user, the two accounts, and the contacts
    ''' Olivia Baker and Mark Miller.
    ''' </summary>
    Private Const DemoID As String = "11111111-1111-1111-1111-111111111111"
    Private Const Tech2ID As String = "22222222-2222-2222-2222-222222222222"
    Private Const BakeryID As String = "a0000000-0000-0000-0000-000000000001"
    Private Const CafeID As String = "a0000000-0000-0000-0000-000000000002"
    Private Const OliviaID As String = "b0000000-0000-0000-0000-000000000001"
    Private Const MarkID As String = "b0000000-0000-0000-0000-000000000002"
    ''' <summary>
    ''' Shared so that sign-in and form creation happen once and every test drives the same window.
    ''' </summary>
    Private Shared moForm As frmRemote

    ''' <summary>One frmRemote for the class, started as the program starts it: its Load signs in through frmLogin.</summary>
    Public Sub New(ByVal oCloser As Closer)
        UseStandIns()
        If moForm Is Nothing Then
            ' The tool stand-in beside the program, as stubs/start.sh puts it beside SugarRemote.exe.
            Dim sBin As String = Path.GetDirectoryName(GetType(frmRemote).Assembly.Location)
            Dim sTool As String = Path.Combine(sBin, "..", "..", "stubs", "data", "bin", "Tool", "Tool.exe")
            For Each sName In {"putty.exe", "Winbox.exe", "winbox.exe"}
                If File.Exists(sTool) Then File.Copy(sTool, Path.Combine(sBin, sName), True)
            Next
            ' Registered before Show, so the login form is filled and submitted with demo's
            ' credentials as soon as the frmRemote load shows it.
            WhenShown(Of frmLogin)(Sub(l)
                                       l.txtUserName.Text = "demo"
                                       l.txtPassword.Text = "demo123"
                                       l.cmdLogin.PerformClick()
                                   End Sub)
            moForm = New frmRemote
            moForm.Show()
        End If
        ' Reset for each test so the user stays demo even after a test changes these globals.
        gsUserID = DemoID : gsUserName = "demo"
    End Sub

    ''' <summary>Runs DoThis, answering the message box it shows with sButton; gives the message ("" when none showed).</summary>
    Private Shared Function Answer(ByVal sButton As String, ByVal DoThis As Action) As String
        ' bAnswered stops a second answer if the same message box is still visible on a later
        ' pass. sMessage stays "" when no box appeared.
        Dim sMessage As String = "", bDone As Boolean = False, bAnswered As Boolean = False
        ' Mono's dialog loop waits for a message, so a helper thread posts the answer, then wakes the loop till it ends.
        Dim oThread As New Threading.Thread(Sub()
                                                 While Not bDone
                                                     Threading.Thread.Sleep(200)
                                                     moForm.BeginInvoke(New MethodInvoker(Sub()
                                                                                              For Each f As Form In Application.OpenForms
                                                                                                  If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible AndAlso Not bAnswered Then
                                                                                                      bAnswered = True
                                                                                                      ' Reads the private msgbox_text field of Mono's
                                                                                                      ' MessageBoxForm to return the message text. Setting
                                                                                                      ' DialogResult closes the box with the named button,
                                                                                                      ' parsed without regard to case.
                                                                                                      sMessage = CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                                                                                      f.DialogResult = CType([Enum].Parse(GetType(DialogResult), sButton, True), DialogResult)
                                                                                                      Exit For
                                                                                                  End If
                                                                                              Next
                                                                                          End Sub))
                                                 End While
                                             End Sub) With {.IsBackground = True}
        oThread.Start()
        DoThis()
        bDone = True
        Return sMessage
    End Function

    ''' <summary>A key or double-click on a control, as the user gives it.</summary>
    Private Shared Sub Raise(ByVal oControl As Control, ByVal sOn As String, ByVal e As EventArgs)
        ' Calls a protected On... method by name, passing e as its only argument.
        oControl.GetType.GetMethod(sOn, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oControl, {e})
    End Sub

    ''' <summary>
    ''' Mirrors typing: focus, new text, a key-up for an ordinary key, then an optional key such as
    ''' Enter to start the search. Keys.None skips that last key.
    ''' </summary>
    Private Shared Sub TypeInto(ByVal oBox As TextBox, ByVal sText As String, ByVal oKey As Keys)
        Raise(oBox, "OnGotFocus", EventArgs.Empty)
        oBox.Text = sText
        Raise(oBox, "OnKeyUp", New KeyEventArgs(Keys.A))
        If oKey <> Keys.None Then Raise(oBox, "OnKeyDown", New KeyEventArgs(oKey))
    End Sub

    ''' <summary>
    ''' Each line is tab-separated. The second field is the program's file name, followed by "args="
    ''' and "stdin=" fields. An empty array is returned when no tool has run yet.
    ''' </summary>
    Private Shared Function ToolsLog() As String()
        Dim sFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "SugarRemote", "tools.log")
        Return If(File.Exists(sFile), File.ReadAllLines(sFile), New String() {})
    End Function

    Private Shared Sub Pick(ByVal oList As ListView, ByVal sID As String)
        For Each oItem As ListViewItem In oList.Items
            ' Selects only the matching row and deselects every other. An id that no row has, such
            ' as "", leaves nothing selected.
            oItem.Selected = (oItem.Text = sID)
        Next
    End Sub

    Private Shared Sub LoadAccount(ByVal sName As String)
        ' The refresh click comes first so earlier search results cannot be reused.
        moForm.cmdRefreashSearchBoxes.PerformClick()
        TypeInto(moForm.txtSearchAccount, sName, Keys.Enter)
    End Sub

    Private Shared Sub LoadContact(ByVal sAccountName As String, ByVal sContactID As String)
        LoadAccount(sAccountName)
        Pick(moForm.lstContacts, sContactID)
        Raise(moForm.lstContacts, "OnDoubleClick", EventArgs.Empty)
    End Sub

    Private Shared Sub UseTool(ByVal sTool As String)
        ' FindStringExact gives -1 for an unknown name, which leaves no tool selected.
        moForm.cboUsing.SelectedIndex = moForm.cboUsing.FindStringExact(sTool)
    End Sub

    Private Shared Function HistoryRows(ByVal sParentID As String, ByVal sCode As String) As Integer
        ' Counts history rows for one record and protocol code. The tests compare the count before
        ' and after connecting.
        Return CInt(Scalar("SELECT COUNT(*) FROM gr_connection_history WHERE parent_id = '" & sParentID & "' AND selected_protocol = '" & sCode & "'"))
    End Function

    <Fact>
    Public Sub Search_ByNameReferenceAndWords_LoadsTheAccount()
        ' "CAFE" matches case-insensitively. Loading it lists both accounts of the corporation and
        ' selects the Cafe.
        LoadAccount("CAFE")
        Assert.Equal(1, moForm.lstSearchAccount.Items.Count)
        Assert.Equal(CafeID, moForm.lstAccounts.SelectedItems(0).Text)
        Assert.Equal({"Northwind Bakery", "Northwind Cafe"}, moForm.lstAccounts.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray)
        Assert.Equal("Northwind Cafe", moForm.lblRemoteName.Text)

        TypeInto(moForm.txtSearchReference, "nw-001", Keys.None)
        Raise(moForm.lstSearchReference, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal(BakeryID, moForm.lstAccounts.SelectedItems(0).Text)

        ' A search for several words must return only rows of the account matching all of them.
        TypeInto(moForm.txtSearchSomething, "olivia bakery", Keys.Enter)
        Assert.True(moForm.lstSearchAnything.Items.Count > 0)
        Assert.All(moForm.lstSearchAnything.Items.Cast(Of ListViewItem), Sub(i) Assert.Equal(BakeryID, i.Text))

        ' Ten digits are reformatted as "555 000 0000". With no match, the list shows one row
        ' reading "Nothing" and "0 Found".
        TypeInto(moForm.txtSearchSomething, "5550000000", Keys.Enter)
        Assert.Equal("555 000 0000", moForm.txtSearchSomething.Text)
        Assert.Equal({"", "Nothing", "0 Found"}, moForm.lstSearchAnything.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray)
    End Sub

    <Fact>
    Public Sub SearchAnything_WordWithAnApostrophe_FindsTheContact()
        TypeInto(moForm.txtSearchSomething, "O'Neil", Keys.Enter)
        ' Sub-item 1 holds the contact id. The apostrophe in the search word must not stop the
        ' match.
        Assert.Equal({"b0000000-0000-0000-0000-000000000003"}, moForm.lstSearchAnything.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray)
    End Sub

    <Fact>
    Public Sub LoadAccount_FillsContactsRecordFilterAndSort()
        LoadAccount("bakery")
        Assert.Equal("AnyDesk", moForm.cboUsing.Text)
        Assert.Equal("123456789", moForm.txtAddress.Text)
        Assert.Equal("AnyPass1", moForm.txtUserPassword.Text)
        Assert.Equal("Account", moForm.lblRemoteType.Text)
        Dim iContacts As Integer = moForm.lstContacts.Items.Count
        Assert.True(iContacts >= 2)

        LoadContact("bakery", MarkID)
        Assert.Equal("Contact", moForm.lblRemoteType.Text)
        Assert.Equal("Mark Miller", moForm.lblRemoteName.Text)
        UseTool("RemoteDesktop")
        Assert.Equal(moForm.lstContacts.SelectedItems(0).SubItems(6).Text, moForm.txtAddress.Text)
        Assert.Equal(moForm.lstContacts.SelectedItems(0).SubItems(7).Text, moForm.txtUserName.Text)

        ' The filter keeps one contact. Clear restores the count taken before filtering.
        moForm.txtContactFilter.Text = "miller"
        moForm.cmdContact_Filter.PerformClick()
        Assert.Equal(1, moForm.lstContacts.Items.Count)
        moForm.cmdContact_Clear.PerformClick()
        Assert.Equal(iContacts, moForm.lstContacts.Items.Count)

        ' After two clicks on the name column, Northwind Cafe is the first row.
        Raise(moForm.lstAccounts, "OnColumnClick", New ColumnClickEventArgs(2))
        Raise(moForm.lstAccounts, "OnColumnClick", New ColumnClickEventArgs(2))
        Assert.Equal("Northwind Cafe", moForm.lstAccounts.Items(0).SubItems(2).Text)

        ' Enter with no account selected loads nothing and raises nothing.
        Pick(moForm.lstAccounts, "")
        ' There is no assertion: the test passes as long as Enter with nothing selected raises no
        ' exception.
        Raise(moForm.lstAccounts, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    <Fact>
    Public Sub Connect_AnotherUserWithin30Minutes_AsksAndNoStops()
        ' A history row by tech2 on Mark, dated now in UTC with code P03. That makes Mark's last
        ' connection recent and by another user.
        Dim nvc As New Specialized.NameValueCollection From {{"id", Guid.NewGuid.ToString}, {"assigned_user_id", Tech2ID}, {"date_entered", Format(Date.UtcNow, "yyyy-MM-dd HH:mm:ss")},
                                                             {"parent_id", MarkID}, {"parent_type", "Contacts"}, {"selected_protocol", "P03"}, {"deleted", "0"}}
        RESTInsert("gr_connection_history", nvc)
        LoadContact("bakery", MarkID)
        Assert.Equal("tech2", moForm.lstLastConnected.Items(0).SubItems(2).Text)
        Assert.Equal("TeamV", moForm.lstLastConnected.Items(0).SubItems(3).Text)
        Assert.Equal(Color.LightPink, moForm.lstLastConnected.Items(0).BackColor)

        UseTool("Putty")
        Dim iRows As Integer = HistoryRows(MarkID, "P10")
        ' Answering No must add no P10 row. The asked text must begin with the other user's name.
        ' Answering Yes then adds exactly one row.
        Dim sAsked As String = Answer("No", Sub() moForm.cmdConnect.PerformClick())
        Assert.StartsWith("tech2 connected there ", sAsked)
        Assert.Equal(iRows, HistoryRows(MarkID, "P10"))
        Answer("Yes", Sub() moForm.cmdConnect.PerformClick())
        Assert.Equal(iRows + 1, HistoryRows(MarkID, "P10"))
    End Sub

    ''' <summary>
    ''' Each row gives the tool name, the program started, its expected arguments and the protocol
    ''' code stored in history. Putty and FileZilla keep the spaces of "987 654 321", while the
    ''' other tools get 987654321. AnyDesk with an empty password drops --with-password.
    ''' </summary>
    <Theory>
    <InlineData("RustDesk", "RustDesk.exe", "--connect 987654321 --password pw", "P11")>
    <InlineData("TeamViewer", "TeamViewer.exe", "-i 987654321 -P pw", "P03")>
    <InlineData("Putty", "putty.exe", "admin@987 654 321 -pw pw", "P10")>
    <InlineData("FileZilla", "FileZilla.exe", "sftp://admin:pw@987 654 321", "P02")>
    <InlineData("vSphere", "VpxClient.exe", "-s 987654321 -u admin -p pw", "P07")>
    <InlineData("AnyDesk", "AnyDesk.exe", "987654321 --with-password", "P08")>
    <InlineData("AnyDesk", "AnyDesk.exe", "987654321", "P08", "")>
    <InlineData("WinBox", "Winbox.exe", "987654321 admin pw", "P01")>
    Public Sub Connect_EachTool_StartsItAndLogsHistory(ByVal sTool As String, ByVal sExe As String, ByVal sArgs As String, ByVal sCode As String, Optional ByVal sPassword As String = "pw")
        ' Mine and 50 keep the new connection among the rows shown in lstHistory.
        moForm.cboHistory_Show.Text = "Mine" : moForm.cboHistory_Last.Text = "50"
        LoadAccount("cafe")
        UseTool(sTool)
        moForm.txtAddress.Text = "987 654 321" : moForm.txtUserName.Text = "admin" : moForm.txtUserPassword.Text = sPassword
        Dim iRows As Integer = HistoryRows(CafeID, sCode)
        Dim iLog As Integer = ToolsLog.Length
        moForm.cmdConnect.PerformClick()
        Dim sLine As String = ""
        ' Waits up to about 5 seconds for the tool's line, then reads the first new line.
        For i As Integer = 1 To 50
            If ToolsLog.Length > iLog Then sLine = ToolsLog(iLog) : Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The password goes on stdin only for AnyDesk. Every other tool logs an empty stdin field.
        Assert.Contains(vbTab & sExe & vbTab & "args=" & sArgs & vbTab & "stdin=" & If(sTool = "AnyDesk", sPassword, ""), sLine)
        Assert.Equal(iRows + 1, HistoryRows(CafeID, sCode))
        Assert.Contains(moForm.lstHistory.Items.Cast(Of ListViewItem), Function(i) i.SubItems(4).Text = "Northwind Cafe" And i.SubItems(6).Text = NameOfProtocolFromSugar(sCode))
    End Sub

    <Fact>
    Public Sub Connect_RemoteDesktopStartsRdpBesideTheProgram()
        LoadAccount("cafe")
        UseTool("RemoteDesktop")
        moForm.cmdConnect.PerformClick()
        Dim oRdp As Process = Nothing
        For i As Integer = 1 To 50
            oRdp = Process.GetProcesses.FirstOrDefault(Function(p) File.Exists("/proc/" & p.Id & "/cmdline") AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("rdp.exe" & ChrW(0) & "Northwind♥Cafe" & ChrW(0) & "127.0.0.1"))
            If oRdp IsNot Nothing Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.NotNull(oRdp)
        ' The process must still be running after 1.5 seconds before the test kills it.
        Threading.Thread.Sleep(1500)
        Assert.False(oRdp.HasExited)
        oRdp.Kill()
    End Sub

    <Fact>
    Public Sub Connect_WebBrowserAndGrEsxiDownload()
        LoadContact("bakery", OliviaID)
        UseTool("WebBrowser")
        moForm.txtUserPassword.Text = "secret"
        Dim iLog As Integer = ToolsLog.Length
        moForm.cmdConnect.PerformClick()
        ' WebBrowser first shows frmCredentials with the contact's user name. Closing it lets
        ' firefox start with the address.
        Assert.True(Global.SugarRemote.My.MyProject.Forms.frmCredentials.Visible)
        Assert.Equal(moForm.txtUserName.Text, Global.SugarRemote.My.MyProject.Forms.frmCredentials.txtUser.Text)
        Global.SugarRemote.My.MyProject.Forms.frmCredentials.Close()
        Threading.Thread.Sleep(1500)
        Assert.Contains(ToolsLog.Skip(iLog), Function(l) l.Contains(vbTab & "firefox.exe" & vbTab & "args=http://" & moForm.txtAddress.Text))

        ' With no contact picked the browser still opens.
        Pick(moForm.lstContacts, "")
        iLog = ToolsLog.Length
        moForm.cmdConnect.PerformClick()
        Global.SugarRemote.My.MyProject.Forms.frmCredentials.Close()
        Threading.Thread.Sleep(1500)
        Assert.Contains(ToolsLog.Skip(iLog), Function(l) l.Contains(vbTab & "firefox.exe" & vbTab))

        UseTool("GrEsxi")
        ' The Downloads folder is created beforehand so the download has somewhere to go.
        Directory.CreateDirectory(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads"))
        Dim iRows As Integer = HistoryRows(OliviaID, "P12")
        iLog = ToolsLog.Length
        ' Yes must start the installer and still add one P12 history row for Olivia.
        Assert.Equal("Cannot find GR-ESXi, do you want to download it?", Answer("Yes", Sub() moForm.cmdConnect.PerformClick()))
        Threading.Thread.Sleep(1500)
        Assert.Contains(ToolsLog.Skip(iLog), Function(l) l.Contains(vbTab & "GR-ESXi-Install.exe" & vbTab))
        Assert.Equal(iRows + 1, HistoryRows(OliviaID, "P12"))
    End Sub

    <Fact>
    Public Sub Menus_StartExternalAppsSaveAndLoadLayoutShortcutAndMain()
        Dim iLog As Integer = ToolsLog.Length
        For Each oItem In {moForm.AnyDeskToolStripMenuItem1, moForm.FileZillaToolStripMenuItem, moForm.PuttyToolStripMenuItem, moForm.RustDeskToolStripMenuItem,
                           moForm.TeamViewerToolStripMenuItem, moForm.UVNCToolStripMenuItem, moForm.VSphereToolStripMenuItem, moForm.WinboxToolStripMenuItem, moForm.FireFoxToolStripMenuItem}
            oItem.PerformClick()
        Next
        ' Nine programs append their lines at once: wait for all of them whole.
        Dim oWatch As Stopwatch = Stopwatch.StartNew()
        ' Waits up to 30 seconds until nine lines with arguments appear. The names are then sorted
        ' case-insensitively, so the order in which the programs start does not matter.
        Do While ToolsLog.Skip(iLog).Count(Function(l) l.Contains("args=")) < 9 AndAlso oWatch.ElapsedMilliseconds < 30000
            Threading.Thread.Sleep(200)
        Loop
        Dim sStarted As String = String.Join("|", ToolsLog.Skip(iLog).Where(Function(l) l.Contains("args=")).Select(Function(l) l.Split(vbTab(0))(1)).OrderBy(Function(n) n.ToLower))
        Assert.Equal("AnyDesk.exe|FileZilla.exe|firefox.exe|putty.exe|RustDesk.exe|TeamViewer.exe|vncviewer.exe|VpxClient.exe|winbox.exe", sStarted)

        ' Moves the splitter, saves, moves it again and loads, so only a real round trip restores
        ' 500.
        moForm.SplitContainerMain.SplitterDistance = 500
        moForm.SaveLayoutToolStripMenuItem.PerformClick()
        moForm.SplitContainerMain.SplitterDistance = 420
        moForm.LoadLayoutToolStripMenuItem.PerformClick()
        Assert.Equal(500, moForm.SplitContainerMain.SplitterDistance)

        Dim sLink As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "SugarRemote Auto.lnk")
        File.Delete(sLink)
        moForm.CreateDesktopToolStripMenuItem.PerformClick()
        ' The shortcut must carry the signed-in user's name and demo's id.
        Assert.Contains("UserName=" & gsSugarUserName & " UserID=" & DemoID, File.ReadAllText(sLink))

        moForm.MainToolStripMenuItem.PerformClick()
        Assert.True(Global.SugarRemote.My.MyProject.Forms.frmMain.Visible)
        Global.SugarRemote.My.MyProject.Forms.frmMain.Close()
    End Sub

    <Fact>
    Public Sub History_MineOrAll_DoubleClickReopensWithItsTool()
        moForm.cboHistory_Show.Text = "Mine" : moForm.cboHistory_Last.Text = "500"
        moForm.cmdHistoryRefresh.PerformClick()
        Dim iMine As Integer = moForm.lstHistory.Items.Count
        moForm.cboHistory_Show.Text = "All"
        moForm.cmdHistoryRefresh.PerformClick()
        ' All must list more rows than Mine, and Last 10 caps Mine at ten rows.
        Assert.True(moForm.lstHistory.Items.Count > iMine)
        moForm.cboHistory_Show.Text = "Mine"
        moForm.cboHistory_Last.Text = "10"
        moForm.cmdHistoryRefresh.PerformClick()
        Assert.Equal(Math.Min(10, iMine), moForm.lstHistory.Items.Count)

        moForm.cboHistory_Last.Text = "50"
        For Each sTool In {"FileZilla", "WinBox"}
            LoadAccount("cafe")
            UseTool(sTool)
            moForm.txtAddress.Text = "10.0.0.1"
            moForm.cmdConnect.PerformClick()
            UseTool("None")
            ' After each connection, the history row for that tool on the Cafe is double-clicked
            ' with the tool set to None. It must restore both the tool and the account.
            Pick(moForm.lstHistory, moForm.lstHistory.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(6).Text = sTool And i.SubItems(4).Text = "Northwind Cafe").Text)
            Raise(moForm.lstHistory, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(sTool, moForm.cboUsing.Text)
            Assert.Equal(CafeID, moForm.lstAccounts.SelectedItems(0).Text)
        Next
    End Sub

    <Fact>
    Public Sub ContactMenu_CopiesTheContactsFields()
        LoadContact("bakery", MarkID)
        Dim oRow As ListViewItem = moForm.lstContacts.SelectedItems(0)
        ' Each item copies one field of the selected row: the IP address from sub-item 6, the user
        ' name from 7, the phone from 5 and the password from 11.
        moForm.mnuCopyFullName.PerformClick()
        Assert.Equal("Mark Miller", Clipboard.GetText)
        moForm.mnuCopyIpAddress.PerformClick()
        Assert.Equal(oRow.SubItems(6).Text, Clipboard.GetText)
        moForm.mnuCopyUserName.PerformClick()
        Assert.Equal(oRow.SubItems(7).Text, Clipboard.GetText)
        moForm.mnuCopyPhoneNumber.PerformClick()
        Assert.Equal(oRow.SubItems(5).Text, Clipboard.GetText)
        moForm.mnuCopyUserPassword.PerformClick()
        Assert.Equal(oRow.SubItems(11).Text, Clipboard.GetText)
    End Sub

    <Fact>
    Public Sub StatusBar_ShowsClockUserAndCountsDownToTheRestCheck()
        ' After the click, the count must still read 58 or more once 4.5 seconds of messages have
        ' been processed.
        moForm.lblSecondsToCheck.PerformClick()
        Dim dtUntil As Date = Now.AddSeconds(4.5)
        While Now < dtUntil
            Application.DoEvents() : Threading.Thread.Sleep(50)
        End While
        Assert.True(CInt(moForm.lblSecondsToCheck.Text) >= 58)
        Assert.Equal("demo", moForm.lblUserName.Text)
        Assert.StartsWith(Format(Now, "ddd, yyyy-MMM-dd"), moForm.lblTime.Text)
    End Sub

    ' The rules the jobs rest on.

    <Fact>
    Public Sub ProtocolCodes_MapBothWays()
        ' Every enum value must map to a code and back to itself, except LogMeIn, which comes back
        ' as None.
        For Each eTool As SelectedProtocol In [Enum].GetValues(GetType(SelectedProtocol))
            Dim sCode As String = modConversion.SelectedProtocolToSugar(eTool)
            Assert.Equal(If(eTool = SelectedProtocol.LogMeIn, SelectedProtocol.None, eTool), ProtocolNumberFromSugar(sCode))
        Next
        Assert.Equal("P00", modConversion.SelectedProtocolToSugar(SelectedProtocol.RemoteDesktop))
        Assert.Equal("PM1", modConversion.SelectedProtocolToSugar(SelectedProtocol.None))
        Assert.Equal("P12", modConversion.SelectedProtocolToSugar(SelectedProtocol.GrEsxi))
    End Sub

    <Fact>
    Public Sub DateTimeFromAnything_ReadsStoredUtcAndFormats()
        ' A stored time is UTC. 15:30 UTC is compared in local time, so the expected text follows
        ' the test machine's zone.
        Dim dtLocal As Date = New Date(2024, 3, 2, 15, 30, 0, DateTimeKind.Utc).ToLocalTime
        Assert.Equal(Format(dtLocal, "yyyy/MM/dd HH:mm"), DateTimeFromAnything("2024-03-02 15:30:00", True, False, True, False, ""))
        Assert.Equal(dtLocal, CDate(DateTimeFromAnything("2024/03/02 15:30", True, False, True, False, "")))
        Assert.Equal(Format(dtLocal, "MM/dd HH:mm"), DateTimeFromAnything("2024-03-02 15:30:00", True, False, True, False, "MM/dd HH:mm"))
        Assert.Equal("15:30:00", DateTimeFromAnything(New Date(2024, 3, 2, 15, 30, 0), False, True, False, False, ""))
        ' DBNull and unparseable text both give "".
        Assert.Equal("", DateTimeFromAnything(DBNull.Value, True, False, True, False, ""))
        Assert.Equal("", DateTimeFromAnything("not a date", True, False, True, False, ""))
    End Sub

    <Fact>
    Public Sub SearchFilter_ContainsIgnoringCaseAndSelectsTheFirst()
        Dim oTable As New DataTable
        oTable.Columns.Add("id") : oTable.Columns.Add("name")
        oTable.Rows.Add("1", "Northwind Bakery") : oTable.Rows.Add("2", "Southwind Cafe") : oTable.Rows.Add("3", "Harbour")
        Dim oList As New ListView
        ' Creating the handle lets the list report its selection.
        Dim h As IntPtr = oList.Handle
        ' "WIND" matches Northwind and Southwind regardless of case, but not Harbour. The first
        ' match is selected. A search with no match leaves the list empty.
        Assert.True(DataTableToSeachList(oList, oTable, "WIND"))
        Assert.Equal({"1", "2"}, oList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray)
        Assert.True(oList.Items(0).Selected)
        DataTableToSeachList(oList, oTable, "zzz")
        Assert.Equal(0, oList.Items.Count)
    End Sub

    <Fact>
    Public Sub LoadRemoteStructure_AccountAndContact()
        Dim oAccount As New Remote_Structure With {.id = BakeryID, .AccountOfContact = AccountOfContact_e.Account}
        Assert.True(LoadRemoteStructure(oAccount))
        Assert.Equal("Northwind Bakery", oAccount.Name)
        Assert.Equal("AnyDesk", oAccount.defaultconnectiontype)
        Assert.Equal("123456789", oAccount.anydeskid)
        Assert.False(oAccount.UseAccountIP)

        Dim oContact As New Remote_Structure With {.id = MarkID, .AccountOfContact = AccountOfContact_e.Contact}
        Assert.True(LoadRemoteStructure(oContact))
        Assert.Equal("Mark Miller", oContact.Name)
        Assert.Equal(Scalar("SELECT windows_logon_name_c FROM contacts_cstm WHERE id_c = '" & MarkID & "'"), oContact.logon_name)
        Assert.Equal(BakeryID, AccountIDFromContactID(MarkID))

        ' An unknown id containing an apostrophe and a backslash must give False and an empty
        ' account id, not an error.
        Assert.False(LoadRemoteStructure(New Remote_Structure With {.id = "no such id'\", .AccountOfContact = AccountOfContact_e.Contact}))
        Assert.Equal("", AccountIDFromContactID("no such id'\"))
    End Sub

End Class
