Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Domain

    Public Class GenFunction

        Private Shared ReadOnly _logLock As New Object

        ''' <summary>Sends a request whose session has no signed-in hospital to the sign-in page.</summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session("HoCode") Is Nothing Then
                context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
            End If
        End Sub

        ''' <summary>Registers the script with the page's ScriptManager; addScriptTag runs it when the document is ready.</summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTag As Boolean)
            If addScriptTag Then
                script = "$(document).ready(function() {   " + script + "});"
            End If
            ScriptManager.RegisterClientScriptBlock(page, page.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), script, True)
        End Sub

        Public Function ConvertToDate(ByVal value As String, ByRef result As DateTime, ByVal format As String) As Boolean
            Return DateTime.TryParseExact(value, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        ''' <summary>Appends the time, the message and the exception to App_Data/ErrorLog.txt in the application's folder.</summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userName As String, ByVal pageName As String)
            Dim folder As String = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
            SyncLock _logLock
                Directory.CreateDirectory(folder)
                File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"), DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & " " & Convert.ToString(ex) & Environment.NewLine)
            End SyncLock
        End Sub

    End Class

End Namespace
