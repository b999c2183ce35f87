Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.Hosting
Imports System.Web.UI

Namespace Cylaza.Mediware

    Public Class GenFunction

        ''' <summary>Sends a request without a signed-in user to the sign-in page, which brings it back here.</summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserCode") Is Nothing Then
                context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
            End If
        End Sub

        ''' <summary>Runs the script in the browser after a full or a partial postback. A unique key lets it run beside
        ''' the other scripts of the answer; otherwise it takes the one key RunScript.</summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal uniqueKey As Boolean)
            Dim key As String = If(uniqueKey, Guid.NewGuid().ToString(), "RunScript")
            ScriptManager.RegisterStartupScript(page, page.GetType(), key, script, True)
        End Sub

        Public Function ConvertToDate(ByVal text As String, ByRef result As Date, ByVal format As String) As Boolean
            Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal source As String, ByVal detail As String)
            File.AppendAllText(HostingEnvironment.MapPath("~/App_Data/ErrorLog.txt"),
                               Date.Now.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & " | " & ex.ToString() & " | " & source & " | " & detail & Environment.NewLine)
        End Sub

    End Class

End Namespace
