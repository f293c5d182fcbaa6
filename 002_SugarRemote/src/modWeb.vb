''' <summary>
''' Scripts a WinForms WebBrowser by polling while pumping messages. One function waits for the
''' browser's Tag to hold an expected address, another waits for an element id to appear, and
''' another clicks the first element whose text matches. The waits read Tag, not Url, so the
''' caller's navigation handling must store the address there. Each wait gives up after a number of
''' seconds and returns False.
''' </summary>
Module modWeb
    Private msModuleName As String = "modWeb"

    ''' <summary>
    ''' With WholeString, Tag must equal the address exactly; otherwise a case-insensitive substring
    ''' is enough. A timeout returns False, and after a match the function pauses another two
    ''' seconds through Wait before returning True. If Tag is Nothing in substring mode, the
    ''' exception is caught and the result is False.
    ''' </summary>
    Public Function WaitForPageToComplete(ByRef MyBrowser As WebBrowser, ByVal sUrlToWaitFor As String, ByVal WholeString As Boolean, Optional ByVal iSecondsToWait As Integer = 10) As Boolean
        WaitForPageToComplete = False
        Try
            Dim tStartTime As DateTime = Now
            Windows.Forms.Application.DoEvents()

            If WholeString Then
                While MyBrowser.Tag <> sUrlToWaitFor
                    Windows.Forms.Application.DoEvents()
                    If DateDiff(DateInterval.Second, tStartTime, Now) > iSecondsToWait Then Return False
                End While

            Else
                While MyBrowser.Tag.ToString.ToUpper.Contains(sUrlToWaitFor.ToUpper) = False
                    Windows.Forms.Application.DoEvents()
                    If DateDiff(DateInterval.Second, tStartTime, Now) > iSecondsToWait Then Return False
                End While

            End If

            WaitForPageToComplete = True
            Wait(2)
            Windows.Forms.Application.DoEvents()

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Checks once per Wait(1) and gives up after more than 10 whole seconds, so roughly ten checks
    ''' are made.
    ''' </summary>
    Public Function WaitToSeeControlOnPage(ByRef MyBrowser As WebBrowser, ByVal sNameOfControl As String) As Boolean
        Dim tStartTime As DateTime = Now
        WaitToSeeControlOnPage = False
        Application.DoEvents()
        Dim MyFlag As Boolean = False

        While MyFlag = False
            Wait(1)
            If DateDiff(DateInterval.Second, tStartTime, Now) > 10 Then
                Return False
            End If
            If MyControlExists(MyBrowser, sNameOfControl) Then
                Return True
            End If
            Application.DoEvents()
        End While
    End Function

    Public Function MyControlExists(ByRef MyWebBrowser As WebBrowser, ByVal sControlName As String) As Boolean
        Try
            ' GetElementById returns Nothing for a missing id, so reading Id throws. That
            ' exception, like one from a missing document, is reported as not found.
            Dim MyTestName As Object = MyWebBrowser.Document.GetElementById(sControlName).Id
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Walks every element in the document, testing each one's full InnerText against the link
    ''' text, then searches its children through FinMySubItem. Only the first match is clicked.
    ''' </summary>
    Public Function ClickMyLink(MyWebBrowser As WebBrowser, TextOnLink As String) As Boolean
        ClickMyLink = False
        Try
            Dim ElementsOnPage As HtmlElementCollection = MyWebBrowser.Document.All
            For Each oneElement As HtmlElement In ElementsOnPage
                Debug.Print("ID: " & oneElement.Id & ", Text: " & oneElement.InnerHtml)
                If oneElement.InnerText = TextOnLink Then
                    oneElement.InvokeMember("click")
                    ClickMyLink = True
                    Exit For
                Else
                    If FinMySubItem(oneElement, TextOnLink) Then
                        ClickMyLink = True
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Depth-first recursion over child elements: a child is tested before its own children, and
    ''' the search stops at the first click.
    ''' </summary>
    Public Function FinMySubItem(ElementsOnPage As HtmlElement, TextOnLink As String) As Boolean
        FinMySubItem = False
        Try

            For Each oneElement As HtmlElement In ElementsOnPage.Children
                Debug.Print("ID: " & oneElement.Id & ", Text: " & oneElement.InnerHtml)
                If oneElement.InnerText = TextOnLink Then
                    oneElement.InvokeMember("click")
                    FinMySubItem = True
                    Exit For
                Else
                    If FinMySubItem(oneElement, TextOnLink) Then
                        FinMySubItem = True
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return False
        End Try
    End Function

End Module
