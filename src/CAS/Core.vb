Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.SqlDataLayer
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    Public Class PatientBLL

        ''' <summary>The typed patient ID in the form patients are stored in.</summary>
        Public Function PatientNumberConvert(ByVal patientNo As String) As String
            ' Surrounding blanks are removed and the letters are upper-cased, so " p1001 " becomes
            ' "P1001". A Nothing input throws a NullReferenceException.
            Return patientNo.Trim().ToUpperInvariant()
        End Function

    End Class

    Public Class OPAdvanceBLL

        Public Function GetPatientInfo(ByVal patientNo As String, ByVal hospitalCode As String) As DataTable
            ' The hospital code is part of the match, so an ID stored under another hospital gives
            ' an empty table. For example, P2001 is found under H2 but not under H1.
            Return SqlHelper.GetDataTable("SELECT pt_no, ptc_ptname FROM patients WHERE pt_no = $1 AND mh_code = $2", patientNo, hospitalCode)
        End Function

    End Class

    Public Class OutPatientBLL

        ''' <summary>The patient's charts that are out of the chart room and not back yet.</summary>
        Public Function CheckChartOut(ByVal patientNo As String) As DataTable
            ' A chart counts as out while its chd_in is NULL. The inner join drops any chart whose
            ' ou_code has no outlets row. Rows come oldest first.
            Return SqlHelper.GetDataTable("SELECT c.takenby, o.ouc_desc, c.chd_out FROM chart_out c JOIN outlets o ON o.ou_code = c.ou_code " &
                                          "WHERE c.pt_no = $1 AND c.chd_in IS NULL ORDER BY c.chd_out", patientNo)
        End Function

        ''' <summary>Stores every request in one transaction; False, with nothing stored, when the database refuses one.</summary>
        Public Function SaveChartRequest(ByVal requests As List(Of ChartRequestDto)) As Boolean
            ' The connection and the transaction are both disposed at the end of the block. Each
            ' insert runs on this one transaction, so a row that is refused part way through also
            ' discards the rows already inserted. An empty list inserts nothing, commits and
            ' returns True.
            Using connection As NpgsqlConnection = SqlHelper.OpenConnection(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                Try
                    For Each request As ChartRequestDto In requests
                        ' Each request becomes one row, with parameters $1 to $8 in the order of
                        ' the column list. The status character is sent as a one-character string,
                        ' so 'N'c is stored as "N".
                        SqlHelper.CreateCommand(connection, "INSERT INTO chart_request (rrd_date, ou_code, rrc_mhcode, us_code, rrc_reqby, rrc_chatoutstatus, pt_no, rrc_desc) " &
                                                "VALUES ($1, $2, $3, $4, $5, $6, $7, $8)", request.RRD_DATE, request.OU_CODE, request.RRC_MHCODE, request.US_CODE,
                                                request.RRC_REQBY, request.RRC_CHATOUTSTATUS.ToString(), request.PT_NO, request.RRC_DESC).ExecuteNonQuery()
                    Next
                    transaction.Commit()
                    Return True
                Catch ex As PostgresException
                    transaction.Rollback()
                    Return False
                End Try
            End Using
        End Function

    End Class

End Namespace
