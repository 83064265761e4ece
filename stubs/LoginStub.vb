' Stand-in for the sign-in screen of the larger hospital program, which is not part of this
' project. Served at ~/Login.aspx (registered in web.config): one field for the hospital code,
' stored in Session("HoCode") on post, then back to ReturnUrl. No password and no user store.
Imports System.Web
Imports System.Web.SessionState

Public Class LoginStub
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim returnUrl As String = context.Request("ReturnUrl")
        If returnUrl = "" Then returnUrl = "~/Laundry/IssueAndReceipts.aspx"
        If context.Request.HttpMethod = "POST" Then
            context.Session("HoCode") = context.Request.Form("HoCode")
            context.Response.Redirect(returnUrl)
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body>" &
            "<form method=""post"">Hospital code <input name=""HoCode"" autofocus />" &
            "<input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(returnUrl) & """ />" &
            "<input type=""submit"" value=""Sign in"" /></form></body></html>")
    End Sub
End Class
