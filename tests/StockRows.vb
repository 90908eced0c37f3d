' Test rows in stock_batch under an outlet code of the test's own, removed again by Dispose.
Public Class StockRows
    Implements IDisposable

    ''' <summary>
    ''' Each instance gets its own code, T plus twelve hex digits, so tests running together don't
    ''' see each other's rows.
    ''' </summary>
    Public ReadOnly Outlet As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 12)

    Public Sub Add(ByVal batchNo As String, ByVal daysFromToday As Integer, Optional ByVal qty As Integer = 7, Optional ByVal outletCode As String = Nothing)
        ' With no column list, the values must follow stock_batch's column order. The expiry is
        ' today moved by daysFromToday.
        Execute("INSERT INTO stock_batch VALUES (@phcode, 'TAB', @item, @batch, @expdate, @qty, 'Tabs', 'Acme')",
                {"phcode", If(outletCode, Outlet)}, {"item", "Item " & batchNo}, {"batch", batchNo},
                {"expdate", Date.Today.AddDays(daysFromToday)}, {"qty", qty})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Matching the outlet as a prefix also removes rows added under a longer code, such as
        ' Outlet & "X".
        Execute("DELETE FROM stock_batch WHERE phcode LIKE @prefix", {"prefix", Outlet & "%"})
    End Sub

    Private Sub Execute(ByVal sql As String, ByVal ParamArray values()() As Object)
        Using connection As New Npgsql.NpgsqlConnection(Configuration.ConfigurationManager.ConnectionStrings("Pharmacy").ConnectionString),
              command As New Npgsql.NpgsqlCommand(sql, connection)
            For Each pair In values
                command.Parameters.AddWithValue(CStr(pair(0)), pair(1))
            Next
            connection.Open()
            command.ExecuteNonQuery()
        End Using
    End Sub
End Class
