' Stand-in for the larger program's sign-in, served at ~/Login.aspx: it asks for the outlet code and
' name, keeps them as Session("PHCode") and Session("PHOUTLET"), and opens the Medicine Expiry page.
Public Class Login
    Implements IHttpHandler, System.Web.SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim code As String = context.Request.Form("PHCode")
        If context.Request.HttpMethod = "POST" AndAlso Not String.IsNullOrEmpty(code) Then
            context.Session("PHCode") = code
            context.Session("PHOUTLET") = context.Request.Form("PHOUTLET")
            context.Response.Redirect("~/Pharmacy/ExpiryMedicine.aspx", False)
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""post"">" &
            "<p><label>Outlet code <input name=""PHCode"" required></label></p>" &
            "<p><label>Outlet name <input name=""PHOUTLET""></label></p>" &
            "<p><input type=""submit"" value=""Sign in""></p></form></body></html>")
    End Sub
End Class
