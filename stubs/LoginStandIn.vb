' Stand-in for the wider application's sign-in page, which is not part of this code: it asks only
' for the store counter, checks no password, and keeps the counter in the session as the pages expect.
Imports System.Web
Imports System.Web.SessionState

Public Class LoginStandIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim storeCounter As String = context.Request.Form("StoreCounter")
        If storeCounter <> "" Then
            context.Session("StoreCounter") = storeCounter
            context.Response.Redirect("~/PharmacyStore/IndentSearch.aspx")
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body>" &
            "<form method=""post"" action=""Login.aspx""><label>Store counter <input name=""StoreCounter"" /></label> " &
            "<input type=""submit"" value=""Sign in"" /></form></body></html>")
    End Sub
End Class
