Imports System.Net
Imports System.Net.Sockets
Imports RDP

' RDP's window (frmRDP) and its Save Shortcut dialog, driven through their controls, with the
' RDP control stand-in connecting to a listener on 127.0.0.1.
Public Class RdpTests

    ''' <summary>
    ''' Pumps Windows messages so UI events and timers keep running on the test thread. It polls
    ''' every 10 ms for up to 10 seconds and returns the final check, so a timeout fails the
    ''' caller's assert.
    ''' </summary>
    Private Shared Function WaitFor(bDone As Func(Of Boolean)) As Boolean
        Dim dtEnd As DateTime = Now.AddSeconds(10)
        Do Until bDone() OrElse Now > dtEnd
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return bDone()
    End Function

    ''' <summary>
    ''' Opens a shown frmRDP with fixed connection fields. The password contains a space to exercise
    ''' how the shortcut arguments encode spaces.
    ''' </summary>
    Private Shared Function OpenRdp(sAddress As String) As frmRDP
        Dim MyForm As New frmRDP
        MyForm.Show()
        MyForm.txtConnectedTo.Text = "Test Site"
        MyForm.txtAddress.Text = sAddress
        MyForm.txtUser.Text = "admin"
        MyForm.txtPassword.Text = "pass word"
        Return MyForm
    End Function

    ''' <summary>Runs MyAction on the first frmSaveShortcut that opens (it is modal).</summary>
    Private Shared Sub OnDialog(MyAction As Action(Of frmSaveShortcut))
        ' A WinForms Timer ticks on the UI thread, so it fires inside the modal dialog's message
        ' loop. It stops itself before running the action, so the action runs once.
        Dim MyTimer As New Timer With {.Interval = 100}
        AddHandler MyTimer.Tick, Sub()
                                     For Each MyOpenForm As Form In Application.OpenForms
                                         If TypeOf MyOpenForm Is frmSaveShortcut AndAlso MyOpenForm.Visible Then
                                             MyTimer.Stop()
                                             MyAction(DirectCast(MyOpenForm, frmSaveShortcut))
                                             Exit For
                                         End If
                                     Next
                                 End Sub
        MyTimer.Start()
    End Sub

    <Fact>
    Public Sub ConnectDisconnectReconnectAndSaveShortcut()
        ' Port 0 lets the system pick a free port, which is read back from LocalEndpoint.
        Dim MyListener As New TcpListener(IPAddress.Loopback, 0)
        MyListener.Start()
        Dim iPort As Integer = CType(MyListener.LocalEndpoint, IPEndPoint).Port
        Dim MyForm As frmRDP = OpenRdp("127.0.0.1:" & iPort)
        Try
            MyForm.cmdReconnect.PerformClick()
            Assert.True(WaitFor(Function() MyForm.lblStatus.Text = "Connected"))
            ' Pending shows that the connection attempt reached the listener; no accept is needed.
            Assert.True(MyListener.Pending())
            Assert.False(MyForm.rdp.UseWaitCursor)
            ' The runner's own command line may count as an attempt, so the count is compared.
            Dim sAttempt As String = MyForm.lblAttempt.Text
            Assert.False(MyForm.GroupBox1.Visible)

            ' The menu is opened before clicking its Disconnect button, which returns the form to
            ' the connection group box.
            MyForm.cmdShowMenu.PerformClick()
            MyForm.cmdDisconnect.PerformClick()
            Assert.Equal("Disconnected.", MyForm.lblStatus.Text)
            Assert.True(MyForm.GroupBox1.Visible)

            MyForm.cmdReconnect.PerformClick()
            Assert.True(WaitFor(Function() MyForm.lblStatus.Text = "Connected"))
            ' Substring(9) skips the 9 characters of "Attempt: ". For example, "Attempt: 2" must
            ' become "Attempt: 3" after reconnecting.
            Assert.Equal("Attempt: " & (CInt(sAttempt.Substring(9)) + 1), MyForm.lblAttempt.Text)

            Dim sFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "rdptest_" & Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(sFolder)
            Dim sArguments As String = ""
            ' The handler is queued before the click because cmdSaveShortcut shows the dialog
            ' modally and returns only after it closes.
            OnDialog(Sub(MyDialog)
                         sArguments = MyDialog.txtArguments.Text
                         MyDialog.txtFolderToSaveShortcut.Text = sFolder
                         MyDialog.cmdCreateShortCut.PerformClick()
                     End Sub)
            MyForm.cmdShowMenu.PerformClick()
            MyForm.cmdSaveShortcut.PerformClick()

            ' The arguments are split on spaces. Each value has its spaces replaced by ♥, so "Test
            ' Site" stays one argument as "Test♥Site", and the fourth part is the encrypted
            ' password.
            Dim sArgs() As String = sArguments.Split(" "c)
            Assert.Equal(4, sArgs.Length)
            Assert.Equal({"Test♥Site", "127.0.0.1:" & iPort, "admin"}, sArgs.Take(3).ToArray())
            Assert.Equal("pass word", DecryptString(sArgs(3)).Replace("♥", " "))
            ' The shortcut file is named after the site name, with the space kept.
            Assert.True(IO.File.Exists(IO.Path.Combine(sFolder, "Test Site.lnk")))
        Finally
            MyForm.Close()
            MyListener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub NothingListeningShowsDisconnected()
        Dim MyListener As New TcpListener(IPAddress.Loopback, 0)
        MyListener.Start()
        Dim iPort As Integer = CType(MyListener.LocalEndpoint, IPEndPoint).Port
        ' Stopping the listener leaves a port that is known to have nothing listening, so the
        ' connection must fail.
        MyListener.Stop()
        Dim MyForm As frmRDP = OpenRdp("127.0.0.1:" & iPort)
        Try
            MyForm.cmdReconnect.PerformClick()
            Assert.True(WaitFor(Function() MyForm.lblStatus.Text = "Disconnected."))
            Assert.True(MyForm.GroupBox1.Visible)
        Finally
            MyForm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BareHostConnectsToPort3389()
        ' Fixed port 3389 checks that an address without a port uses it. The test fails if
        ' something else already holds that port.
        Dim MyListener As New TcpListener(IPAddress.Loopback, 3389)
        MyListener.Start()
        Dim MyForm As frmRDP = OpenRdp("127.0.0.1")
        MyForm.txtDomain.Text = "CORP"
        Try
            MyForm.cmdReconnect.PerformClick()
            Assert.True(WaitFor(Function() MyForm.lblStatus.Text = "Connected"))
            Assert.True(MyListener.Pending())
            ' The domain and user are joined with a backslash into the control's UserName.
            Assert.Equal("CORP\admin", MyForm.rdp.UserName)
        Finally
            MyForm.Close()
            MyListener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub MissingFolderKeepsTheDialogOpenAndWritesNothing()
        Dim MyForm As frmRDP = OpenRdp("127.0.0.1:1")
        ' This folder is never created, so saving must be refused.
        Dim sFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "rdptest_" & Guid.NewGuid.ToString("N"))
        Dim bStillOpen As Boolean = False
        Try
            OnDialog(Sub(MyDialog)
                         MyDialog.txtFolderToSaveShortcut.Text = sFolder
                         MyDialog.cmdCreateShortCut.PerformClick()
                         bStillOpen = MyDialog.Visible
                         MyDialog.cmdCancel.PerformClick()
                     End Sub)
            MyForm.cmdSaveShortcut.PerformClick()
            Assert.True(bStillOpen)
            ' No file or folder whose name starts with the unique folder name may appear in the
            ' temp directory.
            Assert.Empty(IO.Directory.GetFileSystemEntries(IO.Path.GetTempPath(), IO.Path.GetFileName(sFolder) & "*"))
        Finally
            MyForm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EmptyFolderTurnsPinkAndSavesNothing()
        Dim MyForm As frmRDP = OpenRdp("127.0.0.1:1")
        Dim bStillOpen As Boolean = False
        Dim cFolderColor As Color
        Try
            OnDialog(Sub(MyDialog)
                         ' An empty folder must keep the dialog open and color the field
                         ' LightPink. Both are captured before Cancel closes it.
                         MyDialog.txtFolderToSaveShortcut.Text = ""
                         MyDialog.cmdCreateShortCut.PerformClick()
                         bStillOpen = MyDialog.Visible
                         cFolderColor = MyDialog.txtFolderToSaveShortcut.BackColor
                         MyDialog.cmdCancel.PerformClick()
                     End Sub)
            MyForm.cmdSaveShortcut.PerformClick()
            Assert.True(bStillOpen)
            Assert.Equal(Color.LightPink, cFolderColor)
        Finally
            MyForm.Close()
        End Try
    End Sub

End Class
