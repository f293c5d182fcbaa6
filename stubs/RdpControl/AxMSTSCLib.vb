' Stand-in for AxMSTSCLib, the Windows Forms wrappers (AxHost) of the Microsoft RDP client ActiveX
' control (mstscax.dll): AxMsRdpClient6NotSafeForScripting (frmRDP) and
' AxMsRdpClient7NotSafeForScripting (frmRemoteDesktop). Mono cannot host ActiveX, so this is a plain
' Control with the members those forms call. Connect raises OnConnecting and opens a TCP connection
' to Server on AdvancedSettings7.RDPPort; then OnConnected, or OnDisconnected with the reason when it
' fails. Disconnect closes the connection and raises OnDisconnected. The surface shows whom it is
' connected to. No remote desktop protocol is spoken.
Imports System.ComponentModel
Imports System.Net.Sockets

Namespace AxMSTSCLib

    Public Delegate Sub IMsTscAxEvents_OnDisconnectedEventHandler(sender As Object, e As IMsTscAxEvents_OnDisconnectedEvent)
    Public Delegate Sub IMsTscAxEvents_OnFatalErrorEventHandler(sender As Object, e As IMsTscAxEvents_OnFatalErrorEvent)

    Public Class IMsTscAxEvents_OnDisconnectedEvent
        ' Reasons used here: 1 disconnected by the client, 260 host not found, 516 connection refused or timed out.
        Public discReason As Integer
        Public Sub New(discReason As Integer)
            Me.discReason = discReason
        End Sub
    End Class

    Public Class IMsTscAxEvents_OnFatalErrorEvent
        Public errorCode As Integer
        Public Sub New(errorCode As Integer)
            Me.errorCode = errorCode
        End Sub
    End Class

    Public Class AxMsRdpClient6NotSafeForScripting
        Inherits Control
        Implements ISupportInitialize

        Public Event OnConnecting As EventHandler
        Public Event OnConnected As EventHandler
        Public Event OnDisconnected As IMsTscAxEvents_OnDisconnectedEventHandler
        Public Event OnFatalError As IMsTscAxEvents_OnFatalErrorEventHandler
        Public Event OnLeaveFullScreenMode As EventHandler

        Public Property Server As String = ""
        ''' <summary>
        ''' UserName and Domain only appear in the painted text here; the real control logs on to
        ''' the server with them.
        ''' </summary>
        Public Property UserName As String = ""
        Public Property Domain As String = ""
        ''' <summary>
        ''' DesktopWidth and DesktopHeight only appear in the painted text here; the real control
        ''' asks the host for a session of that size.
        ''' </summary>
        Public Property DesktopWidth As Integer
        Public Property DesktopHeight As Integer
        ''' <summary>
        ''' OcxState is only stored in this stub and nothing reads it back, whereas AxHost applies a
        ''' saved OcxState to the ActiveX control it hosts.
        ''' </summary>
        Public Property OcxState As AxHost.State

        Private ReadOnly mOcx As New RdpClientOcx
        Private mClient As TcpClient
        Private miConnected As Short = 0
        Private mbFullScreen As Boolean = False
        Private mSavedBorder As FormBorderStyle
        Private mSavedState As FormWindowState

        Public Sub New()
            BackColor = Color.FromArgb(0, 51, 102)
            ForeColor = Color.White
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Function GetOcx() As Object
            Return mOcx
        End Function

        Public ReadOnly Property AdvancedSettings7 As MSTSCLib.IMsRdpClientAdvancedSettings6
            Get
                Return mOcx
            End Get
        End Property

        ''' <summary>0 not connected, 1 connected, 2 connecting (as the control answers).</summary>
        Public ReadOnly Property Connected As Short
            Get
                Return miConnected
            End Get
        End Property

        Public Property FullScreen As Boolean
            Get
                Return mbFullScreen
            End Get
            Set(value As Boolean)
                ' This stub makes the hosting form borderless and maximised and puts it back
                ' afterwards, and with no form it only stores the flag; the real control shows the
                ' session full screen itself, with a connection bar.
                Dim MyForm As Form = FindForm()
                If value = mbFullScreen OrElse MyForm Is Nothing Then mbFullScreen = value : Return
                mbFullScreen = value
                If value Then
                    mSavedBorder = MyForm.FormBorderStyle
                    mSavedState = MyForm.WindowState
                    MyForm.FormBorderStyle = FormBorderStyle.None
                    MyForm.WindowState = FormWindowState.Maximized
                Else
                    MyForm.FormBorderStyle = mSavedBorder
                    MyForm.WindowState = mSavedState
                    RaiseEvent OnLeaveFullScreenMode(Me, EventArgs.Empty)
                End If
                Invalidate()
            End Set
        End Property

        Public Sub Connect()
            CloseClient()
            Dim MyClient As New TcpClient()
            mClient = MyClient
            miConnected = 2
            Invalidate()
            RaiseEvent OnConnecting(Me, EventArgs.Empty)
            If Not IsHandleCreated Then CreateHandle()
            Try
                MyClient.BeginConnect(Server, mOcx.RDPPort, AddressOf ConnectDone, MyClient)
            Catch ex As Exception
                BeginInvoke(New Action(Of TcpClient, Integer)(AddressOf ConnectFinished), MyClient, ReasonOf(ex))
            End Try
        End Sub

        Public Sub Disconnect()
            If mClient Is Nothing Then Return
            CloseClient()
            RaiseEvent OnDisconnected(Me, New IMsTscAxEvents_OnDisconnectedEvent(1))
        End Sub

        Private Sub ConnectDone(ar As IAsyncResult)
            Dim MyClient As TcpClient = CType(ar.AsyncState, TcpClient)
            Dim iReason As Integer = 0
            Try
                MyClient.EndConnect(ar)
            Catch ex As Exception
                iReason = ReasonOf(ex)
            End Try
            Try
                BeginInvoke(New Action(Of TcpClient, Integer)(AddressOf ConnectFinished), MyClient, iReason)
            Catch ex As Exception
                MyClient.Close()
            End Try
        End Sub

        Private Sub ConnectFinished(MyClient As TcpClient, iReason As Integer)
            ' A later Connect or Disconnect has already replaced this attempt.
            If MyClient IsNot mClient Then MyClient.Close() : Return
            If iReason = 0 Then
                miConnected = 1
                Invalidate()
                RaiseEvent OnConnected(Me, EventArgs.Empty)
            Else
                CloseClient()
                RaiseEvent OnDisconnected(Me, New IMsTscAxEvents_OnDisconnectedEvent(iReason))
            End If
        End Sub

        Private Shared Function ReasonOf(ex As Exception) As Integer
            Dim MySocketError As SocketException = TryCast(ex, SocketException)
            If MySocketError IsNot Nothing AndAlso (MySocketError.SocketErrorCode = SocketError.HostNotFound OrElse MySocketError.SocketErrorCode = SocketError.NoData) Then Return 260
            Return 516
        End Function

        Private Sub CloseClient()
            If mClient IsNot Nothing Then mClient.Close()
            mClient = Nothing
            miConnected = 0
            Invalidate()
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            ' Leaving full screen (the real control's connection bar).
            If mbFullScreen Then FullScreen = False
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim sText As String
            Dim sWho As String = If(Domain = "", "", Domain & "\") & UserName & " @ " & Server & ":" & mOcx.RDPPort
            Select Case miConnected
                Case 1 : sText = "Connected to " & sWho
                Case 2 : sText = "Connecting to " & sWho & " ..."
                Case Else : sText = "Not connected"
            End Select
            sText &= vbNewLine & "Desktop " & DesktopWidth & " x " & DesktopHeight & If(mOcx.SmartSizing, ", smart sizing", "")
            If mOcx.RedirectDynamicDrives Then sText &= vbNewLine & "Local drives redirected"
            If mbFullScreen Then sText &= vbNewLine & "Full screen (double-click to leave)"
            Using MyFont As New Font(Font.FontFamily, 14)
                TextRenderer.DrawText(e.Graphics, sText, MyFont, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End Using
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso mClient IsNot Nothing Then mClient.Close() : mClient = Nothing
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class AxMsRdpClient7NotSafeForScripting
        Inherits AxMsRdpClient6NotSafeForScripting

        ' This stand-in has no property pages and no separate edit mode.
        Public Sub ShowPropertyPages()
        End Sub

        Public Sub InvokeEditMode()
        End Sub
    End Class

    ''' <summary>The object GetOcx() answers: the control's non-scriptable and advanced settings.</summary>
    Friend Class RdpClientOcx
        Implements MSTSCLib.IMsRdpClientNonScriptable5, MSTSCLib.IMsRdpClientAdvancedSettings6

        Private ReadOnly mDrives As New RdpDriveCollection

        ''' <summary>
        ''' The password is kept but never sent in this stub; the real control uses it to log on.
        ''' </summary>
        Public Property ClearTextPassword As String = "" Implements MSTSCLib.IMsTscNonScriptable.ClearTextPassword
        Public Property EnableCredSspSupport As Boolean Implements MSTSCLib.IMsRdpClientNonScriptable4.EnableCredSspSupport
        Public Property AllowCredentialSaving As Boolean = True Implements MSTSCLib.IMsRdpClientNonScriptable4.AllowCredentialSaving
        Public Property PromptForCredentials As Boolean Implements MSTSCLib.IMsRdpClientNonScriptable4.PromptForCredentials
        Public Property PromptForCredsOnClient As Boolean Implements MSTSCLib.IMsRdpClientNonScriptable4.PromptForCredsOnClient
        ''' <summary>
        ''' RedirectDynamicDrives and SmartSizing only add lines to the painted text here; the real
        ''' control shares newly attached drives and scales the remote desktop to fit.
        ''' </summary>
        Public Property RedirectDynamicDrives As Boolean Implements MSTSCLib.IMsRdpClientNonScriptable5.RedirectDynamicDrives
        Public Property SmartSizing As Boolean Implements MSTSCLib.IMsRdpClientAdvancedSettings6.SmartSizing
        Public Property RDPPort As Integer = 3389 Implements MSTSCLib.IMsRdpClientAdvancedSettings6.RDPPort

        Public ReadOnly Property DriveCollection As MSTSCLib.IMsRdpDriveCollection Implements MSTSCLib.IMsRdpClientNonScriptable5.DriveCollection
            Get
                Return mDrives
            End Get
        End Property
    End Class

    ''' <summary>The local drives, each to be redirected or not.</summary>
    Friend Class RdpDriveCollection
        Implements MSTSCLib.IMsRdpDriveCollection

        Private ReadOnly mDrives As New List(Of RdpDrive)

        Public Sub New()
            For Each MyDriveInfo As IO.DriveInfo In IO.DriveInfo.GetDrives()
                mDrives.Add(New RdpDrive)
            Next
        End Sub

        Public ReadOnly Property DriveCount As Integer Implements MSTSCLib.IMsRdpDriveCollection.DriveCount
            Get
                Return mDrives.Count
            End Get
        End Property

        Default Public ReadOnly Property DriveByIndex(index As Integer) As MSTSCLib.IMsRdpDrive Implements MSTSCLib.IMsRdpDriveCollection.DriveByIndex
            Get
                Return mDrives(index)
            End Get
        End Property
    End Class

    Friend Class RdpDrive
        Implements MSTSCLib.IMsRdpDrive
        ''' <summary>
        ''' Setting RedirectionState only records the flag here; no drive is shared with any
        ''' session.
        ''' </summary>
        Public Property RedirectionState As Boolean Implements MSTSCLib.IMsRdpDrive.RedirectionState
    End Class

End Namespace
