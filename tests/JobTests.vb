Imports System.Globalization
Imports System.IO
Imports Cylaza.Mediware.CAS.SqlDataLayer
Imports Xunit

''' <summary>One test a job of the page, through the page that the test command serves.</summary>
Public Class JobTests

    ''' <summary>
    ''' Signs in as U001 and fetches the patient. The remarks are posted with the fetch so that
    ''' tests can check whether the fetch keeps or clears them.
    ''' </summary>
    Private Shared Function Fetched(ByVal patientId As String, Optional ByVal remarks As String = "") As PageClient
        Dim page As PageClient = PageClient.SignIn("U001")
        page.PostBack("btnPtFill", "txtfooterPid", patientId, "txtfooterRemarks", remarks)
        Return page
    End Function

    ''' <summary>
    ''' Each patient is added with the remark "remark " plus its ID. Later checks can then tell
    ''' which listed row kept which remark.
    ''' </summary>
    Private Shared Function Listed(ByVal ParamArray patientIds() As String) As PageClient
        Dim page As PageClient = PageClient.SignIn("U001")
        For Each patientId As String In patientIds
            Add(page, patientId, "remark " & patientId)
        Next
        Return page
    End Function

    ''' <summary>Fetches the patient into the entry row and adds it to the list.</summary>
    Private Shared Sub Add(ByVal page As PageClient, ByVal patientId As String, Optional ByVal remarks As String = "")
        ' The fetch and the add are two separate postbacks. The remarks go with the second one,
        ' because a fetch of an unknown ID clears them.
        page.PostBack("btnPtFill", "txtfooterPid", patientId)
        page.PostBack("imgAdd", "txtfooterRemarks", remarks)
    End Sub

    <Fact>
    Public Sub OpenThePage()
        Dim page As PageClient = PageClient.SignIn("U001")
        ' SignIn always sends the same user name, whatever the user code. The field therefore
        ' shows the name taken from the session.
        Assert.Equal("Anil Kumar", page.Value("txtuser"))
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), page.Value("txtMsgDate"))
        Assert.Equal("", page.Value("txtfooterPid"))
        Assert.Equal(0, page.ListedRows())
        ' U001 holds an add right for the module, so Save is enabled. U002 holds none, so its Save
        ' button is rendered disabled.
        Assert.False(page.IsDisabled("btnSave"))
        Assert.True(PageClient.SignIn("U002").IsDisabled("btnSave"))

        Dim signedOut As New PageClient()
        ' With no session user, CheckSession redirects the request to the sign-in page, so the
        ' final address ends at /Login.aspx.
        signedOut.Open(PageClient.Site & "/OP/OPChartRequisition.aspx?Module=OP")
        Assert.Equal("/Login.aspx", signedOut.Address.AbsolutePath)
    End Sub

    <Fact>
    Public Sub FetchAPatientIntoTheEntryRow()
        ' A padded, lower-case ID must come back normalised, as PatientNumberConvert does. No
        ' warning script may be emitted.
        Dim page As PageClient = Fetched(" p1001 ")
        Assert.Equal("P1001", page.Value("txtfooterPid"))
        Assert.Equal("Anita Rao", page.Value("txtfooterPName"))
        Assert.DoesNotContain("ShowError('", page.Html)
    End Sub

    <Fact>
    Public Sub FetchWarnsOfABlankOrUnknownIdAndOfAChartOut()
        ' A blank ID trims to empty and triggers the warning before any lookup.
        Assert.Contains("ShowError('Warning','Please enter patient id')", Fetched(" ").Html)

        ' P2001 belongs to hospital H2, and the session holds H1, so the lookup finds nothing. The
        ' whole entry row, remarks included, is then cleared.
        Dim unknown As PageClient = Fetched("P2001", "kept?")
        Assert.Contains("ShowError('Warning','No patient details found')", unknown.Html)
        Assert.Equal("", unknown.Value("txtfooterPid"))
        Assert.Equal("", unknown.Value("txtfooterRemarks"))

        ' A patient with a chart still out is filled in, and a warning is shown as well.
        Dim chartOut As PageClient = Fetched("P1002")
        Assert.Equal("Joseph Mathew", chartOut.Value("txtfooterPName"))
        Assert.Contains("ShowError('Warning','Record is not available in chart room')", chartOut.Html)
    End Sub

    <Fact>
    Public Sub AddTheEntryRowToTheList()
        Dim page As PageClient = Fetched("P1001", "for review")
        page.PostBack("imgAdd")
        ' Fields of the first repeater item carry the ctl01 prefix. Its serial number starts at 1,
        ' and the entry row is emptied after the add.
        Assert.Equal("1", page.Value("ctl01$slnohidden"))
        Assert.Equal("P1001", page.Value("ctl01$txtPid"))
        Assert.Equal("Anita Rao", page.Value("ctl01$TxtPName"))
        Assert.Equal("for review", page.Value("ctl01$txtRemarks"))
        Assert.Equal("", page.Value("txtfooterPid"))
    End Sub

    <Fact>
    Public Sub AddRefusesABlankIdAndADuplicate()
        Dim page As PageClient = Listed("P1001")
        ' Posting Add with an empty entry row is refused with the blank-ID warning.
        page.PostBack("imgAdd")
        Assert.Contains("ShowError('Warning','Patient ID cannot be blank');", page.Html)

        ' The second add of P1001 is refused, and the list stays at one row.
        Add(page, "P1001")
        Assert.Contains("ShowError('Warning','Patient duplicate ');", page.Html)
        Assert.Equal(1, page.ListedRows())
    End Sub

    <Fact>
    Public Sub EditAListedRow()
        Dim page As PageClient = Listed("P1001", "P1004")
        ' Editing the second row loads it into the entry row. The ID field is locked, and
        ' PageClient does not post disabled fields.
        page.PostBack("ctl02$ImageButton1")
        Assert.Equal("P1004", page.Value("txtfooterPid"))
        Assert.True(page.IsDisabled("txtfooterPid"))
        Assert.Equal("Ravi Kumar", page.Value("txtfooterPName"))
        Assert.Equal("remark P1004", page.Value("txtfooterRemarks"))

        ' Adding while a row is being edited replaces that row in place. Its position and the
        ' other row stay unchanged, and no new row appears.
        page.PostBack("imgAdd", "txtfooterRemarks", "changed")
        Assert.Equal("P1004", page.Value("ctl02$txtPid"))
        Assert.Equal("changed", page.Value("ctl02$txtRemarks"))
        Assert.Equal("remark P1001", page.Value("ctl01$txtRemarks"))
        Assert.Equal(2, page.ListedRows())
    End Sub

    <Fact>
    Public Sub DeleteAListedRow()
        Dim page As PageClient = Listed("P1001", "P1004")
        ' Deleting the first row renumbers the rest, so P1004 moves to ctl01 with serial number 1.
        page.PostBack("ctl01$imgDelete")
        Assert.Equal("1", page.Value("ctl01$slnohidden"))
        Assert.Equal("P1004", page.Value("ctl01$txtPid"))
        Assert.DoesNotContain("P1001", page.Html)

        page.PostBack("ctl01$imgDelete")
        Assert.Equal(0, page.ListedRows())
        Assert.Equal("", page.Value("txtfooterPid"))

        ' While the first row is being edited, the other row is deleted. P1001 stays in the list,
        ' so adding it again is still refused as a duplicate.
        page = Listed("P1001", "P1004")
        page.PostBack("ctl01$ImageButton1")
        page.PostBack("ctl02$imgDelete")
        Add(page, "P1001")
        Assert.Contains("ShowError('Warning','Patient duplicate ');", page.Html)
    End Sub

    <Fact>
    Public Sub ClearTheEntryRow()
        Dim page As PageClient = Fetched("P1001", "for review")
        ' Clear empties the ID, name and remarks of the entry row.
        page.PostBack("ImageButton4")
        Assert.Equal("", page.Value("txtfooterPid"))
        Assert.Equal("", page.Value("txtfooterPName"))
        Assert.Equal("", page.Value("txtfooterRemarks"))

        page = Listed("P1001")
        page.PostBack("ctl01$ImageButton1")
        ' Clearing during an edit unlocks the ID field but leaves the listed row in place, so
        ' re-adding it counts as a duplicate.
        page.PostBack("ImageButton4")
        Assert.False(page.IsDisabled("txtfooterPid"))
        Add(page, "P1001")
        Assert.Contains("ShowError('Warning','Patient duplicate ');", page.Html)
    End Sub

    <Fact>
    Public Sub ShowAPatientsChartOutStatus()
        Dim page As PageClient = Listed("P1002")
        ' The chart-status button takes the patient from a hidden field.
        page.PostBack("btnchart", "hfPatientID", "P1002")
        ' The pattern checks the three cells (taken by, outlet description and time out) in order.
        ' It allows whitespace and cell attributes between them.
        Assert.Matches("Dr. Suresh Menon\s*</td>\s*<td[^>]*>\s*Cardiology Clinic\s*</td>\s*<td[^>]*>\s*12/01/2026 09:30", page.Html)
        Assert.Contains("setchartoutlist();", page.Html)
    End Sub

    <Fact>
    Public Sub SaveTheRequisition()
        ' The random suffix makes the remark unique to this run, so the query below finds only the
        ' row saved here.
        Dim remark As String = "save " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim page As PageClient = Fetched("P1004", remark)
        page.PostBack("imgAdd")
        ' The row is left in edit mode when Save is posted, and the saved row must still be P1004.
        page.PostBack("ctl01$ImageButton1")
        page.PostBack("btnSave", "txtOutlet", "OPD1", "hidOutCode", "OPD1")
        Assert.Contains("ShowError('Info','Data saved successfully')", page.Html)
        Assert.Equal(0, page.ListedRows())
        ' After a save the list is empty, yet duplicates are still refused: two adds of the same
        ' ID leave one row.
        Add(page, "P1001")
        Add(page, "P1001")
        Assert.Equal(1, page.ListedRows())

        Dim saved As DataTable = SqlHelper.GetDataTable("SELECT * FROM chart_request WHERE rrc_desc = $1", remark)
        Assert.Equal(1, saved.Rows.Count)
        Dim row As DataRow = saved.Rows(0)
        ' The outlet comes from the posted hidden code. The hospital, user and requester come from
        ' the session, and the chart-out status is stored as N.
        Assert.Equal(New Object() {"OPD1", "H1", "U001", "Anil Kumar", "N", "P1004"},
                     {row("ou_code"), row("rrc_mhcode"), row("us_code"), row("rrc_reqby"), row("rrc_chatoutstatus"), row("pt_no")})
        ' The request time must fall between five minutes before and one minute after the check.
        Assert.InRange(CDate(row("rrd_date")), Date.Now.AddMinutes(-5), Date.Now.AddMinutes(1))
    End Sub

    <Fact>
    Public Sub SaveWarnsOfNoOutletNoItemsAndARefusedStore()
        Dim page As PageClient = PageClient.SignIn("U001")
        page.PostBack("btnSave")
        Assert.Contains("ShowError('Warning','Please select any outlet')", page.Html)
        ' An outlet without listed items gives its own warning.
        page.PostBack("btnSave", "txtOutlet", "OPD1", "hidOutCode", "OPD1")
        Assert.Contains("ShowError('Warning','No item found for save...');", page.Html)

        page = Listed("P1001")
        ' The database refuses the NOPE outlet, which shows the error. Save stays enabled so the
        ' user can retry.
        page.PostBack("btnSave", "txtOutlet", "NOPE", "hidOutCode", "NOPE")
        Assert.Contains("ShowError('Error','Failed to save...');", page.Html)
        Assert.False(page.IsDisabled("btnSave"))
    End Sub

    <Fact>
    Public Sub MessagesAfterAPartialPostbackAndTheErrorLog()
        ' The log file is reached from the test output folder by going two folders up and then
        ' into src/App_Data.
        Dim log As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "src", "App_Data", "ErrorLog.txt")
        Dim page As PageClient = Fetched("P1001")
        ' An ID containing an apostrophe makes the add handler fail. The error must reach the
        ' browser through the updMessage panel of the partial answer.
        Dim answer As String = page.PartialPostBack("imgAdd", "txtfooterPid", "O'NEIL")
        Assert.Contains("|updatePanel|updMessage|", answer)
        Assert.Contains("ShowError('Error','Failed to Add/Edit items ');", answer)
        ' Each log line must name the failing handler and the page path with its query string.
        Assert.Contains("Method : RptAddItems_ItemCommand , Exception: ", File.ReadAllText(log))
        Assert.Contains(" Exception Path : /OP/OPChartRequisition.aspx?Module=OP", File.ReadAllText(log))
    End Sub

    <Fact>
    Public Sub CloseClosesTheWindow()
        Dim page As PageClient = PageClient.SignIn("U001")
        Assert.Contains("id=""btnclose""", page.Html)
        ' A click whose target id is btnclose must call window.close().
        Assert.Matches("e\.target\.id === 'btnclose'\) \{\s*window\.close\(\);", page.Html)
    End Sub

End Class
