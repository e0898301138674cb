' STAND-IN: the larger program's sign-in page, which is not part of this project and is not rebuilt here.
' Any user name signs in; there is no password store. It issues the forms-authentication ticket that
' GenFunction.CheckSession looks for and returns the user to the page that sent them here.
Imports System.Web
Imports System.Web.Security

Public Class SignIn
    Implements IHttpHandler

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim sUserName As String = context.Request.Form("UserName")
        If context.Request.HttpMethod = "POST" AndAlso Not String.IsNullOrWhiteSpace(sUserName) Then
            FormsAuthentication.RedirectFromLoginPage(sUserName.Trim(), False)
            Return
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body>" &
                               "<form method=""post""><label>User name <input name=""UserName"" autofocus /></label> " &
                               "<input type=""submit"" value=""Sign in"" /></form></body></html>")
    End Sub

End Class
