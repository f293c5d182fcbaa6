' Holds the form's column-index enums and a set of small event handlers: sorting lists on a header
' click, menu actions that start Firefox, a dial dialog or a self-update download, a blinking
' label, and a countdown that runs a REST check. The ListCol enums act as subitem indexes, so
' their order must match the column order of the matching ListViews. The countdown value
' miSecondsToCheck is shared by the timer tick and the label click, which shortens the wait.
Imports SugarRemote.modSugar
Imports SugarRemote.modProgram
Imports System.IO
Imports System.Threading
Imports SugarRemote.modErrorHandling
Imports System.Data.SqlClient
Imports AxMSTSCLib
Imports System.Runtime.Remoting.Messaging
Imports System.Security.Cryptography
Imports System.Net.Sockets
Imports SugarRemote.modDataInAndOut


Partial Public Class frmRemote
    Inherits System.Windows.Forms.Form

#Region "Enums"
    ''' <summary>
    ''' Members take values from 0 upward in declaration order and are used as SubItems indexes, so
    ''' reordering list columns means reordering these members too.
    ''' </summary>
    Private Enum ListCol_History
        ID
        AccountID
        ContactID
        AccountOrContact
        AccountName
        ContactName
        Using_e
        LastConnected
    End Enum

    Private Enum ListCol_Account
        ID
        Reference
        Name
        Phone
        IP
        AnyDesk
        RustDesk
    End Enum

    Private Enum ListCol_Contact
        ID
        Title
        FirstName
        LastName
        Email
        Phone
        IP
        UserName
        Anydesk
        RustDesk
        Extension
        UserPassword
    End Enum

    ''' <summary>
    ''' Members are numbered 0 to 12 in declaration order, with None as 12.
    ''' </summary>
    Private Enum Remote_Using
        Remote_Desktop
        Winbox
        FileZilla_FTP
        Team_Viewer
        GR_Esxi
        uVNC
        Web_Browser
        vSphere
        AnyDesk
        GR_Mikro
        Putty
        RustDesk
        None
    End Enum

    Private Enum SearchEnum
        Account
        Contact
        Reference
    End Enum

#End Region

    Private Sub chkAccIP_CheckedChanged(sender As Object, e As EventArgs) Handles chkAccIP.CheckedChanged
        Try
            Dim lsProgram As String
            Dim lbRDP As Boolean = False

            lsProgram = cboUsing.Text

            ' Only "RemoteDesktop" sets lbRDP; every other listed name, and any unlisted text,
            ' leaves it False, so the address box is changed only for Remote Desktop.
            Select Case lsProgram
                Case "AnyDesk"
                Case "FileZilla"
                Case "GREsxi"
                Case "GRMikro"
                Case "None"
                Case "Putty"
                Case "RemoteDesktop"
                    lbRDP = True
                Case "RustDesk"

                Case "TeamViewer"
                Case "uVNC"
                Case "vSphere"
                Case "WebBrowser"
                Case "Winbox"
            End Select

            If lbRDP Then
                ' When the box is ticked and the current target is a contact, the address comes
                ' from the selected account's IP column; otherwise it comes from the selected
                ' contact's IP. Both branches read SelectedItems.Item(0), so with nothing selected
                ' the exception goes to the Catch and is logged.
                If chkAccIP.Checked And moRemote_Structure.AccountOfContact = AccountOfContact_e.Contact Then
                    txtAddress.Text = lstAccounts.SelectedItems.Item(0).SubItems(ListCol_Account.IP).Text
                Else
                    txtAddress.Text = lstContacts.SelectedItems.Item(0).SubItems(ListCol_Contact.IP).Text
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "chkAccIP_CheckedChanged", ex.Message, Erl)
        End Try

    End Sub

    Private Sub lstContacts_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstContacts.ColumnClick
        SortMyListViewByColumn(lstContacts, e.Column, False)
    End Sub

    Private Sub lstHistory_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstHistory.ColumnClick
        SortMyListViewByColumn(lstHistory, e.Column, False)
    End Sub


    Private Sub lstLastConnected_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstLastConnected.SelectedIndexChanged

    End Sub

    Private Sub lstLastConnected_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstLastConnected.ColumnClick
        SortMyListViewByColumn(lstLastConnected, e.Column, False)
    End Sub

    Private Sub cmdHistoryRefresh_Click(sender As Object, e As EventArgs) Handles cmdHistoryRefresh.Click
        ' The first argument is True only when the combo reads exactly "All"; CInt needs
        ' cboHistory_Last to hold a whole number.
        LoadHistoryList(lstHistory, cboHistory_Show.Text = "All", CInt(cboHistory_Last.Text))
    End Sub

    Private Sub DialAPhoneNumberToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DialAPhoneNumberToolStripMenuItem.Click
        frmDialANumber.ShowDialog(Me)
    End Sub

    Private Sub FireFoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FireFoxToolStripMenuItem.Click
        Try
            Dim lsFirefox As String

            lsFirefox = AppPathFromRegistry("Firefox.exe", "")
            ' Checking the path with File.Exists before Shell means an empty or stale registry
            ' result shows a message instead of an error.
            If File.Exists(lsFirefox) Then
                Shell(lsFirefox, AppWinStyle.NormalFocus)
            Else
                MsgBox("Cannot find FireFox")
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "FireFoxToolStripMenuItem_Click", ex.Message, Erl)
        End Try
    End Sub

    Private Sub UpdateSugarRemoteToLatestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateSugarRemoteToLatestToolStripMenuItem.Click
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim lsURL As String
            Dim lsSaveTo As String

            lsURL = "http" & IIf(gbWebServiceSecure, "s", "") & "://" & gsWebService & "/zips/SugarRemote/SugarRemote_Install.exe"
            lsSaveTo = My.Computer.FileSystem.SpecialDirectories.Temp & "\SugarRemote_Install.exe"

            Dim loDownloader As Downloader_class
            ' The downloader is given the form's progress bar and status label, and the form
            ' closes straight after it is constructed.
            loDownloader = New Downloader_class(lsURL, lsSaveTo, ProgressBar1, lblStatus, True, True, False)
            loDownloader = Nothing
            Me.Close()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "UpdateSugarRemoteToLatestToolStripMenuItem_Click", ex.Message, Erl)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub TimerSecondarySite_Tick(sender As Object, e As EventArgs) Handles TimerSecondarySite.Tick
        If lblSecondarySite.Visible Then
            ' Each tick swaps between the system control color and blue, so each color holds for
            ' one timer interval; nothing changes while the label is hidden.
            If lblSecondarySite.BackColor = SystemColors.Control Then
                lblSecondarySite.BackColor = Color.Blue
            Else
                lblSecondarySite.BackColor = SystemColors.Control
            End If
        End If
    End Sub

    Private Sub TimerRestCheck_Tick(sender As Object, e As EventArgs) Handles TimerRestCheck.Tick
        Try
            Dim lbOK As Boolean

            If gbUserIsLoggedIn Then

                ' One tick takes one off the count, and the label shows what remains.
                miSecondsToCheck = miSecondsToCheck - 1
                lblSecondsToCheck.Text = miSecondsToCheck

                If miSecondsToCheck <= 0 Then

                    TimerRestCheck.Enabled = False 'don't allow to run an update

                    ' If RESTCheck returns False the timer stays disabled, so the countdown stops
                    ' until something else turns it back on.
                    lbOK = RESTCheck()

                    If lbOK Then
                        ' The count restarts at 60 ticks before the next check.
                        miSecondsToCheck = 60
                        TimerRestCheck.Enabled = True
                    End If


                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TimerRestCheck_Tick", ex.Message, Erl)
        End Try
    End Sub

    Private Sub lblSecondsToCheck_Click(sender As Object, e As EventArgs) Handles lblSecondsToCheck.Click
        ' Setting 3 makes the check run on the third following tick, provided the user is logged
        ' in and the timer is enabled.
        miSecondsToCheck = 3
    End Sub
End Class
