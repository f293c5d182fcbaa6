''' <summary>
''' A form that pulls one account's identifiers from a database query, fills the text boxes and a
''' search-choice combo box with them, and drives an embedded web browser to log in to a web portal
''' and open its search form. LoadTheForm is the entry point: it loads the account, shows the form,
''' and runs the login once per form instance. Navigation is made synchronous by
''' WaitForPageToComplete, which polls two values kept by the browser events: mbDocumentCompleted
''' and the browser's Tag, which holds the last completed URL.
''' </summary>
Public Class frmBellPortal

    ''' <summary>
    ''' Set only after the login wait lands on the post-login page, so later LoadTheForm calls on
    ''' the same instance skip the login.
    ''' </summary>
    Dim mbLoggedIn As Boolean = False
    Dim MakeMoveTransparent As New TransparentMoveResize_class(Me)


    Private Sub frmBellPortal_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ClearTextBoxes()
        txtCorporation.Text = ""
        txtDataNumber.Text = ""
        txtHSNumber.Text = ""
        txtLastName.Text = ""
        txtStreet.Text = ""
    End Sub

    ''' <summary>
    ''' Returns False only if an exception reaches this method; errors inside LoadAccountFromMySQL
    ''' are shown there and do not make it fail.
    ''' </summary>
    Public Function LoadTheForm(ID) As Boolean
        Try
            Me.Cursor = Cursors.WaitCursor

            ClearTextBoxes()
            LoadAccountFromMySQL(ID)
            ' After a load the combo holds only the non-blank fields, so it may be empty;
            ' selecting index 0 presets the first available search value for cmdFind.
            If cboFind.Items.Count > 0 Then
                cboFind.SelectedIndex = 0
            End If

            Me.Show()

            If mbLoggedIn Then
            Else
                ' The handler ignores sender and e, so Nothing is passed for both.
                cmdLogIn_Click(Nothing, Nothing)
            End If

            Me.Cursor = Cursors.Default
            Return True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Doubles single quotes and backslashes so the ID stays inside its quoted literal, e.g.
    ''' O'Brien becomes O''Brien; Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function EscapeSql(ByVal sValue As String) As String
        If sValue Is Nothing Then Return ""
        Return sValue.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub LoadAccountFromMySQL(ID As String)
        Dim dtMySQL As DataTable = New DataTable()

        Me.Cursor = Cursors.WaitCursor
        Try
            'get all the account information and fill the info boxes

            cboFind.Items.Clear()

            Dim sSQL As String = ""
            sSQL = sSQL & " SELECT `accounts_cstm`.`phone_data_c` AS `DataNumber` , `accounts_cstm`.`highspeed_internet_number_c` AS `HsNumber` "
            sSQL = sSQL & "     , `gr_corporations`.`name` AS `Corporation` , `accounts`.`billing_address_street` AS `StreetName` "
            ' The subquery returns at most one contact titled Owner, so LastName comes out as a
            ' single value or null.
            sSQL = sSQL & "     , (SELECT `contacts`.`last_name` AS `LastName` FROM `sugarcrm`.`accounts_contacts` LEFT JOIN `sugarcrm`.`contacts` ON (`accounts_contacts`.`contact_id` = `contacts`.`id`) WHERE (`contacts`.`title` ='Owner' AND `accounts_contacts`.`account_id` = '" & EscapeSql(ID) & "') LIMIT 1) AS `LastName` "
            sSQL = sSQL & " FROM `sugarcrm`.`accounts` "
            sSQL = sSQL & "     INNER JOIN `sugarcrm`.`accounts_cstm` ON (`accounts`.`id` = `accounts_cstm`.`id_c`) "
            sSQL = sSQL & "     LEFT JOIN `sugarcrm`.`gr_corporations_accounts_c` ON (`accounts`.`id` = `gr_corporations_accounts_c`.`gr_corporations_accountsaccounts_idb`) "
            sSQL = sSQL & "     LEFT JOIN `sugarcrm`.`gr_corporations` ON (`gr_corporations_accounts_c`.`gr_corporations_accountsgr_corporations_ida` = `gr_corporations`.`id`) "
            sSQL = sSQL & " WHERE (`accounts`.`id` = '" & EscapeSql(ID) & "'); "
            sSQL = sSQL & "  "

            dtMySQL = modREST.RESTBigGet(sSQL)

            If dtMySQL.Rows.Count > 0 Then

                ' Each row overwrites the same text boxes, so if the joins return several rows,
                ' the last row's values are the ones shown.
                For n As Integer = 0 To dtMySQL.Rows.Count - 1

                    txtCorporation.Text = dtMySQL.Rows(n)("Corporation").ToString
                    txtDataNumber.Text = dtMySQL.Rows(n)("DataNumber").ToString
                    txtHSNumber.Text = dtMySQL.Rows(n)("HsNumber").ToString
                    txtLastName.Text = dtMySQL.Rows(n)("LastName").ToString
                    txtStreet.Text = dtMySQL.Rows(n)("StreetName").ToString

                Next

                ' Runs only when a row was found, and reads the values back from the text boxes
                ' rather than from the table.
                LoadComboFromTextBoxes()

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            dtMySQL.Dispose()
            dtMySQL = Nothing
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LoadComboFromTextBoxes()

        Try

            AddToMyCombo(txtCorporation.Text, "By Corporation")
            AddToMyCombo(txtDataNumber.Text, "By Data Number")
            AddToMyCombo(txtHSNumber.Text, "By Internet Number")
            AddToMyCombo(txtLastName.Text, "By Last Name")
            AddToMyCombo(txtStreet.Text, "By Street Name")

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

    End Sub

    Private Sub AddToMyCombo(ByVal oValue As Object, ByVal sText As String)
        Try

            ' Blank, null or DBNull values are skipped so the combo lists only the searches that
            ' have something to search for.
            If IsDBNull(oValue) Then Exit Sub
            If oValue Is Nothing Then Exit Sub
            If oValue.ToString.Trim = "" Then Exit Sub


            ' The stored value is what cmdFind later writes into the portal's Query field; sText
            ' is the label paired with it.
            cboFind.Items.Add(New modControls.ComboBoxItem(CStr(oValue), sText))

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try


    End Sub


    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

        ' Tag records the completed URL so the wait loop can compare it with the page it expects.
        WebBrowser1.Tag = e.Url.ToString
        txtUrl.Text = e.Url.ToString
        mbDocumentCompleted = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shared flag: the Navigating handler clears it, DocumentCompleted sets it, and
    ''' WaitForPageToComplete polls it.
    ''' </summary>
    Dim mbDocumentCompleted As Boolean = False
    Private Sub WaitForPageToComplete(sUrlToWaitFor As String, WholeString As Boolean)
        ' If WholeString = false, Just see if the string given is contained in the current Url

        Dim dEndTime As DateTime = DateAdd(DateInterval.Second, 5, Now)
        Application.DoEvents()

        If WholeString Then

            ' Requires both an exact URL match and a completed document, so a stale Tag from an
            ' earlier page cannot end the wait once a new navigation has reset the flag.
            Do While Not (WebBrowser1.Tag = sUrlToWaitFor And mbDocumentCompleted)
                If Now > dEndTime Then Exit Sub
                Application.DoEvents()
            Loop
        Else
            Dim bFound As Boolean = False

            Do While Not (bFound And mbDocumentCompleted)
                If Now > dEndTime Then Exit Sub

                ' Once a matching URL has been seen, bFound stays True, so the loop then only
                ' waits for the completed flag.
                If InStr(Me.WebBrowser1.Tag, sUrlToWaitFor) > 0 Then
                    bFound = True
                End If
                Application.DoEvents()
            Loop

        End If

        Wait(1)
        Application.DoEvents()
    End Sub

    Private Sub cmdLogIn_Click(sender As Object, e As EventArgs) Handles cmdLogIn.Click
        Dim hElementsBtn As HtmlElementCollection

        Try
            Me.Cursor = Cursors.WaitCursor
            ' The login form must be loaded before its fields can be filled; if navigation throws,
            ' the login is skipped.
            If DoLogin() = False Then Exit Try

            Try

                WebBrowser1.Document.GetElementById("usr_name").SetAttribute("Value", txtAcountName.Text)
                WebBrowser1.Document.GetElementById("usr_password").SetAttribute("Value", txtAcountPassword.Text)
                hElementsBtn = WebBrowser1.Document.GetElementsByTagName("input")

                ' Loop to enumerate all Elements 
                For Each hElement As HtmlElement In hElementsBtn
                    ' Clicks every input whose type is submit, not only the first one.
                    If hElement.GetAttribute("type").Equals("submit") Then
                        hElement.InvokeMember("click")
                    End If
                Next 'hElement
                ' Waits for the post-login page by substring; mbLoggedIn is set only when it came.
                WaitForPageToComplete("https://www40.interaction.bell.ca/portal/template.jser", False)
                mbLoggedIn = InStr(WebBrowser1.Tag, "https://www40.interaction.bell.ca/portal/template.jser") > 0
            Catch ex As Exception

            End Try


        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub


    Private Function DoLogin() As Boolean

        Dim retVal As Boolean = False
        Try
            ' The login page address is taken from txtUrl, which DocumentCompleted also
            ' overwrites, so it holds the last page that finished loading.
            WebBrowser1.Navigate(txtUrl.Text)
            WaitForPageToComplete(txtUrl.Text, True)
            retVal = True
        Catch ex As Exception
            Debug.Print(ex.Message)
            retVal = False
        End Try

        Return retVal
    End Function


    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click

        Try
            Me.Cursor = Cursors.WaitCursor

            WebBrowser1.Navigate("https://slb2.interaction.bell.ca/portal/wholesale/gas.nsf/e11171172c9ee7bf85256c1300440815/$searchForm?SearchView")
            ' Waits for the exact search-form URL before touching its fields; errors here,
            ' including a missing Query element after a timeout, are caught without any message.
            WaitForPageToComplete("https://slb2.interaction.bell.ca/portal/wholesale/gas.nsf/e11171172c9ee7bf85256c1300440815/$searchForm?SearchView", True)

            If cboFind.SelectedIndex >= 0 Then
                ' Fills the search box with the selected value but does not submit the form.
                WebBrowser1.Document.GetElementById("Query").SetAttribute("Value", cboFind.SelectedItem.Value)
            End If
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub WebBrowser1_Navigating(sender As Object, e As WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating
        ' Reset here so a wait started after this navigation cannot succeed on the previous page's
        ' completion.
        mbDocumentCompleted = False
        Me.Cursor = Cursors.WaitCursor
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        ' Only hides the info panel; cmdInfo shows it again.
        Me.GroupBoxInfo.Visible = False
    End Sub

    Private Sub cmdInfo_Click(sender As Object, e As EventArgs) Handles cmdInfo.Click
        Me.GroupBoxInfo.Visible = True
    End Sub
End Class
