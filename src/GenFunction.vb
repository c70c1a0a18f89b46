Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI

''' <summary>Helpers the pages share: scripts, dates, the session check and the error log.</summary>
Public Class GenFunction

    ''' <summary>Where a request without a signed-in user is sent.</summary>
    Public Const SignInUrl As String = "~/SignIn.ashx"

    ''' <summary>Runs a script in the browser once the page, or an UpdatePanel's async postback, has loaded;
    ''' with onReady the script waits for the document to be ready.</summary>
    Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal onReady As Boolean)
        If onReady Then script = "$(function () { " & script & " });"
        ScriptManager.RegisterStartupScript(page, page.GetType(), Guid.NewGuid().ToString("N"), script, True)
    End Sub

    Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
        Return value.ToString(format, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Parses text in the given format; False when it does not parse.</summary>
    Public Function ConvertToDate(ByVal text As String, ByRef result As Date, ByVal format As String) As Boolean
        Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
    End Function

    ''' <summary>Sends a request without a signed-in user to the sign-in page, which sends it back.</summary>
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If context.Session("UserCode") Is Nothing Then
            context.Response.Redirect(SignInUrl & "?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl), True)
        End If
    End Sub

    ''' <summary>Writes a line to the site's log file, App_Data/ErrorLog.txt.</summary>
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userCode As String, ByVal detail As String)
        Dim folder As String = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
        Directory.CreateDirectory(folder)
        File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"),
            String.Join(" | ", Date.Now.ToString("yyyy-MM-dd HH:mm:ss"), message, userCode, detail,
                        If(ex Is Nothing, "", ex.ToString().Replace(Environment.NewLine, " "))) & Environment.NewLine)
    End Sub

End Class
