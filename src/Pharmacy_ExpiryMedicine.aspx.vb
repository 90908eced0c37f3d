' Shows the medicines that expire within a chosen number of days for the session's pharmacy. The
' first load sets 30 days and runs the Show handler, which binds the result table to a repeater
' whose rows call checkExpired.
Imports System.Data
Imports Cylaza.Mediware.CAS.Domain
Partial Public Class Pharmacy_ExpiryMedicine
    Inherits System.Web.UI.Page
    Dim _PharmacyBLL As New PharmacyBLL
    Dim genfunc As New GenFunction
    Dim decimalCount As Decimal

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        genfunc.CheckSession()
        If IsPostBack = False Then
            txtdays.Value = 30
            ' Calling the handler directly means the first view is already filled without a click.
            btnShow_ServerClick(sender, e)

        End If

    End Sub


    Protected Sub btnShow_ServerClick(sender As Object, e As EventArgs) Handles btnShow.ServerClick
        ' An empty days box skips the query and leaves the repeater unchanged.
        If txtdays.Value <> "" Then
            Dim Expirymedicine As DataTable = _PharmacyBLL.GetExpiryMedicine(txtdays.Value, Session("PHCode"))
            rptexpirymedicine.DataSource = Expirymedicine
            rptexpirymedicine.DataBind()
        End If
    End Sub
    Protected Function checkExpired(ByVal expDate As String) As String
        Dim Date1 As Date
        ' The text is read day first, as the dd/MM/yyyy format sets.
        genfunc.ConvertToDate(expDate, Date1, "dd/MM/yyyy")
        ' A date equal to today counts as expired too.
        If (Date1 <= Date.Today) Then
            Return "<span id='lbCan' class='Legend LGShadow Priority' style='float:center;background-color:gold;color:Black;'><b>Expired<b></span>"
        Else
            Return ""
        End If
    End Function
End Class
