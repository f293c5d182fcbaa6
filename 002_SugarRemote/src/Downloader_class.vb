''' <summary>
''' Downloads one file from a URL with a WebClient and reports progress and status on controls the
''' caller passes in as late-bound Objects. The constructor does all the work: it may delete the
''' target, checks the URL with a HEAD request, starts an asynchronous download, then pumps messages
''' in one-second steps until the completed handler sets the done flag. While that loop spins, the
''' progress and completed handlers update the controls, and they share the done and failed flags
''' with the constructor. Only a download that finished without error can then be launched.
''' </summary>
Public Class Downloader_class
    Private msModuleName As String = "Downloader_class"
    Private WithEvents wc As New Net.WebClient
    Private moProgressbar As Object
    Private moStatusLabel As Object
    Private mbDownloadDone As Boolean = False
    Private mbDownloadFailed As Boolean = False
#Disable Warning IDE1006 ' Benennungsstile
    ''' <summary>
    ''' Spins on DoEvents instead of sleeping, so the form's messages and the WebClient events keep
    ''' being handled; Wait(1) returns after 1000 ms.
    ''' </summary>
    Private Sub Wait(WaitInSeconds As Integer)
#Enable Warning IDE1006 ' Benennungsstile
        Try

            Dim myTimer As New Stopwatch
            myTimer.Start()
            Do While myTimer.ElapsedMilliseconds < WaitInSeconds * 1000
                Application.DoEvents()
            Loop
            myTimer.Stop()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Each call repaints the label and then blocks for about one second, so every status change
    ''' costs a second; passing no colour resets the background to SystemColors.Control.
    ''' </summary>
    Private Function SetStatus(sText As String, Optional cBackColor As Color = Nothing) As Boolean
        Dim bRet As Boolean = False
        Try
            moStatusLabel.Text = sText
            If cBackColor = Nothing Then
                moStatusLabel.BackColor = SystemColors.Control
            Else
                moStatusLabel.BackColor = cBackColor
            End If
            moStatusLabel.Invalidate()

            Wait(1)
            bRet = True
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "SetStatus", ex.Message, Erl)
        End Try
        Return bRet
    End Function

    ''' <summary>
    ''' The controls are used late-bound, so they must expose Visible, Value, Text, BackColor and
    ''' Invalidate. Errors are logged, not thrown, so the label is the only sign of the outcome.
    ''' </summary>
    Public Sub New(sSourceURL As String, sTarget As String, ByRef oProgressBar As Object, ByRef oStatusLabel As Object, Optional DeleteTargetBefore As Boolean = True, Optional RunTargetAfter As Boolean = False, Optional WaitForRun As Boolean = False)

        Try

            ' Download File
            moProgressbar = oProgressBar
            moStatusLabel = oStatusLabel

            ' If Target exists, delete it     
            If DeleteTargetBefore Then
                If System.IO.File.Exists(sTarget) Then
                    SetStatus("Deleting " & sTarget & "...", System.Drawing.Color.Yellow)
                    System.IO.File.Delete(sTarget)
                End If
            End If

            ' Download 
            SetStatus("Downloading...", System.Drawing.Color.Yellow)
            ' Building the Uri first makes a malformed URL throw here, so it is logged before any
            ' request goes out.
            Dim uri As New System.Uri(sSourceURL)
            If URLExists(sSourceURL) = True Then
10:             wc.DownloadFileAsync(uri, sTarget)
            Else
                ' No download starts, and the pink label is left as the result.
                SetStatus("Cannot Reach URL.", System.Drawing.Color.LightPink)
                Exit Sub
            End If

            ' The completed event can come after IsBusy clears, so its result is waited for too.
            While (wc IsNot Nothing And wc.IsBusy = True) Or Not mbDownloadDone
11:             Wait(1)
            End While
            ' A failed download is not run; its status stays on the label.
            If mbDownloadFailed Then Exit Sub
12:         If RunTargetAfter = True Then
                SetStatus("Running Download...", System.Drawing.Color.Yellow)
                ' A path with a drive part, such as C:\x.exe, goes to RunMyProcess, which receives
                ' WaitForRun; any other target goes to Process.Start.
                If sTarget.Contains(":\") Then
                    RunMyProcess(sTarget, "", WaitForRun, "")
                Else
                    Process.Start(sTarget)
                End If
            End If

            ' Reached only after the completion event reported no error.
            SetStatus("Download Done.")

        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "New", ex.Message, Erl)
        Finally
        End Try
    End Sub
    Private Sub wc_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles wc.DownloadProgressChanged
        Try
            ' The bar is hidden at 0 and 100 percent; for example, 45 shows the bar at 45, and 100
            ' hides it and sets it to 0.
            If e.ProgressPercentage > 0 And e.ProgressPercentage < 100 Then
                moProgressbar.Visible = True
                moProgressbar.Value = e.ProgressPercentage
            Else
                moProgressbar.Visible = False
                moProgressbar.Value = 0
            End If
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "wc_DownloadProgressChanged", ex.Message, Erl)
        End Try
    End Sub

    Private Sub wc_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles wc.DownloadFileCompleted
        ' The flags are set before the Try, so the constructor's wait loop ends even if updating
        ' the controls throws.
        mbDownloadFailed = e.Error IsNot Nothing
        mbDownloadDone = True
        Try
            moProgressbar.Visible = False
            moProgressbar.Value = 0
            If mbDownloadFailed Then
                SetStatus("Download Failed: " & e.Error.Message, System.Drawing.Color.LightPink)
                Exit Sub
            End If
            SetStatus("Download Complete.")
            Me.Finalize()
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "wc_DownloadFileCompleted", ex.Message, Erl)
        End Try

    End Sub
    ''' <summary>
    ''' Any exception from the HEAD request, such as an error status or an unreachable host, gives
    ''' False.
    ''' </summary>
    Private Function URLExists(url As String) As Boolean

        Dim request As System.Net.WebRequest
        Dim response As Net.HttpWebResponse
        request = Net.WebRequest.Create(url)
        request.Method = "HEAD"

        Try
            response = request.GetResponse()
            ' Closed at once, so the connection goes back to the pool for the download itself.
            Dim sStatus As String = response.StatusCode.ToString
            response.Close()
            ' The status is compared by enum name: 200 gives "OK" and True, while 204 gives
            ' "NoContent" and False.
            Select Case sStatus
                Case "OK"
                    Return True
                Case Else
                    Return False
            End Select

        Catch
            Return False
        End Try
    End Function
End Class
