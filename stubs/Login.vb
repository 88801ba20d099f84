' Stand-in for the main program's sign-in page, ~/Login.aspx (the sign-in service is not part of this module).
' It asks for a user code, keeps it in Session("UserCode") and sends the visitor back to the page they came from.
' It checks no password; an empty user code is refused.
Imports System.Web.SessionState

Public Class LoginStandIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim message As String = ""
        If context.Request.HttpMethod = "POST" Then
            Dim userCode As String = Trim(context.Request.Form("UserCode"))
            If userCode <> "" Then
                context.Session("UserCode") = userCode
                context.Response.Redirect(If(context.Request.QueryString("ReturnUrl"), "~/Laundry/UnifromIssue.aspx"))
                Return
            End If
            message = "<p style=""color: red"">Please enter your user code.</p>"
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""post""><h3>Sign in</h3>" & message & _
            "<label>User code <input name=""UserCode"" maxlength=""10"" autofocus=""autofocus"" /></label> <input type=""submit"" value=""Sign in"" /></form></body></html>")
    End Sub
End Class
