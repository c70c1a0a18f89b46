Imports System.Web
Imports System.Web.SessionState

''' <summary>Stand-in for the hospital system's sign-in, which is not part of this project (SignIn.ashx).
''' It takes UserCode, HoCode, PHCode and the optional IndentOutletCode and IndentOutletName into the session
''' and sends the user on to ReturnUrl; without a UserCode it shows a form that asks for them.</summary>
Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Private Shared ReadOnly Keys() As String = {"UserCode", "HoCode", "PHCode", "IndentOutletCode", "IndentOutletName"}

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim returnUrl As String = context.Request("ReturnUrl")
        If String.IsNullOrEmpty(returnUrl) OrElse Not returnUrl.StartsWith("/") Then returnUrl = "~/Pharmacy/DepartmentReturn.aspx"
        If String.IsNullOrEmpty(context.Request("UserCode")) Then
            context.Response.ContentType = "text/html"
            context.Response.Write("<html><body><h3>Sign in (stand-in)</h3><form method=""get"">" &
                String.Concat(Keys.Select(Function(key) "<p>" & key & " <input name=""" & key & """ /></p>")) &
                "<input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(returnUrl) & """ />" &
                "<input type=""submit"" value=""Sign in"" /></form></body></html>")
            Return
        End If
        For Each key As String In Keys
            If String.IsNullOrEmpty(context.Request(key)) Then context.Session.Remove(key) Else context.Session(key) = context.Request(key)
        Next
        context.Response.Redirect(returnUrl, False)
    End Sub

End Class
