Imports System.Web.SessionState

''' <summary>
''' STAND-IN for the wider application's sign-in, which is not part of this project. It signs
''' nobody in for real: it takes the user name, the hospital code, and the outlet code and name
''' from its request (query string or form), puts them in the session under the keys the page
''' reads, and sends the browser to the page. Without them it shows a plain form asking for them.
''' web.config maps it at the address GenFunction.CheckSession sends to (SignInPage).
''' </summary>
Public Class SignInStandIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim request As HttpRequest = context.Request
        If Not String.IsNullOrWhiteSpace(request("UserName")) Then
            context.Session("UserName") = request("UserName")
            context.Session("HoCode") = request("HoCode")
            context.Session("IndentOutletCode") = request("IndentOutletCode")
            context.Session("IndentOutletName") = request("IndentOutletName")
            context.Response.Redirect("~/Indent/OutletStockAdjustment.aspx", False)
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in (stand-in)</title></head><body>" &
                               "<h1>Sign in (stand-in)</h1><form method=""post"">" &
                               "<p>User name <input name=""UserName"" value=""ADMIN USER"" /></p>" &
                               "<p>Hospital code <input name=""HoCode"" value=""H01"" /></p>" &
                               "<p>Outlet code <input name=""IndentOutletCode"" value=""OT1"" /></p>" &
                               "<p>Outlet name <input name=""IndentOutletName"" value=""Main Pharmacy"" /></p>" &
                               "<p><input type=""submit"" value=""Sign in"" /></p></form></body></html>")
    End Sub

End Class
