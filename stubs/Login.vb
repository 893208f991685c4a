' Stand-in for the hospital system's sign-in, which is not part of this project. It asks only for
' the hospital code, keeps it in the session as the real sign-in does, and sends the user back.
Imports System.Web
Imports System.Web.SessionState

Public Class Login
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim code As String = context.Request("HoCode")
        Dim returnUrl As String = context.Request("ReturnUrl")
        If String.IsNullOrEmpty(returnUrl) Then
            returnUrl = "~/PAssessment/PatientList.aspx"
        End If
        If String.IsNullOrEmpty(code) Then
            context.Response.ContentType = "text/html"
            context.Response.Write("<!doctype html><html><head><title>Sign in</title></head><body>" &
                "<form method=""post""><input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(returnUrl) & """>" &
                "<label>Hospital code <input name=""HoCode"" id=""HoCode""></label> <button type=""submit"">Sign in</button></form></body></html>")
        Else
            context.Session("HoCode") = code
            context.Response.Redirect(returnUrl, False)
        End If
    End Sub

End Class
