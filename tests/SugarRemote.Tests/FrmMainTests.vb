Imports System.IO
Imports System.Net
Imports System.Reflection

' frmMain, the second main window (issue 9), driven through its controls against the stand-ins. It is
' the default instance, as modProgram's routines read it; timers tick through their OnTick.
Public Class FrmMainTests

    ''' <summary>
    ''' The same id that FrmRemoteTests uses for user "demo". It also appears as gsUserID in the
    ''' shortcut assertion.
    ''' </summary>
    Private Const msDemoUserID As String = "11111111-1111-1111-1111-111111111111"
    Private Const msBakeryID As String = "a0000000-0000-0000-0000-000000000001"
    Private ReadOnly msToolsLog As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "SugarRemote", "tools.log")

    ''' <summary>
    ''' Runs before each test. It limits history to the current user and picks a free UDP port by
    ''' binding port 0 and closing it again, so frmMain can listen on that port.
    ''' </summary>
    Public Sub New()
        UseStandIns()
        gsUserID = msDemoUserID
        gbShowHistoryForAllUsers = False
        Dim oFree As New Sockets.UdpClient(0)
        giUdpPort = CType(oFree.Client.LocalEndPoint, IPEndPoint).Port
        oFree.Close()
    End Sub

    ''' <summary>
    ''' Uses the default instance, which the tested routines reach as well. DoEvents lets messages
    ''' queued by Show run before the tests assert.
    ''' </summary>
    Private Shared Function OpenMain() As frmMain
        Dim f As frmMain = Global.SugarRemote.My.MyProject.Forms.frmMain
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Invokes a protected On... method by name with EventArgs.Empty. It suits only methods whose
    ''' single parameter accepts EventArgs.
    ''' </summary>
    Private Shared Sub Fire(ByVal oTarget As Object, ByVal sMethod As String)
        oTarget.GetType().GetMethod(sMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oTarget, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The log's line count, or 0 when the file does not exist yet. Callers take it as a baseline
    ''' before starting a tool.
    ''' </summary>
    Private Function ToolsLogLines() As Integer
        Return If(File.Exists(msToolsLog), File.ReadAllLines(msToolsLog).Length, 0)
    End Function

    ''' <summary>Whether a stand-in named sTool wrote to tools.log after line iFrom (waits up to 10 s).</summary>
    Private Function ToolRan(ByVal iFrom As Integer, ByVal sTool As String) As Boolean
        ' Polls only the lines added after iFrom. Matching the name between tabs keeps a name from
        ' matching inside another field. DoEvents keeps the window responsive while the tool
        ' starts.
        Dim oWatch As Stopwatch = Stopwatch.StartNew()
        Do
            If File.Exists(msToolsLog) AndAlso File.ReadAllLines(msToolsLog).Skip(iFrom).Any(Function(s) s.Contains(vbTab & sTool & vbTab)) Then Return True
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        Loop While oWatch.ElapsedMilliseconds < 10000
        Return False
    End Function

    <Fact>
    Public Sub LoadShowsTheCaptionWithVersionAndMyHistoryAndShownRemembersTheScreen()
        goActiveScreen = Nothing
        Dim f As frmMain = OpenMain()
        Try
            ' The caption is built from the assembly version, so the expected text is built the
            ' same way.
            Assert.Equal("Sugar Remote, v." & GetType(frmMain).Assembly.GetName().Version.ToString, f.Text)
            Assert.Equal(12, f.lstConnectionHistory.Columns.Count)
            ' Counts the demo user's history rows directly, so the list can be checked against at
            ' most 50 of them.
            Dim iMine As Integer = CInt(RESTBigGet("SELECT COUNT(*) FROM gr_connection_history WHERE assigned_user_id = '" & msDemoUserID & "'").Rows(0)(0))
            Assert.Equal(Math.Min(iMine, 50), f.lstConnectionHistory.Items.Count)
            Assert.Equal("demo", f.lstConnectionHistory.Items(0).SubItems(11).Text)
            Assert.False(f.lblNewVersionWarning.Visible)
            Assert.NotNull(goActiveScreen)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ResizingKeepsTheWindowTranslucentTillTheResizeEnds()
        Dim f As frmMain = OpenMain()
        Try
            ' A resize is simulated without a real drag. Changing the width between begin and end
            ' must not restore full opacity.
            Fire(f, "OnResizeBegin")
            f.Width += 20
            Assert.Equal(gdTransparentLevel, f.Opacity)
            Fire(f, "OnResizeEnd")
            Assert.Equal(1.0, f.Opacity)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NewerVersionShowsTheWarningAndItsClickRunsTheInstaller()
        Dim f As frmMain = OpenMain()
        ' Raising the stored major version to 99 makes the running build look old. The Finally
        ' block puts major back to 1.
        RESTUpdateFromStatement("UPDATE `sugarcrm`.`gr_addon_versions` SET `major` = 99 WHERE `name` = 'SugarRemote'")
        Try
            ' Fifty-nine ticks leave the warning hidden and the sixtieth shows it, so the check
            ' runs only on every sixtieth tick.
            For i As Integer = 1 To 59
                Fire(f.TimerNewVersionCheck, "OnTick")
            Next
            Assert.False(f.lblNewVersionWarning.Visible)
            Fire(f.TimerNewVersionCheck, "OnTick")
            Assert.True(f.lblNewVersionWarning.Visible)
            Assert.True(f.lblNewVersionSeperator.Visible)

            ' The baseline is taken just before the click, so ToolRan looks only at lines the
            ' installer start adds.
            Dim iFrom As Integer = ToolsLogLines()
            f.lblNewVersionWarning.PerformClick()
            Assert.True(ToolRan(iFrom, "SugarRemote_Install.exe"))
        Finally
            RESTUpdateFromStatement("UPDATE `sugarcrm`.`gr_addon_versions` SET `major` = 1 WHERE `name` = 'SugarRemote'")
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ProtocolLabelFollowsTheChosenButtonAndTheBlankButtonTurnsGreen()
        Dim f As frmMain = OpenMain()
        Try
            ' The label follows the checked button only after a TimerProtocol tick, hence a tick
            ' after each change.
            f.rdPutty.Checked = True
            Fire(f.TimerProtocol, "OnTick")
            Assert.Equal("Putty", f.lblProtocol.Text)
            f.rbRustDesk.Checked = True
            Fire(f.TimerProtocol, "OnTick")
            Assert.Equal("RustDesk", f.lblProtocol.Text)

            ' No tick is needed here: checking this button alone turns its back colour green.
            f.RadioButton3.Checked = True
            Assert.Equal(Color.LightGreen, f.RadioButton3.BackColor)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DatagramsOnTheUdpPortLoadTheAccountOrContactInFrmRemote()
        Dim f As frmMain = OpenMain()
        Dim oRemote As frmRemote = Global.SugarRemote.My.MyProject.Forms.frmRemote
        ' The main window's lists need their handles for selections, as when it is on screen.
        Dim hHandle As IntPtr = oRemote.lstAccounts.Handle
        hHandle = oRemote.lstContacts.Handle
        Try
            ' Each datagram is an ASCII "ACCOUNT=id" or "CONTACT=id" command sent to the port
            ' chosen in the constructor. The 200 ms pause lets it arrive before the tick processes
            ' it, and RemoteCommandActive must be hidden again after each one.
            Using oSender As New Sockets.UdpClient
                For Each sCommand As String In {"ACCOUNT=" & msBakeryID, "CONTACT=b0000000-0000-0000-0000-000000000003"}
                    Dim bData() As Byte = Text.Encoding.ASCII.GetBytes(sCommand)
                    oSender.Send(bData, bData.Length, "127.0.0.1", giUdpPort)
                    Threading.Thread.Sleep(200)
                    Fire(f.TimerRemoteCommand, "OnTick")
                    Assert.False(f.RemoteCommandActive.Visible)
                Next
                ' The contact command runs last, so the name shown is the contact's. The selected
                ' account row must be Northwind Cafe, the contact's account.
                Assert.Equal("Chloe O'Neil", oRemote.lblRemoteName.Text)
                Assert.Equal("Northwind Cafe", oRemote.lstAccounts.SelectedItems(0).SubItems(2).Text)
            End Using
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RunOnAToolButtonStartsThatTool()
        Dim f As frmMain = OpenMain()
        Try
            ' A right-click on the button: WM_CONTEXTMENU (0x7B) at its own position (-1).
            Dim oMessage As Message = Message.Create(f.rdAnyDesk.Handle, &H7B, f.rdAnyDesk.Handle, New IntPtr(-1))
            GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.rdAnyDesk, {oMessage})
            Application.DoEvents()
            ' The baseline is taken after the menu opens and before Run is clicked, so only the
            ' tool start is looked for.
            Dim iFrom As Integer = ToolsLogLines()
            f.RunToolStripMenuItem.PerformClick()
            ' Closes the context menu that the right click opened, before waiting on the log.
            f.rcRemoteButtons.Close()
            Assert.True(ToolRan(iFrom, Path.GetFileName(gsAnyDeskPath)))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CreateDesktopIconSavesTheShortcutWithTheUser()
        ' The shortcut lands on the desktop under a fixed name. It is deleted before and after the
        ' test, so only this click can create it.
        Dim sLink As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "SugarRemote Auto.lnk")
        Dim f As frmMain = OpenMain()
        Try
            File.Delete(sLink)
            gsSugarUserName = "demo"
            f.CreateDesktopIconautoToolStripMenuItem.PerformClick()
            Assert.Contains("Arguments= UserName=demo UserID=" & msDemoUserID, File.ReadAllText(sLink))
        Finally
            File.Delete(sLink)
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DialANumberOpensTheDialWindowOverFrmMain()
        Dim f As frmMain = OpenMain()
        Dim oOwner As Form = Nothing
        ' PerformClick blocks while the dial window is shown modally, so this timer finds the
        ' visible window, records its Owner and cancels it. That lets the click return.
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    Dim oDial As frmDialANumber = Application.OpenForms.OfType(Of frmDialANumber)().FirstOrDefault(Function(x) x.Visible)
                                    If oDial IsNot Nothing Then
                                        oTimer.Stop()
                                        oOwner = oDial.Owner
                                        oDial.cmdCancel.PerformClick()
                                    End If
                                End Sub
        Try
            oTimer.Start()
            f.DialANumberToolStripMenuItem.PerformClick()
            Assert.Same(f, oOwner)
        Finally
            oTimer.Dispose()
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SavedLogMeInAccountInfoIsReadBackAndThePasswordShowsOnDoubleClick()
        Dim f As frmMain = OpenMain()
        ' Passed to GetLogMeInAccountInfoFromMySQL together with the user and password strings,
        ' which come back filled.
        Dim sMiscID As Object = 0
        Try
            f.GroupBox3.Enabled = True
            f.lstAccounts.Items.Add(msBakeryID).Selected = True
            ' An apostrophe and a backslash in the password must survive saving and reading back
            ' unchanged.
            For Each sPassword As String In {"lmi'pass", "second\pass"}
                f.txtAccountUser.Text = "lmiuser"
                f.txtAccountPassword.Text = sPassword
                f.cmdSaveLmiAccountInfo.PerformClick()
                Dim sUser As String = "", sRead As String = ""
                Assert.True(GetLogMeInAccountInfoFromMySQL(msBakeryID, sUser, sRead, sMiscID))
                Assert.Equal("lmiuser", sUser)
                Assert.Equal(sPassword, sRead)
            Next

            f.txtAccountPassword.PasswordChar = "*"c
            ' Double-clicking the label must clear PasswordChar to ChrW(0), so the password shows
            ' in plain text.
            Fire(f.lblAccountPassword, "OnDoubleClick")
            Assert.Equal(ChrW(0), f.txtAccountPassword.PasswordChar)
        Finally
            ' Removes the saved login rows, then any account link rows left pointing at deleted
            ' rows.
            RESTUpdateFromStatement("DELETE FROM `sugarcrm`.`gr_miscellaneous` WHERE `name` = 'LOGMEIN LOGIN INFO'")
            RESTUpdateFromStatement("DELETE FROM `sugarcrm`.`gr_miscellaneous_accounts_c` WHERE `gr_miscellaneous_accountsgr_miscellaneous_idb` NOT IN (SELECT `id` FROM `sugarcrm`.`gr_miscellaneous`)")
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EachCopyItemPutsItsFieldOfTheSelectedContactOnTheClipboard()
        Dim f As frmMain = OpenMain()
        Try
            Dim oRow As ListViewItem = f.lstContacts.Items.Add("b1")
            ' Fourteen sub-items after the id, in column order, so each menu item can be matched
            ' to a distinct value.
            oRow.SubItems.AddRange({"Ms", "Ann", "Lee", "ann@example.test", "555-0100", "10.0.0.9", "alee", "123123123", "r1", "12", "winpass", "annmail", "mailpass", "a note"})
            oRow.Selected = True
            Dim oExpected As New Dictionary(Of ToolStripMenuItem, String) From {
                {f.mnuCopyFullName, "Ann Lee"}, {f.mnuCopyPhoneNumber, "555-0100"}, {f.mnuCopyAnyDeskID, "123123123"},
                {f.mnuCopyIpAddress, "10.0.0.9"}, {f.mnuCopyEmailAddress, "ann@example.test"}, {f.mnuCopyEmailUserName, "annmail"},
                {f.mnuCopyEmailPassword, "mailpass"}, {f.mnuCopyUserName, "alee"}, {f.mnuCopyUserPassword, "winpass"}, {f.mnuCopyNotes, "a note"}}
            For Each oItem As KeyValuePair(Of ToolStripMenuItem, String) In oExpected
                ' Setting "-" first means a menu item that copies nothing cannot pass on the
                ' previous item's text.
                Clipboard.SetText("-")
                oItem.Key.PerformClick()
                Assert.Equal(oItem.Value, Clipboard.GetText())
            Next
            ' The tab-delimited copy must end with every column of the row, each followed by a
            ' tab, and then a newline. Only the end of the text is checked.
            f.AsTABDelemitedToolStripMenuItem.PerformClick()
            Assert.EndsWith("b1" & vbTab & "Ms" & vbTab & "Ann" & vbTab & "Lee" & vbTab & "ann@example.test" & vbTab & "555-0100" & vbTab & "10.0.0.9" & vbTab &
                            "alee" & vbTab & "123123123" & vbTab & "r1" & vbTab & "12" & vbTab & "winpass" & vbTab & "annmail" & vbTab & "mailpass" & vbTab & "a note" & vbTab & vbNewLine, Clipboard.GetText())
        Finally
            f.Close()
        End Try
    End Sub

End Class
