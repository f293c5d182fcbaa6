Imports System.IO
Imports System.Net

' Dialing: the account and contact phone menus, Select Phone to Dial, Dial a Number, the call log,
' the DialAs rules and the dial string. The desk phone here is a listener on 127.0.0.1 that keeps
' each request's Number; the input box (Mono's InputBox is a modal Form) is answered by a timer.
Public Class DialingTests

    ''' <summary>
    ''' Shared so that the listener started by the first test instance serves every later one,
    ''' because xUnit builds a new instance of the class for each test.
    ''' </summary>
    Private Shared moPhone As HttpListener
    ''' <summary>
    ''' Holds the Number query values that the listener received, in the order they arrived.
    ''' PhoneRequest runs on thread-pool threads, so every read and write of this list is done under
    ''' SyncLock.
    ''' </summary>
    Private Shared moNumbers As New List(Of String)
    ''' <summary>
    ''' The "host:port" pair the listener answers on. The constructor copies it into gsPhoneIP for
    ''' each test.
    ''' </summary>
    Private Shared msPhoneIP As String

    ''' <summary>
    ''' Runs before each test. It starts the listener only once, then clears the recorded numbers
    ''' and resets the dialing globals. Each test therefore starts with an empty number list, a
    ''' fresh user and its own empty DialAs file.
    ''' </summary>
    Public Sub New()
        UseStandIns()
        If moPhone Is Nothing Then
            ' Port 0 asks the system for a free port. The TcpListener only discovers that number
            ' and is stopped at once, so HttpListener can bind the same port.
            Dim oPort As New Sockets.TcpListener(IPAddress.Loopback, 0)
            oPort.Start() : msPhoneIP = "127.0.0.1:" & CType(oPort.LocalEndpoint, IPEndPoint).Port : oPort.Stop()
            moPhone = New HttpListener
            moPhone.Prefixes.Add("http://" & msPhoneIP & "/")
            moPhone.Start()
            ' Starts the first asynchronous accept. PhoneRequest arms the next one, so the
            ' listener keeps accepting for the whole run.
            moPhone.BeginGetContext(AddressOf PhoneRequest, Nothing)
        End If
        ' Clears the list so that Dialled reports only what the current test sent.
        SyncLock moNumbers : moNumbers.Clear() : End SyncLock
        ' Turned on so that dialing reaches the listener.
        ' WithoutDeskPhone_StartsTheSoftPhoneWithTheNumber turns it off and expects Dialled to
        ' stay empty.
        gbUseFortinetPhone = True
        gsPhoneIP = msPhoneIP
        ' The numbers the input box offers in these tests begin with this digit. For example,
        ' "450-555-1234" is offered as "94505551234".
        gsPhonePrefix = "9"
        ' A new user id for each test keeps the call log read in
        ' CallLog_ListsTheUsersCallsNewestFirst down to that test's own two calls.
        gsUserID = Guid.NewGuid.ToString
        ' A unique temporary path, so no stored DialAs entry carries over between tests. No test
        ' deletes the file.
        gsPhoneNumberDialAsFile = Path.Combine(Path.GetTempPath(), "DialAs_" & Guid.NewGuid.ToString("N") & ".xml")
    End Sub

    ''' <summary>
    ''' Ends the current accept and arms the next one before handling this request, so a second dial
    ''' arriving meanwhile is still caught. It records the Number value, which is Nothing when the
    ''' query has none, and closes the response with its default status.
    ''' </summary>
    Private Shared Sub PhoneRequest(ar As IAsyncResult)
        Dim oContext As HttpListenerContext = moPhone.EndGetContext(ar)
        moPhone.BeginGetContext(AddressOf PhoneRequest, Nothing)
        SyncLock moNumbers : moNumbers.Add(oContext.Request.QueryString("Number")) : End SyncLock
        oContext.Response.Close()
    End Sub

    ''' <summary>
    ''' Returns a copy taken under the lock, so assertions never see the list change while a request
    ''' is being recorded.
    ''' </summary>
    Private Shared Function Dialled() As String()
        SyncLock moNumbers : Return moNumbers.ToArray() : End SyncLock
    End Function

    ''' <summary>Answers the next input box with sAnswer (Nothing cancels); Asked holds what it offered.</summary>
    Private Class InputBoxAnswer
        ''' <summary>
        ''' Stays Nothing when no modal box appeared before Done. The tests rely on this with
        ''' Assert.Null to show a stored number was reused without asking.
        ''' </summary>
        Public Asked As String = Nothing
        ''' <summary>
        ''' A Windows Forms timer ticks through the message loop. The modal input box runs its own
        ''' loop, so the timer still ticks while that box blocks the caller.
        ''' </summary>
        Private WithEvents moTimer As New Timer With {.Interval = 100}
        Private msAnswer As String
        Public Sub New(sAnswer As String)
            msAnswer = sAnswer
            moTimer.Start()
        End Sub
        ''' <summary>
        ''' The timer is stopped before anything else so that it answers exactly one box. The text
        ''' the box offered is recorded. Nothing presses the form's CancelButton; any other answer
        ''' replaces the text and presses AcceptButton.
        ''' </summary>
        Private Sub moTimer_Tick(sender As Object, e As EventArgs) Handles moTimer.Tick
            For Each oForm As Form In Application.OpenForms
                Dim oText As TextBox = oForm.Controls.OfType(Of TextBox)().FirstOrDefault()
                ' Requiring Modal skips the test's non-modal windows, such as frmDialANumber,
                ' whose own TextBox would otherwise match.
                If oForm.Modal AndAlso oText IsNot Nothing Then
                    moTimer.Stop()
                    Asked = oText.Text
                    If msAnswer Is Nothing Then
                        oForm.CancelButton.PerformClick()
                    Else
                        oText.Text = msAnswer
                        oForm.AcceptButton.PerformClick()
                    End If
                    Exit For
                End If
            Next
        End Sub
        ''' <summary>
        ''' Stops an answerer that found no box, so it cannot answer a box that a later step or test
        ''' opens.
        ''' </summary>
        Public Sub Done()
            moTimer.Stop()
        End Sub
    End Class

    ''' <summary>
    ''' The answerer must exist before oDo runs, because oDo does not return until the modal box
    ''' closes. Done then makes sure an unused answerer stays quiet.
    ''' </summary>
    Private Shared Function Ask(sAnswer As String, oDo As Action) As InputBoxAnswer
        Dim oAnswer As New InputBoxAnswer(sAnswer)
        oDo()
        oAnswer.Done()
        Return oAnswer
    End Function

    ''' <summary>
    ''' Builds a frmRemote that is never shown, with one selected account row. The row holds the id
    ''' as its text, "R1", the name, sPhone at sub-item 3, and three empty sub-items.
    ''' </summary>
    Private Shared Function RemoteWithAccount(sPhone As String, Optional sID As String = "acc-test") As frmRemote
        Dim oForm As New frmRemote
        ' Mono's ListView reports its selection only once it has a handle (the shown form has one).
        Dim hAccounts As IntPtr = oForm.lstAccounts.Handle, hContacts As IntPtr = oForm.lstContacts.Handle
        With oForm.lstAccounts.Items.Add(sID)
            .SubItems.Add("R1") : .SubItems.Add("Test Account") : .SubItems.Add(sPhone) : .SubItems.Add("") : .SubItems.Add("") : .SubItems.Add("")
            .Selected = True
        End With
        Return oForm
    End Function

    ''' <summary>
    ''' The row's sub-items are counted from 0 with the id as item 0, so the cell number lands at
    ''' sub-item 5 and the extension at sub-item 10. The new row is selected.
    ''' </summary>
    Private Shared Sub AddContact(oForm As frmRemote, sCell As String, sExtension As String, Optional sID As String = "con-test")
        With oForm.lstContacts.Items.Add(sID)
            For Each s As String In {"", "Ann", "Lee", "ann@example.com", sCell, "", "", "", "", sExtension, ""}
                .SubItems.Add(s)
            Next
            .Selected = True
        End With
    End Sub

    ''' <summary>
    ''' The first click asks and stores the answer. The second click reuses the stored number
    ''' without asking, so its "x" is never used. Ask Again offers the stored 94505551234 and
    ''' replaces it with 14505551234, which LookUpNumber then returns.
    ''' </summary>
    <Fact>
    Public Sub CallAccount_AsksFirstThenReusesThenAsksAgain()
        Dim oForm As frmRemote = RemoteWithAccount("450-555-1234")
        Dim oFirst = Ask("94505551234", Sub() oForm.RcCallAccount.PerformClick())
        Dim oSecond = Ask("x", Sub() oForm.RcCallAccount.PerformClick())
        Dim oAgain = Ask("14505551234", Sub() oForm.AskAgainToolStripMenuItem2.PerformClick())
        Assert.Equal("94505551234", oFirst.Asked)
        Assert.Null(oSecond.Asked)
        Assert.Equal("94505551234", oAgain.Asked)
        Assert.Equal({"94505551234", "94505551234", "14505551234"}, Dialled())
        Assert.Equal("14505551234", LookUpNumber("450-555-1234"))
    End Sub

    ''' <summary>
    ''' The cell number is already stored, so DialUsingCell dials it without asking. The Ask Again
    ''' item still offers the stored value, and the answer 4505559999 is sent exactly as typed, with
    ''' no prefix added.
    ''' </summary>
    <Fact>
    Public Sub CallContactCell_AskAgainItemAsksEvenWhenStored()
        Dim oForm As frmRemote = RemoteWithAccount("450-555-1234")
        AddContact(oForm, "450-555-9999", "")
        AddNumberToDialAsFile("450-555-9999", "94505559999")
        Dim oCell = Ask("x", Sub() oForm.DialUsingCell.PerformClick())
        Dim oAgain = Ask("4505559999", Sub() oForm.AskAgainToolStripMenuItem.PerformClick())
        Assert.Null(oCell.Asked)
        Assert.Equal("94505559999", oAgain.Asked)
        Assert.Equal({"94505559999", "4505559999"}, Dialled())
    End Sub

    ''' <summary>
    ''' The extension is appended after three commas to the number chosen in the box ("94505551234"
    ''' &amp; ",,," &amp; "204"). Only the number without the extension is stored for the account's
    ''' phone.
    ''' </summary>
    <Fact>
    Public Sub CallAccountWithExtension_ExtensionFollowsTheDialAsEntry()
        Dim oForm As frmRemote = RemoteWithAccount("450-555-1234")
        AddContact(oForm, "", "204")
        Dim oAnswer = Ask("94505551234", Sub() oForm.DialUsingAccount.PerformClick())
        Assert.Equal("94505551234", oAnswer.Asked)
        Assert.Equal({"94505551234,,,204"}, Dialled())
        Assert.Equal("94505551234", LookUpNumber("450-555-1234"))
    End Sub

    <Fact>
    Public Sub CancelledInputBox_DialsNothingAndStoresNothing()
        Dim bSent As Boolean = True
        ' Nothing makes the answerer press Cancel. bSent starts True, so the assertion proves the
        ' call returned False.
        Ask(Nothing, Sub() bSent = DialMyNumberFromAnyWhere("Test", "450-555-0000", False, "acc-test", "NULL", False))
        Assert.False(bSent)
        Assert.Empty(Dialled())
        Assert.Equal("", LookUpNumber("450-555-0000"))
    End Sub

    <Fact>
    Public Sub DialAsFileWithNoTable_IsWrittenAnewAndKeepsTheNumber()
        ' The file has a Table element padded with 400 spaces and no rows. The test expects
        ' AddNumberToDialAsFile to write the file anew and keep the new entry.
        File.WriteAllText(gsPhoneNumberDialAsFile, "<?xml version=""1.0"" standalone=""yes""?>" & vbCrLf & "<Table>" & Space(400) & "</Table>")
        AddNumberToDialAsFile("5554000", "95554000")
        Assert.Equal("95554000", LookUpNumber("5554000"))
    End Sub

    <Fact>
    Public Sub AccountWithoutANumber_OffersNoCall()
        Dim oForm As frmRemote = RemoteWithAccount("")
        ' Calls the protected OnMouseUp through reflection as a right click at 0,0, which lets the
        ' account list prepare its menu. With an empty phone number the call item must not be
        ' available.
        oForm.lstAccounts.GetType.GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oForm.lstAccounts, {New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)})
        Assert.False(oForm.RcCallAccount.Available)
    End Sub

    <Fact>
    Public Sub DialANumber_RefusesEmptyAndDialsTyped()
        Dim oForm As New frmDialANumber
        oForm.Show()
        ' Whitespace only. After the click the Dial button must end up disabled, and nothing is
        ' sent.
        oForm.txtNumber.Text = "   "
        oForm.cmdDial.PerformClick()
        Assert.False(oForm.cmdDial.Enabled)
        oForm.txtNumber.Text = "5551000"
        Ask("95551000", Sub() oForm.cmdDial.PerformClick())
        Assert.Equal({"95551000"}, Dialled())
        oForm.Close()
    End Sub

    <Fact>
    Public Sub CallLog_ListsTheUsersCallsNewestFirst()
        AddNumberToDialAsFile("5552000", "95552000")
        AddNumberToDialAsFile("5552001", "95552001")
        DialMyNumberFromAnyWhere("First", "5552000", False, "acc-test", "NULL", False)
        ' Keeps the two calls at least a second apart, so newest-first ordering can tell them
        ' apart.
        Threading.Thread.Sleep(1100)
        DialMyNumberFromAnyWhere("Second", "5552001", False, "acc-test", "NULL", False)
        Dim oForm As New frmPhoneNumbers
        Assert.True(oForm.LoadTheForm(0))
        Assert.Equal({"Second", "First"}, oForm.lstNumbers.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        ' Selects the older "First" row. Dialing it again sends 95552000 a third time.
        oForm.lstNumbers.Items(1).Selected = True
        oForm.cmdDial.PerformClick()
        Assert.Equal({"95552000", "95552001", "95552000"}, Dialled())
        oForm.Close()
    End Sub

    <Fact>
    Public Sub SelectPhoneToDial_ListsAccountAndContactNumbersAndDialsOne()
        ' Uses the sample account that FrmRemoteTests calls Northwind Bakery. Its stored contacts
        ' fill the Select Phone list.
        Dim oForm As frmRemote = RemoteWithAccount("555-0101", "a0000000-0000-0000-0000-000000000001")
        oForm.SelectPhoneToDialToolStripMenuItem.PerformClick()
        Dim frmPhoneNumbers As frmPhoneNumbers = Application.OpenForms.OfType(Of frmPhoneNumbers).First()
        Dim oRow As ListViewItem = frmPhoneNumbers.lstNumbers.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Olivia Baker" AndAlso i.SubItems(1).Text = "Cell")
        Assert.Contains(frmPhoneNumbers.lstNumbers.Items.Cast(Of ListViewItem), Function(i) i.Text = "Northwind Bakery" AndAlso i.SubItems(2).Text = "555-0104")
        oRow.Selected = True
        Ask("95550112", Sub() frmPhoneNumbers.cmdDial.PerformClick())
        Assert.Equal({"95550112"}, Dialled())
        frmPhoneNumbers.Close()
    End Sub

    <Fact>
    Public Sub CallUsingAskAgain_DialsTheContactsAccountWithItsExtension()
        Dim oForm As frmRemote = RemoteWithAccount("555-0101", "a0000000-0000-0000-0000-000000000001")
        AddContact(oForm, "555-0112", "12", "b0000000-0000-0000-0000-000000000001")
        AddNumberToDialAsFile("555-0101", "95550101")
        ' Ask Again on a contact offers the account's stored number (95550101), not the contact's
        ' cell. The typed 15550101 is then dialed with the contact's extension 12 appended.
        Dim oAnswer = Ask("15550101", Sub() oForm.AskAgainToolStripMenuItem1.PerformClick())
        Assert.Equal("95550101", oAnswer.Asked)
        Assert.Equal({"15550101,,,12"}, Dialled())
    End Sub

    <Fact>
    Public Sub WithoutDeskPhone_StartsTheSoftPhoneWithTheNumber()
        Dim sLog As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "SugarRemote", "tools.log")
        ' The time of day makes the mark unique to this run. For example, 14:05:09 gives
        ' "args=9555140509", and Substring(5) stores "9555140509" as the DialAs number.
        Dim sMark As String = "args=9555" & Date.Now.ToString("HHmmss")
        gbUseFortinetPhone = False
        AddNumberToDialAsFile("5553000", sMark.Substring(5))
        Assert.True(DialMyNumberFromAnyWhere("Soft", "5553000", False, "acc-test", "NULL", False))
        ' Polls the log up to 100 times at 100 ms intervals, about 10 seconds, because the soft
        ' phone is started as a separate process.
        For i As Integer = 1 To 100
            If File.Exists(sLog) AndAlso File.ReadAllText(sLog).Contains("SoftPhone.exe" & vbTab & sMark) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Contains("SoftPhone.exe" & vbTab & sMark, File.ReadAllText(sLog))
        Assert.Empty(Dialled())
    End Sub

End Class
