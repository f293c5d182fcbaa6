' Account editor, contact editor and miscellaneous entries (issue 6), driven through their controls
' against the stand-in REST server and database.
Public Class AccountContactMiscTests

    ''' <summary>
    ''' xUnit builds a fresh instance for each test, so UseStandIns runs before every one of them.
    ''' </summary>
    Public Sub New()
        UseStandIns()
    End Sub

    ' An account of the sample data that has a corporation and miscellaneous entries.
    Private Shared Function SampleAccountID() As String
        ' The inner join keeps only accounts that also have a corporation link, so the editor test
        ' has a company to compare; LIMIT 1 takes whichever matching row comes first.
        Return Scalar("SELECT r.gr_miscellaneous_accountsaccounts_ida FROM gr_miscellaneous_accounts_c r " &
                      "INNER JOIN gr_corporations_accounts_c c ON c.gr_corporations_accountsaccounts_idb = r.gr_miscellaneous_accountsaccounts_ida " &
                      "WHERE r.deleted = 0 LIMIT 1")
    End Function

    Private Shared Function OpenAccount(ByVal sAccountID As String) As frmEditSugarAccount
        ' gbEditModally is shared state; fixing it to False here means each test opens the account
        ' editor the same way, whatever an earlier test left in it.
        gbEditModally = False
        Dim f As New frmEditSugarAccount
        f.LoadTheForm(sAccountID, Nothing)
        Return f
    End Function

    <Fact>
    Public Sub EditAccount_ShowsCompanyContactsAndMisc_SearchesMisc_ShowsPasswords()
        Dim sAccountID As String = SampleAccountID()
        Dim f As frmEditSugarAccount = OpenAccount(sAccountID)
        Try
            Assert.True(f.cboCompany.Items.Count > 0)
            ' The combo's text must be the corporation linked to this account through
            ' gr_corporations_accounts_c, not just any item of its list.
            Assert.Equal(Scalar("SELECT g.name FROM gr_corporations g INNER JOIN gr_corporations_accounts_c c ON c.gr_corporations_accountsgr_corporations_ida = g.id " &
                                "WHERE c.gr_corporations_accountsaccounts_idb = '" & sAccountID & "'"), f.cboCompany.Text)
            Assert.Equal("List Count: " & f.lstContacts.Items.Count, f.lblContactListCount.Text)
            Dim iAll As Integer = f.lstMisc.Items.Count
            Assert.True(iAll > 0)
            Assert.Equal("List Count: " & iAll, f.lblMiscListCount.Text)

            ' The third column of the first miscellaneous row is a value certain to occur, so the
            ' search below must keep at least that row.
            Dim sFirstValue As String = f.lstMisc.Items(0).SubItems(2).Text
            f.txtMiscSearch.Text = sFirstValue
            f.cmdMiscListSearch.PerformClick()
            Assert.True(f.lstMisc.Items.Count >= 1 And f.lstMisc.Items.Count <= iAll)
            ' Each row left must contain the search text, compared in upper case, in one of
            ' columns 1 to 3.
            Assert.All(f.lstMisc.Items.Cast(Of ListViewItem), Sub(i) Assert.Contains(sFirstValue.ToUpper, (i.SubItems(1).Text & " " & i.SubItems(2).Text & " " & i.SubItems(3).Text).ToUpper))
            ' No search click follows, so the list is expected to filter as the text changes; the
            ' quote and backslash must simply match nothing.
            f.txtMiscSearch.Text = "no such entry 'x\"
            Assert.Equal(0, f.lstMisc.Items.Count)

            f.cmdShowPassword.PerformClick()
            ' ChrW(0) as PasswordChar means the password shows as plain text.
            Assert.Equal(ChrW(0), f.txtServerPass.PasswordChar)
            f.cmdHidePassword.PerformClick()
            Assert.Equal("*"c, f.txtServerPass.PasswordChar)

            f.rbIsCustomerYes.Checked = True
            Assert.Equal(Color.LightGreen, f.rbIsCustomerYes.BackColor)
            ' Only the checked button is green: choosing No must also put Yes back to the default
            ' control colour.
            f.rbIsCustomerNo.Checked = True
            Assert.Equal(Color.LightGreen, f.rbIsCustomerNo.BackColor)
            Assert.Equal(SystemColors.Control, f.rbIsCustomerYes.BackColor)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NewContact_FromAccountEditor_IsSavedLinkedAndListed_ThenEdited()
        Dim sAccountID As String = SampleAccountID()
        ' Ticks make the last name unique in the shared database, so Single below finds exactly
        ' this contact even after earlier runs.
        Dim sLast As String = "Tester" & Now.Ticks
        Dim f As frmEditSugarAccount = OpenAccount(sAccountID)
        Try
            Dim iBefore As Integer = f.lstContacts.Items.Count
            ' Registered before the click that opens the contact editor, so the handler fills and
            ' saves that dialog before the click returns.
            WhenShown(Of frmEditContact)(Sub(c)
                                             c.txtFirstName.Text = "Ann"
                                             c.txtLastName.Text = sLast
                                             c.txtEmail.Text = "ann@example.test"
                                             c.txtAnyDeskID.Text = "123 456 789"
                                             c.cmdSave.PerformClick()
                                         End Sub)
            f.cmdNewContact.PerformClick()
            Assert.Equal(iBefore + 1, f.lstContacts.Items.Count)
            ' Column 0 holds the contact id (used as c.id below), column 3 the last name, 6 the
            ' e-mail and 9 the AnyDesk ID.
            Dim oNew As ListViewItem = f.lstContacts.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(3).Text = sLast)
            Assert.Equal("ann@example.test", oNew.SubItems(6).Text)
            Assert.Equal("123 456 789", oNew.SubItems(9).Text)

            ' Edit it as frmRemote's contact menu does.
            WhenShown(Of frmEditContact)(Sub(c)
                                             Assert.Equal("Ann", c.txtFirstName.Text)
                                             c.txtEmail.Text = "ann2@example.test"
                                             c.txtExtension.Text = "42"
                                             c.cmdSave.PerformClick()
                                         End Sub)
            ' LoadTheForm takes the contact id, its account id and the account name; as these
            ' tests use it, it answers True after a save and False when the editor closes without
            ' one.
            Assert.True(New frmEditContact().LoadTheForm(oNew.Text, sAccountID, f.txtName.Text))
            Assert.Equal("ann2@example.test|42|" & sAccountID,
                         Scalar("SELECT CONCAT(e.email_address, '|', cc.phone_extention_c, '|', ac.account_id) FROM contacts c " &
                                "INNER JOIN contacts_cstm cc ON cc.id_c = c.id INNER JOIN accounts_contacts ac ON ac.contact_id = c.id " &
                                "INNER JOIN email_addr_bean_rel r ON r.bean_id = c.id INNER JOIN email_addresses e ON e.id = r.email_address_id " &
                                "WHERE c.id = '" & oNew.Text & "'"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NewContact_WithoutName_IsRefused()
        ' The handler records the dialog's state right after the refused save, then closes the
        ' dialog itself, since the save left it open.
        Dim bStillOpen As Boolean = False
        Dim oColor As Color
        WhenShown(Of frmEditContact)(Sub(c)
                                         c.txtEmail.Text = "nobody@example.test"
                                         c.cmdSave.PerformClick()
                                         bStillOpen = c.Visible
                                         oColor = c.txtLastName.BackColor
                                         c.Close()
                                     End Sub)
        Assert.False(New frmEditContact().LoadTheForm("", SampleAccountID(), "Any"))
        Assert.True(bStillOpen)
        Assert.Equal(Color.LightPink, oColor)
        ' Besides the pink last name field, the count shows the refused save wrote no e-mail row.
        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM email_addresses WHERE email_address = 'nobody@example.test'"))
    End Sub

    <Fact>
    Public Sub ShowMiscellaneous_ListsAccountEntries_AddsAndEditsOne()
        Dim sAccountID As String = SampleAccountID()
        Dim sValue As String = "Value" & Now.Ticks
        ' Given an account id, frmMisc lists only that account's entries: the count must match the
        ' undeleted entries linked to it by undeleted relation rows.
        Dim f As New frmMisc
        f.LoadTheForm(Nothing, sAccountID)
        Try
            Dim iBefore As Integer = f.lstMisc.Items.Count
            Assert.Equal(CInt(Scalar("SELECT COUNT(*) FROM gr_miscellaneous_accounts_c r INNER JOIN gr_miscellaneous m ON m.id = r.gr_miscellaneous_accountsgr_miscellaneous_idb " &
                                     "WHERE m.deleted = 0 AND r.deleted = 0 AND r.gr_miscellaneous_accountsaccounts_ida = '" & sAccountID & "'")), iBefore)

            WhenShown(Of frmMiscEdit)(Sub(m)
                                          m.cboDescriptor.SelectedIndex = 0
                                          m.txtValue1.Text = sValue
                                          m.cmdSave.PerformClick()
                                      End Sub)
            f.cmdNew.PerformClick()
            Assert.Equal(iBefore + 1, f.lstMisc.Items.Count)
            Dim oNew As ListViewItem = f.lstMisc.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(2).Text = sValue)
            ' Each row's Tag holds the account id of its entry.
            Assert.Equal(sAccountID, oNew.Tag)

            oNew.Selected = True
            WhenShown(Of frmMiscEdit)(Sub(m)
                                          Assert.Equal(sValue, m.txtValue1.Text)
                                          m.txtValue2.Text = "second"
                                          m.cmdSave.PerformClick()
                                      End Sub)
            ' OnDoubleClick is Protected, so reflection raises it on the list to open the editor
            ' for the selected row, as a user's double-click would.
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.lstMisc, {EventArgs.Empty})
            Assert.Equal("second", f.lstMisc.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = oNew.Text).SubItems(3).Text)
            ' Exactly one relation row for the entry: editing must rewrite the entry, not link it
            ' a second time.
            Assert.Equal("1", Scalar("SELECT COUNT(*) FROM gr_miscellaneous_accounts_c WHERE gr_miscellaneous_accountsgr_miscellaneous_idb = '" & oNew.Text & "'"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MiscMenu_ListsEntriesOfAllAccounts_AndOffersNoNewEntry()
        Dim f As New frmMisc
        f.Show()
        Try
            ' Shown without LoadTheForm, frmMisc lists every undeleted entry of all accounts and
            ' keeps New disabled.
            Assert.Equal(CInt(Scalar("SELECT COUNT(*) FROM gr_miscellaneous WHERE deleted = 0")), f.lstMisc.Items.Count)
            Assert.False(f.cmdNew.Enabled)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Relation_InsertGivesNewID_UpdateRewritesThatRow_InEitherFieldOrder()
        Dim sRelID As String = ""
        ' The last argument True asks for an insert; the new relation id comes back through
        ' sRelID, 36 characters long.
        Assert.True(InsertOrUpdateSugarRelation("gr_miscellaneous_accounts_c", "gr_miscellaneous_accountsaccounts_ida", "acc-1", "gr_miscellaneous_accountsgr_miscellaneous_idb", "misc-1", sRelID, True))
        Assert.Equal(36, sRelID.Length)
        Dim sFirst As String = sRelID

        ' False updates the row named by sRelID; the column and value pairs come in swapped order,
        ' and the row must still end up with acc-2, misc-2 and deleted 0.
        Assert.True(InsertOrUpdateSugarRelation("gr_miscellaneous_accounts_c", "gr_miscellaneous_accountsgr_miscellaneous_idb", "misc-2", "gr_miscellaneous_accountsaccounts_ida", "acc-2", sRelID, False))
        Assert.Equal(sFirst, sRelID)
        Assert.Equal("acc-2|misc-2|0", Scalar("SELECT CONCAT(gr_miscellaneous_accountsaccounts_ida, '|', gr_miscellaneous_accountsgr_miscellaneous_idb, '|', deleted) " &
                                              "FROM gr_miscellaneous_accounts_c WHERE id = '" & sFirst & "'"))
    End Sub

    <Fact>
    Public Sub Relation_UpdateOfMissingRow_Fails()
        Dim sRelID As String = "no-such-relation"
        ' An update of an id with no row reports False and leaves sRelID as it was.
        Assert.False(InsertOrUpdateSugarRelation("gr_miscellaneous_accounts_c", "gr_miscellaneous_accountsaccounts_ida", "a", "gr_miscellaneous_accountsgr_miscellaneous_idb", "b", sRelID, False))
        Assert.Equal("no-such-relation", sRelID)
    End Sub

End Class
