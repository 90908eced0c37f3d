Namespace Cylaza.Mediware.CAS.Domain
    Public Class PharmacyBLL
        ''' <summary>
        ''' The outlet's stock batches in hand whose expiry date is at most today plus days, soonest first.
        ''' </summary>
        Public Function GetExpiryMedicine(ByVal days As Integer, ByVal phCode As String) As DataTable
            ' The quoted aliases keep upper- and mixed-case column names, which PostgreSQL would
            ' otherwise fold to lower case. CURRENT_DATE + @days adds whole days, so with days 10
            ' a batch expiring ten days from now is included along with every batch that has
            ' already expired. Batches with zero quantity are left out.
            Const sql As String = "SELECT mcc_alias AS ""MCC_ALIAS"", itc_desc AS ""ITC_DESC"", itc_batchno AS ""ITC_BATCHNO"", " &
                "itd_expdate AS ""ITD_EXPDATE"", itn_qty AS ""ITN_QTY"", puritytype AS ""PurityType"", suc_name AS ""SUC_NAME"" " &
                "FROM stock_batch WHERE phcode = @phcode AND itn_qty > 0 AND itd_expdate <= CURRENT_DATE + @days " &
                "ORDER BY itd_expdate, itc_desc"
            Dim table As New DataTable()
            Using connection As New Npgsql.NpgsqlConnection(ConfigurationManager.ConnectionStrings("Pharmacy").ConnectionString),
                  command As New Npgsql.NpgsqlCommand(sql, connection)
                command.Parameters.AddWithValue("phcode", phCode)
                command.Parameters.AddWithValue("days", days)
                connection.Open()
                Using reader As Npgsql.NpgsqlDataReader = command.ExecuteReader()
                    ' Load builds the columns from the reader, so callers read them by the aliased
                    ' names.
                    table.Load(reader)
                End Using
            End Using
            Return table
        End Function
    End Class
End Namespace
