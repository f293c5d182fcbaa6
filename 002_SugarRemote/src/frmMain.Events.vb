Imports System.Deployment
Imports System.Deployment.Application
Imports System.Net.Mail
Imports AxMSTSCLib
Imports vb = Microsoft.VisualBasic
Imports CandyWrapper
Imports System.Threading
Imports System.Web

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' This function is called when user clicks on header to sort by that column.
    Private Sub SortMyListView(ByVal MyListView As ListView, ByVal e As System.Windows.Forms.ColumnClickEventArgs, ByRef SortColumn As Integer)

        ' A click on a column other than the one in SortColumn always starts at ascending order.
        ' SortColumn is passed ByRef so the caller's own variable records the new column, and the
        ' next click on it is then seen as a repeat.
        If e.Column <> SortColumn Then

            SortColumn = e.Column
            MyListView.Sorting = SortOrder.Ascending

        Else

            ' A repeat click on the same column flips the direction. Any state other than
            ' Ascending, including None, becomes Ascending.
            If MyListView.Sorting = SortOrder.Ascending Then
                MyListView.Sorting = SortOrder.Descending
            Else
                MyListView.Sorting = SortOrder.Ascending
            End If
        End If

        MyListView.Sort()
        ' The comparer gets the clicked column and the direction chosen above. In Windows Forms,
        ' assigning ListViewItemSorter re-sorts the items, so the list ends up ordered by this
        ' comparer. Each click builds a fresh comparer, and no old one is kept.
        MyListView.ListViewItemSorter = New ListViewItemComparer(e.Column, MyListView.Sorting)

    End Sub

    ''' <summary>
    ''' Stays Nothing until frmMain_Load binds the port; FormClosing checks for Nothing before
    ''' closing it.
    ''' </summary>
    Private moUdpClient As System.Net.Sockets.UdpClient = Nothing

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.Text = Me.Text & ", v." & My.Application.Info.Version.ToString
            SetListColumns(lstAccounts, "ID", "Reference", "Name", "Phone", "IP", "AnyDesk", "RustDesk")
            ' mnuCopyField_Click and the other contact menu items read subitems by position, so
            ' they depend on this column order.
            SetListColumns(lstContacts, "ID", "Title", "First", "Last", "Email", "Phone", "IP", "User", "Anydesk", "RustDesk", "Ext", "Password", "Email User", "Email Password", "Notes")
            ' The twelve columns that LoadHistoryOrFavoritesList fills.
            SetListColumns(lstConnectionHistory, "#", "Account ID", "Contact ID", "Type", "Protocol #", "Protocol", "Ref", "Account", "First", "Last", "Date", "User")
            lblNewVersionWarning.Visible = False
            lblNewVersionSeperator.Visible = False
            LoadHistoryOrFavoritesList(lstConnectionHistory)
            ' Both timers are started before the UDP bind, so a failed bind still leaves them
            ' running.
            TimerNewVersionCheck.Enabled = True
            TimerProtocol.Enabled = True
            ' Remote commands arrive as datagrams on giUdpPort; if the port is taken, the timer stays off.
            moUdpClient = New System.Net.Sockets.UdpClient(giUdpPort)
            TimerRemoteCommand.Enabled = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmMain_Load", ex.Message, Erl())
        End Try
    End Sub

    Private Sub SetListColumns(ByVal MyList As ListView, ByVal ParamArray sColumns() As String)
        ' Columns appear only in Details view; clearing first means a repeat call replaces the
        ' columns instead of adding to them, and each new column is 80 pixels wide.
        MyList.View = View.Details
        MyList.FullRowSelect = True
        MyList.Columns.Clear()
        For Each sColumn As String In sColumns
            MyList.Columns.Add(sColumn, 80)
        Next
    End Sub

    ''' <summary>
    ''' This handles both Shown and Activated, so SetActiveScreen runs each time the form gets
    ''' focus.
    ''' </summary>
    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown, Me.Activated
        SetActiveScreen(Me)
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Closing the client frees giUdpPort for the next instance.
            If moUdpClient IsNot Nothing Then moUdpClient.Close()
            Me.Dispose()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmMain_FormClosing", ex.Message, Erl())
        End Try
    End Sub

    Private Sub TimerNewVersionCheck_Tick(sender As Object, e As EventArgs) Handles TimerNewVersionCheck.Tick
        Try
            ' The counter counts ticks; after it reaches zero it is set back to 60, so the version
            ' check runs once every 60 ticks.
            miNewVersionCheck = miNewVersionCheck - 1
            If miNewVersionCheck > 0 Then Exit Sub
            miNewVersionCheck = 60
            Dim sLatestVersion As String = ""
            ' The warning label and its separator are shown or hidden together, following the
            ' result of each check.
            lblNewVersionWarning.Visible = ThereIsNewVersion(sLatestVersion)
            lblNewVersionSeperator.Visible = lblNewVersionWarning.Visible
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TimerNewVersionCheck_Tick", ex.Message, Erl())
        End Try
    End Sub

    Private Sub lblNewVersionWarning_Click(sender As Object, e As EventArgs) Handles lblNewVersionWarning.Click
        ' ThereIsNewVersion set gsNewVersionToDownload.
        DownloadMyFile(gsNewVersionToDownload, My.Computer.FileSystem.SpecialDirectories.Temp & "\SugarRemote_Install.exe", True)
    End Sub

    Private Sub TimerProtocol_Tick(sender As Object, e As EventArgs) Handles TimerProtocol.Tick
        WhatProtocolIsSelected()
        ' The label shows the name for mSelectedProtocol as it stands after WhatProtocolIsSelected
        ' has run on this tick.
        lblProtocol.Text = NameOfProtocol(mSelectedProtocol)
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        CheckBoxToGreen(sender)
    End Sub

    Private Sub TimerRemoteCommand_Tick(sender As Object, e As EventArgs) Handles TimerRemoteCommand.Tick
        Try
            ' One datagram a tick, e.g. "ACCOUNT=<id>" or "CONTACT=<id>"; the record loads in frmRemote.
            If moUdpClient.Available = 0 Then Exit Sub
            RemoteCommandActive.Visible = True
            ' Receive fills this endpoint with the sender's address.
            Dim oRemoteEndPoint As New System.Net.IPEndPoint(System.Net.IPAddress.Any, 0)
            msLastUdpMessage = System.Text.Encoding.ASCII.GetString(moUdpClient.Receive(oRemoteEndPoint))
            Dim sParts() As String = msLastUdpMessage.Split("="c)
            ' The keyword is trimmed and upper-cased, so "account=..." also works; an unknown
            ' keyword is ignored, and a message without "=" fails at sParts(1) and is written to
            ' the error log.
            Select Case sParts(0).Trim.ToUpper
                Case "ACCOUNT"
                    If frmRemote.LoadList_Accounts(sParts(1).Trim, True) Then frmRemote.LoadSelectedRecord(frmRemote.lstAccounts)
                Case "CONTACT"
                    ' A contact ID is first turned into its account ID, so that the account's
                    ' contacts are listed before the contact is selected.
                    If frmRemote.LoadList_Contacts(AccountIDFromContactID(sParts(1).Trim), sParts(1).Trim, True) Then frmRemote.LoadSelectedRecord(frmRemote.lstContacts)
            End Select
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TimerRemoteCommand_Tick", ex.Message, Erl())
        Finally
            RemoteCommandActive.Visible = False
        End Try
    End Sub

    Private Sub RunToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RunToolStripMenuItem.Click
        Try
            ' The right-clicked tool button starts its program as frmRemote's External Apps item does.
            Select Case rcRemoteButtons.SourceControl.Name
                Case "rdRemoteDesktop" : frmRemote.RemoteDesktopToolStripMenuItem.PerformClick()
                Case "rdGrEsxi" : frmRemote.GREsxiToolStripMenuItem.PerformClick()
                Case "rdAmmyy" : frmRemote.FileZillaToolStripMenuItem.PerformClick()
                Case "rdWebBrowser" : frmRemote.WebBrowserToolStripMenuItem.PerformClick()
                Case "rdTeamViewer" : frmRemote.TeamViewerToolStripMenuItem.PerformClick()
                Case "rdPutty" : frmRemote.PuttyToolStripMenuItem.PerformClick()
                Case "rdvSphere" : frmRemote.VSphereToolStripMenuItem.PerformClick()
                Case "rdWinbox" : frmRemote.WinboxToolStripMenuItem.PerformClick()
                Case "rdAnyDesk" : frmRemote.AnyDeskToolStripMenuItem1.PerformClick()
                Case "rbRustDesk" : frmRemote.RustDeskToolStripMenuItem.PerformClick()
            End Select
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RunToolStripMenuItem_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub ShowErrorLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowErrorLogToolStripMenuItem.Click
        Try
            ' Process.Start opens the log with the program Windows links to .txt files; if the
            ' file does not exist, the exception is logged.
            System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\ErrorLog.txt")
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ShowErrorLogToolStripMenuItem_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub CreateDesktopIconautoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateDesktopIconautoToolStripMenuItem.Click
        ' The shortcut starts this exe with the current user name and user ID as " UserName=...
        ' UserID=..." arguments.
        CreateDesktopShortcut(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe", " UserName=" & gsSugarUserName & " UserID=" & gsUserID, My.Application.Info.AssemblyName & " Auto")
    End Sub

    Private Sub DialANumberToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DialANumberToolStripMenuItem.Click
        frmDialANumber.ShowDialog(Me)
    End Sub

    Private Sub cmdSaveLmiAccountInfo_Click(sender As Object, e As EventArgs) Handles cmdSaveLmiAccountInfo.Click
        Try
            If lstAccounts.SelectedItems.Count > 0 Then
                ' The first selected item's Text is the account ID column.
                UpdateLogMeInAccountInfo(lstAccounts.SelectedItems(0).Text, txtAccountUser.Text, txtAccountPassword.Text)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdSaveLmiAccountInfo_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub lblAccountPassword_DoubleClick(sender As Object, e As EventArgs) Handles lblAccountPassword.DoubleClick
        ShowOrHidePassword(txtAccountPassword)
    End Sub

    Private Sub mnuCopyFullName_Click(sender As Object, e As EventArgs) Handles mnuCopyFullName.Click
        Try
            If lstContacts.SelectedItems.Count > 0 Then
                ' SubItems 2 and 3 are First and Last; Trim removes the space when either one is
                ' empty.
                Clipboard.SetText((lstContacts.SelectedItems(0).SubItems(2).Text & " " & lstContacts.SelectedItems(0).SubItems(3).Text).Trim())
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "mnuCopyFullName_Click", ex.Message, Erl())
        End Try
    End Sub

    Private Sub mnuCopyField_Click(sender As Object, e As EventArgs) Handles mnuCopyPhoneNumber.Click, mnuCopyAnyDeskID.Click, mnuCopyIpAddress.Click, mnuCopyEmailAddress.Click, mnuCopyEmailUserName.Click, mnuCopyEmailPassword.Click, mnuCopyUserName.Click, mnuCopyUserPassword.Click, mnuCopyNotes.Click
        ' Each item copies its column of the selected contact, in lstContacts' column order (frmMain_Load).
        Dim oColumns() As Object = {Nothing, Nothing, Nothing, Nothing, mnuCopyEmailAddress, mnuCopyPhoneNumber, mnuCopyIpAddress, mnuCopyUserName, mnuCopyAnyDeskID, Nothing, Nothing, mnuCopyUserPassword, mnuCopyEmailUserName, mnuCopyEmailPassword, mnuCopyNotes}
        ' The sender's position in oColumns is the column copied; for example, mnuCopyEmailAddress
        ' is at index 4, which is the Email column. Every handled item is in the array, so the
        ' index is never -1.
        If lstContacts.SelectedItems.Count > 0 Then CopyListViewItemToClipBoard(lstContacts.SelectedItems(0), Array.IndexOf(oColumns, sender))
    End Sub

    Private Sub AsTABDelemitedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsTABDelemitedToolStripMenuItem.Click
        CopyListViewToClipBoard(lstContacts)
    End Sub

    Private Sub mnuEmailThisContact_Click(sender As Object, e As EventArgs) Handles mnuEmailThisContact.Click
        Try
            If lstContacts.SelectedItems.Count > 0 Then
                ' SubItems 4 is the Email column, which is opened as a mailto link in the default
                ' mail program.
                System.Diagnostics.Process.Start(String.Format("mailto:{0}", lstContacts.SelectedItems(0).SubItems(4).Text))
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "mnuEmailThisContact_Click", ex.Message, Erl())
        End Try
    End Sub

End Class
