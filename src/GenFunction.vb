Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI

Public Class GenFunction

    ''' <summary>
    ''' Sends the user to the sign-in screen when the session holds no hospital code.
    ''' </summary>
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If Trim(context.Session("HoCode")) = "" Then
            context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
        End If
    End Sub

    Public Function GetDateString(ByVal Value As Date, ByVal Format As String) As String
        Return Value.ToString(Format, CultureInfo.InvariantCulture)
    End Function

    Public Function ConvertToDate(ByVal Text As String, ByRef Value As Date, ByVal Format As String) As Boolean
        Return Date.TryParseExact(Text, Format, CultureInfo.InvariantCulture, DateTimeStyles.None, Value)
    End Function

    ''' <summary>
    ''' Runs the script in the browser after the page is shown, on a full load and after a partial
    ''' postback. A startup script runs after the form's controls; otherwise it is a script block
    ''' at the top of the form.
    ''' </summary>
    Public Sub RunScript(ByVal Page As Page, ByVal Script As String, ByVal IsStartup As Boolean)
        If IsStartup Then
            ScriptManager.RegisterStartupScript(Page, Page.GetType(), Script, Script, True)
        Else
            ScriptManager.RegisterClientScriptBlock(Page, Page.GetType(), Script, Script, True)
        End If
    End Sub

    ''' <summary>
    ''' Appends a time-stamped entry to the log file named by the LogFile setting, a path relative
    ''' to the site root or absolute.
    ''' </summary>
    Public Sub AddToLogFile(ByVal Message As String, ByVal Ex As Exception, ByVal Module1 As String, ByVal Module2 As String)
        Dim logPath As String = Path.Combine(HttpRuntime.AppDomainAppPath, ConfigurationManager.AppSettings("LogFile"))
        File.AppendAllText(logPath, Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & Message & vbCrLf & Ex.ToString() & vbCrLf)
    End Sub
End Class
