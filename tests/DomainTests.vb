''' <summary>
''' Checks GetExpiryMedicine against the database through StockRows, and ConvertToDate in memory.
''' Rows are seeded around a ten-day window, with one empty batch and one under another outlet, and
''' must come back filtered, in expiry order and under the aliased column names. Text in the wrong
''' format must leave the earlier date in place.
''' </summary>
Public Class DomainTests
    <Fact>
    Public Sub GetExpiryMedicineListsTheOutletsBatchesInHandUpToTodayPlusDays()
        Using rows As New StockRows()
            rows.Add("EDGE", 10)
            rows.Add("PAST", -5)
            rows.Add("TODAY", 0)
            rows.Add("LATE", 11)
            rows.Add("EMPTY", 2, qty:=0)
            rows.Add("OTHER", 1, outletCode:=rows.Outlet & "X")

            Dim table As DataTable = New PharmacyBLL().GetExpiryMedicine(10, rows.Outlet)

            ' LATE at eleven days and EMPTY with no stock drop out, leaving three rows ordered by
            ' expiry.
            Assert.Equal({"PAST", "TODAY", "EDGE"}, table.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ITC_BATCHNO"))))
            Assert.Equal({"MCC_ALIAS", "ITC_DESC", "ITC_BATCHNO", "ITD_EXPDATE", "ITN_QTY", "PurityType", "SUC_NAME"},
                         table.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName))
            Assert.Equal(Date.Today.AddDays(10), table.Rows(2)("ITD_EXPDATE"))
        End Using
    End Sub

    <Fact>
    Public Sub ConvertToDateReadsOnlyTextInTheGivenFormat()
        Dim genfunc As New GenFunction()
        Dim value As Date
        genfunc.ConvertToDate("05/11/2026", value, "dd/MM/yyyy")
        Assert.Equal(New Date(2026, 11, 5), value)
        genfunc.ConvertToDate("2026-12-31", value, "dd/MM/yyyy")
        Assert.Equal(New Date(2026, 11, 5), value)
    End Sub
End Class
