Namespace Cylaza.Mediware.CAS.Domain
    Public Class GenFunction
        ''' <summary>
        ''' Sends the browser to the sign-in page and ends the request when no outlet is signed in.
        ''' </summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session("PHCode") Is Nothing Then
                context.Response.Redirect("~/Login.aspx", True)
            End If
        End Sub

        ''' <summary>
        ''' Reads text in exactly the given format into value; text that doesn't fit leaves value as it was.
        ''' </summary>
        Public Sub ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String)
            Dim parsed As Date
            If Date.TryParseExact(text, format, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, parsed) Then
                value = parsed
            End If
        End Sub
    End Class
End Namespace
