Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Each property feeds one column of the chart_request insert in SaveChartRequest.
    ''' </summary>
    Public Class ChartRequestDto
        Public Property RRD_DATE As Date
        Public Property OU_CODE As String
        Public Property RRC_MHCODE As String
        Public Property US_CODE As String
        Public Property RRC_REQBY As String
        Public Property RRC_CHATOUTSTATUS As Char
        Public Property PT_NO As String
        Public Property RRC_DESC As String
    End Class

    Public Class UserRightsDto
        ''' <summary>
        ''' True when at least one granting rights row matched the lookup.
        ''' </summary>
        Public Property Add As Boolean
    End Class

End Namespace
