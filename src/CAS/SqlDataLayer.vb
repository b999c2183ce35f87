Imports System.Configuration
Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.SqlDataLayer

    ''' <summary>Opens connections to the database named by the CAS connection string and runs queries on them.</summary>
    Public Class SqlHelper

        Public Shared Function OpenConnection() As NpgsqlConnection
            ' The connection string is read from the configuration entry named CAS. The caller
            ' owns the opened connection and must dispose it.
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            connection.Open()
            Return connection
        End Function

        ''' <summary>A command whose positional parameters $1, $2, ... take the given values in order.</summary>
        Public Shared Function CreateCommand(ByVal connection As NpgsqlConnection, ByVal sql As String, ByVal ParamArray values() As Object) As NpgsqlCommand
            Dim command As New NpgsqlCommand(sql, connection)
            For Each value As Object In values
                ' Parameters are unnamed, so only their order binds them to $1, $2 and so on. A
                ' Nothing value is sent as DBNull.Value.
                command.Parameters.Add(New NpgsqlParameter() With {.Value = If(value, DBNull.Value)})
            Next
            Return command
        End Function

        Public Shared Function GetDataTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            Using connection As NpgsqlConnection = OpenConnection(), reader As NpgsqlDataReader = CreateCommand(connection, sql, values).ExecuteReader()
                ' The table is filled before the reader and connection are disposed, so the
                ' returned table needs no open connection. A query that matches nothing gives a
                ' table with zero rows.
                table.Load(reader)
            End Using
            Return table
        End Function

    End Class

    Public Class UserProfileDAL

        Public Function GetUserRightsByUniqueid(ByVal userCode As String, ByVal moduleCode As String, ByVal uniqueId As String, ByVal hospitalCode As String) As UserRightsDto
            ' The trailing "AND ur_add" keeps only rows whose ur_add is true. A Nothing argument
            ' is sent as NULL, and comparing a column with NULL never matches, so a Nothing module
            ' code always gives no rows.
            Dim rights As DataTable = SqlHelper.GetDataTable("SELECT ur_add FROM user_rights WHERE us_code = $1 AND mod_code = $2 AND func_code = $3 AND mh_code = $4 AND ur_add", userCode, moduleCode, uniqueId, hospitalCode)
            Return New UserRightsDto With {.Add = rights.Rows.Count > 0}
        End Function

    End Class

End Namespace
