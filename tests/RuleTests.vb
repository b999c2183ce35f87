Imports Cylaza.Mediware
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.SqlDataLayer
Imports Xunit

''' <summary>The rules that the page's jobs rest on, against the sample data that the test command loads.</summary>
Public Class RuleTests

    <Fact>
    Public Sub OnlyChartsNotBackAreListedAsOut()
        ' P1002 has exactly one chart not yet returned. Both the borrower and the outlet
        ' description, taken through the join, are checked.
        Dim out As DataTable = New OutPatientBLL().CheckChartOut("P1002")
        Assert.Equal(1, out.Rows.Count)
        Assert.Equal("Dr. Suresh Menon", out.Rows(0)("takenby"))
        Assert.Equal("Cardiology Clinic", out.Rows(0)("ouc_desc"))
        ' P1003 has no chart with an empty return time, so it lists nothing.
        Assert.Equal(0, New OutPatientBLL().CheckChartOut("P1003").Rows.Count)
    End Sub

    <Fact>
    Public Sub APatientIsFoundOnlyInItsOwnHospital()
        ' The column is named in a different case than in the query, which works because DataRow
        ' column lookup ignores case. The same ID under H1 gives no row.
        Assert.Equal("Meera Pillai", New OPAdvanceBLL().GetPatientInfo("P2001", "H2").Rows(0)("PTC_PTNAME"))
        Assert.Equal(0, New OPAdvanceBLL().GetPatientInfo("P2001", "H1").Rows.Count)
    End Sub

    <Fact>
    Public Sub AddIsGrantedOnlyByARightsRowThatGrantsIt()
        Dim rights As New UserProfileDAL()
        ' A matching row with ur_add true grants Add. A different user, a different hospital, or a
        ' Nothing module each give False, the last because NULL never equals a column.
        Assert.True(rights.GetUserRightsByUniqueid("U001", "OP", "CHARTREQUEST", "H1").Add)
        Assert.False(rights.GetUserRightsByUniqueid("U002", "OP", "CHARTREQUEST", "H1").Add)
        Assert.False(rights.GetUserRightsByUniqueid("U001", "OP", "CHARTREQUEST", "H2").Add)
        Assert.False(rights.GetUserRightsByUniqueid("U001", Nothing, "CHARTREQUEST", "H1").Add)
    End Sub

    <Fact>
    Public Sub SaveStoresNothingWhenOneRequestIsRefused()
        Dim remark As String = "refused " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim requests As New List(Of ChartRequestDto)
        ' OPD1 is accepted and NOPE is refused by the database, so the first insert succeeds
        ' before the second fails.
        For Each outlet As String In {"OPD1", "NOPE"}
            requests.Add(New ChartRequestDto With {.RRD_DATE = Date.Now, .OU_CODE = outlet, .RRC_MHCODE = "H1", .US_CODE = "U001",
                                                   .RRC_REQBY = "Anil Kumar", .RRC_CHATOUTSTATUS = "N"c, .PT_NO = "P1001", .RRC_DESC = remark})
        Next
        Assert.False(New OutPatientBLL().SaveChartRequest(requests))
        ' The first insert must be rolled back as well, leaving no row with this run's remark.
        Assert.Equal(0, SqlHelper.GetDataTable("SELECT 1 FROM chart_request WHERE rrc_desc = $1", remark).Rows.Count)
    End Sub

    <Fact>
    Public Sub ConvertToDateTakesOnlyTextThatFitsTheFormat()
        Dim parsed As Date
        ' With hh and tt, 03 PM is read as hour 15.
        Assert.True(New GenFunction().ConvertToDate("16/12/2026 03:04:05 PM", parsed, "dd/MM/yyyy hh:mm:ss tt"))
        Assert.Equal(New Date(2026, 12, 16, 15, 4, 5), parsed)
        ' Read as dd/MM, the 31 falls in the month position and is out of range, so parsing fails.
        Assert.False(New GenFunction().ConvertToDate("12/31/2026", parsed, "dd/MM/yyyy"))
    End Sub

End Class
