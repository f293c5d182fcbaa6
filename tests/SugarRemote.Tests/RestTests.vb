' modREST's round trips through the SugarCRM server stand-in that the run started (stubs/start.sh).
Public Class RestTests

    Public Sub New()
        UseStandIns()
    End Sub

    <Fact>
    Public Sub InsertReadUpdateAndDeleteAMiscRowThroughTheRestEndpoints()
        Assert.True(RESTCheck())
        ' The id holds a quote and a backslash, so every REST call and the hand-built select must
        ' escape both, and a fresh GUID keeps each run's row distinct.
        Dim sID As String = "o'k\" & Guid.NewGuid.ToString("N").Substring(0, 20)
        Dim nvc As New Specialized.NameValueCollection
        nvc.Add("id", sID)
        nvc.Add("name", "Rest 'test' C:\temp")
        nvc.Add("deleted", "0")
        Assert.Equal(sID, RESTInsert("gr_miscellaneous", nvc))

        ' Doubling backslashes and quotes turns o'k\ into o''k\\ for the MySQL literal, and this
        ' one select then checks each later step.
        Dim sSelect As String = "SELECT `name`, `value_1` FROM `sugarcrm`.`gr_miscellaneous` WHERE (`id` = '" & sID.Replace("\", "\\").Replace("'", "''") & "');"
        Assert.Equal("Rest 'test' C:\temp", RESTBigGet(sSelect).Rows(0).Item("name"))

        Dim nvcUpdate As New Specialized.NameValueCollection
        nvcUpdate.Add("value_1", "O'Brien")
        ' The affected-row count comes back as text, so one updated row gives "1".
        Assert.Equal("1", RESTUpdate("gr_miscellaneous", sID, nvcUpdate, "id"))
        Assert.Equal("O'Brien", RESTBigGet(sSelect).Rows(0).Item("value_1"))

        ' The statement DeleteMyRowInMySQL builds is already escaped; RESTUpdateFromStatement sends it as given.
        Assert.True(DeleteMyRowInMySQL("gr_miscellaneous", sID))
        Assert.Equal(0, RESTBigGet(sSelect).Rows.Count)
    End Sub

    <Fact>
    Public Sub AFailingStatementGivesNoRowsAndNoCount()
        ' A rejected statement yields an empty table and an empty string rather than an exception.
        Assert.Equal(0, RESTBigGet("SELECT `nothing` FROM `sugarcrm`.`no_such_table`;").Rows.Count)
        Assert.Equal("", RESTUpdateFromStatement("UPDATE `sugarcrm`.`no_such_table` SET `a` = 1"))
    End Sub

    <Fact>
    Public Sub AServiceThatDoesNotAnswerFailsTheCheck()
        Dim sService As String = gsWebService
        gsWebService = "127.0.0.1:1"
        Try
            Assert.False(RESTCheck())
        Finally
            gsWebService = sService
        End Try
        Assert.True(RESTCheck())
    End Sub

    <Fact>
    Public Sub ADownloadThatCannotBeSavedIsNotRun()
        Dim oStatus As New Label
        ' The GUID-named folder does not exist, so saving fails.
        Dim sTarget As String = IO.Path.Combine(IO.Path.GetTempPath(), "nofolder_" & Guid.NewGuid.ToString("N"), "SugarRemote_Install.exe")
        Dim oDownload As New Downloader_class("http://" & gsWebService & "/zips/SugarRemote/SugarRemote_Install.exe", sTarget, New ProgressBar, oStatus, True, True)
        Assert.StartsWith("Download Failed", oStatus.Text)
    End Sub

End Class
