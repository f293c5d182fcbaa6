Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class frmUDP
    Dim msLastMessage As String = ""
    Private Sub frmUDP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Show()

        Timer1.Enabled = True
    End Sub

    Private Sub NewWait()
        ' Binds UDP port 55001 anew for each wait and releases it after one datagram.
        Dim udpClient As UdpClient = Nothing
        Dim remoteEndPoint As IPEndPoint = New IPEndPoint(IPAddress.Any, 0)

        Try
            udpClient = New UdpClient(55001)
            ' Wait for incoming data
            Dim receivedData() As Byte = udpClient.Receive(remoteEndPoint)

            ' Convert the byte array to a string
            Dim receivedMessage As String = Encoding.ASCII.GetString(receivedData)

            msLastMessage = receivedMessage
            ' Close the UdpClient
            udpClient.Close()
            udpClient = Nothing


        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Refresh()




        ' Stopped first so no second tick starts while DoEvents below dispatches messages.
        Timer1.Enabled = False

        ' A background thread, so a wait still blocked in Receive does not keep the program open.
        Dim t As New Threading.Thread(AddressOf NewWait) With {.IsBackground = True}
        t.Start()

        ' Receive blocks until one datagram arrives; pumping messages keeps the window painting
        ' meanwhile. Closing the window ends the wait.
        While t.IsAlive And Not IsDisposed
            My.Application.DoEvents()
        End While

        If msLastMessage <> "" And Not IsDisposed Then

            txtMessage.Text = msLastMessage
            Dim tempArray() As String
            ' Text before the first "=" picks the case, matched upper-case: "account=5" gives
            ' ACCOUNT.
            tempArray = msLastMessage.Split(New Char() {"="c})
            Dim tdFirstPart As String = tempArray(0)

            Select Case tdFirstPart.ToUpper

                Case "ACCOUNT"




                Case "CONTACT"





            End Select
        End If

        Timer1.Enabled = Not IsDisposed

    End Sub
End Class
