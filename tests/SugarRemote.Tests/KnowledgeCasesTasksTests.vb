' Knowledge records, How to use, Cases, Tasks and the AnyDesk list's Search button (issue 8),
' driven through their controls against the stand-in REST server and database.
Public Class KnowledgeCasesTasksTests

    ''' <summary>
    ''' ID of the demo user. The constructor makes it the current user before every test, and the
    ''' Tasks test puts it back after switching users.
    ''' </summary>
    Private Const msDemoUserID As String = "11111111-1111-1111-1111-111111111111"
    ''' <summary>
    ''' Record that the edit test changes. That test reads the description first and writes it back
    ''' in Finally, so the shared data is the same for the other tests.
    ''' </summary>
    Private Const msRouterID As String = "k0000000-0000-0000-0000-000000000001"

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test starts from UseStandIns with the
    ''' demo user as the current user.
    ''' </summary>
    Public Sub New()
        UseStandIns()
        gsUserID = msDemoUserID
    End Sub

    ''' <summary>
    ''' Collects the text of column iColumn from every row, in display order. Column 0 is the item's
    ''' own text and later indexes are subitems, so a row with fewer columns throws.
    ''' </summary>
    Private Shared Function ListColumn(ByVal MyList As ListView, ByVal iColumn As Integer) As List(Of String)
        Return MyList.Items.Cast(Of ListViewItem).Select(Function(o) o.SubItems(iColumn).Text).ToList
    End Function

    <Fact>
    Public Sub KnowledgeList_ShowsLatest_SearchesTwoWords()
        Dim f As New frmKnowledgeList
        Try
            ' An empty ID opens the plain list, which the asserts expect to hold both sample
            ' records before any search.
            f.LoadTheForm("", Nothing)
            Assert.Contains("Reset a router", ListColumn(f.ListView1, 1))
            Assert.Contains("Printer offline", ListColumn(f.ListView1, 1))
            ' The search is for two words, and only "Reset a router" may remain. "Printer offline"
            ' has to drop out, so the search narrows the list rather than adding matches.
            f.txtSearch.Text = "router manual"
            f.cmdSearch.PerformClick()
            Assert.Equal(New List(Of String) From {"Reset a router"}, ListColumn(f.ListView1, 1))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Knowledge_New_EmptyNameRefused_ThenSaved()
        Dim sName As String = "Test knowledge " & Guid.NewGuid.ToString("N")
        Dim sRefused As String = ""
        ' WhenShown queues this action for the next frmKnowledge that appears. It runs during
        ' LoadTheForm below, and the asserts placed after that call depend on it having run.
        WhenShown(Of frmKnowledge)(Sub(f)
                                       ' Saving with no name comes first. The status text is
                                       ' captured before the name is typed, because the next save
                                       ' replaces it.
                                       f.cmdSave.PerformClick()
                                       sRefused = f.lblStatus.Text
                                       f.txtName.Text = sName
                                       ' The apostrophe and backslash check that the description
                                       ' is stored exactly as typed.
                                       f.txtDescription.Text = "It's a C:\path"
                                       f.cmdSave.PerformClick()
                                   End Sub)
        Dim oNew As New frmKnowledge
        ' True here means the form was closed by the successful second save inside the queued
        ' action.
        Assert.True(oNew.LoadTheForm("", Nothing))
        oNew.Dispose()
        Assert.Equal("Please enter a name.", sRefused)
        ' The GUID in the name keeps rows from earlier runs out of these queries. Doubling single
        ' quotes keeps the SQL literal valid.
        Dim sSafe As String = sName.Replace("'", "''")
        Assert.Equal("It's a C:\path", Scalar("SELECT description FROM gr_knowledge WHERE deleted = 0 AND name = '" & sSafe & "'"))
        Assert.Equal(msDemoUserID, Scalar("SELECT created_by FROM gr_knowledge WHERE name = '" & sSafe & "'"))
        Dim sID As String = Scalar("SELECT id FROM gr_knowledge WHERE name = '" & sSafe & "'")
        ' Cleanup sets deleted = 1 through REST rather than removing the row, which is why the
        ' first query filters on deleted = 0.
        Dim oFields As New Specialized.NameValueCollection From {{"deleted", "1"}}
        RESTUpdate("gr_knowledge", sID, oFields, "id")
    End Sub

    <Fact>
    Public Sub Knowledge_OpenListed_ShowsNameAndDocuments_EditSaves()
        Dim sOld As String = Scalar("SELECT description FROM gr_knowledge WHERE id = '" & msRouterID & "'")
        Dim f As New frmKnowledge
        Try
            ' Loading by ID puts the record's name in the window title.
            Assert.True(f.LoadTheForm(msRouterID, Nothing))
            Assert.Equal("Reset a router", f.Text)
            Assert.True(ShowMyForm("Reset a router"))
            Assert.Equal(sOld, f.txtDescription.Text)
            Assert.Contains("router-manual.pdf", f.lstDocuments.Items.Cast(Of String))
            f.txtDescription.Text = sOld & " Then wait."
            ' A successful save of an existing record closes and disposes the form, which
            ' IsDisposed confirms.
            f.cmdSave.PerformClick()
            Assert.True(f.IsDisposed)
            Assert.Equal(sOld & " Then wait.", Scalar("SELECT description FROM gr_knowledge WHERE id = '" & msRouterID & "'"))
        Finally
            ' The original description is restored even if an assert above fails.
            RESTUpdate("gr_knowledge", msRouterID, New Specialized.NameValueCollection From {{"description", sOld}}, "id")
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub KnowledgeList_HowToUse_ShowsInfoDialog()
        Dim sShown As String = ""
        WhenShown(Of frmInfo)(Sub(f)
                                  sShown = f.lblInfo.Text
                                  f.cmdOK.PerformClick()
                              End Sub)
        Dim f2 As New frmKnowledgeList
        Try
            f2.LoadTheForm("", Nothing)
            ' ToolStripButton1 is the How to use button. The queued action reads the frmInfo text
            ' and then closes it with OK.
            f2.ToolStripButton1.PerformClick()
            Assert.Contains("Double-click", sShown)
        Finally
            f2.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Cases_ListsOpenCasesWithAccounts_RefreshShowsNew()
        Dim f As New frmCases
        Try
            f.Show()
            Assert.Contains("Printer not printing", ListColumn(f.ListView1, 3))
            ' A case that must not be listed, showing that the list filters cases instead of
            ' showing all of them.
            Assert.DoesNotContain("Slow internet", ListColumn(f.ListView1, 3))
            ' The expected account is read through the same cases-to-accounts join, so the name is
            ' not hard-coded. Column 4 of the case's row must show it.
            Dim sAccount As String = Scalar("SELECT a.name FROM accounts a INNER JOIN cases c ON c.account_id = a.id WHERE c.id = 'c5000000-0000-0000-0000-000000000001'")
            Assert.Equal(sAccount, f.ListView1.Items.Cast(Of ListViewItem).First(Function(o) o.SubItems(3).Text = "Printer not printing").SubItems(4).Text)

            Dim sID As String = GenerateSugarID()
            ' The new case is stamped with the current UTC time. After Refresh it must be the
            ' first row, so the list is newest first.
            RESTInsert("cases", New Specialized.NameValueCollection From {{"id", sID}, {"name", "Test case"}, {"status", "Open_New"},
                       {"date_entered", Format(DateTime.UtcNow, "yyyy-MM-dd HH:mm:ss")}, {"deleted", "0"}})
            Try
                f.cmdRefresh.PerformClick()
                Assert.Equal("Test case", f.ListView1.Items(0).SubItems(3).Text)
                ' The count label has to follow the refreshed row count.
                Assert.Equal("List Count: " & f.ListView1.Items.Count, f.lblListCount.Text)
            Finally
                ' The inner Finally soft-deletes the test case even when an assert fails.
                RESTUpdate("cases", sID, New Specialized.NameValueCollection From {{"deleted", "1"}}, "id")
            End Try
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Tasks_ListsTheUsersTasks_Refresh()
        Dim f As New frmTasks
        Try
            f.Show()
            ' ProjectTask_e supplies the column indexes. The demo user's two tasks are expected in
            ' exactly this order.
            Assert.Equal(New List(Of String) From {"Install cafe printer", "Replace bakery router"}, ListColumn(f.ListView1, ProjectTask_e.TaskName))
            Assert.Equal("50", f.ListView1.Items(1).SubItems(ProjectTask_e.percent_complete).Text)
            ' Refresh must read gsUserID again. A user with no tasks therefore gets an empty list.
            gsUserID = "22222222-2222-2222-2222-222222222222"
            f.cmdRefresh.PerformClick()
            Assert.Equal(0, f.ListView1.Items.Count)
        Finally
            ' The demo user is restored so later tests are not affected by the switch.
            gsUserID = msDemoUserID
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AnyDeskList_SearchButton_SearchesAsEnterDoes()
        Dim f As New frmAnyDeskList
        Try
            f.Show()
            ' At least two rows are needed first, so that a single row afterwards proves the
            ' search filtered.
            Assert.True(f.ListView1.Items.Count >= 2)
            f.txtSearch.Text = "cafe"
            ' cmd is the Search button. Its result must match what pressing Enter gives, and
            ' column 2 must hold only the matching number.
            f.cmd.PerformClick()
            Assert.Equal(New List(Of String) From {"223344556"}, ListColumn(f.ListView1, 2))
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
