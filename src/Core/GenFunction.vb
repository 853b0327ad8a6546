Imports System.Configuration
Imports System.Globalization
Imports System.IO

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' General functions shared by the module's pages: the session check, startup scripts, the log
    ''' file and the dd/MM/yyyy date conversions.
    ''' </summary>
    Public Class GenFunction

        ''' <summary>
        ''' A request with no signed-in user in its session goes to the sign-in page and ends here.
        ''' </summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session Is Nothing OrElse Convert.ToString(context.Session("UserName")).Trim.Length = 0 Then
                context.Response.Redirect(ConfigurationManager.AppSettings("SignInPage"), True)
            End If
        End Sub

        ''' <summary>
        ''' Registers the script to run in the browser once the response, full or partial, is applied.
        ''' Each call gets its own key, so every script of a request runs, in the order registered.
        ''' The callers pass either value of the flag for the same scripts; it changes nothing here.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal flag As Boolean)
            ScriptManager.RegisterStartupScript(page, page.GetType(), "RunScript" & Guid.NewGuid().ToString("N"), script, True)
        End Sub

        ''' <summary>
        ''' Appends a dated entry with the message and the exception to the log file named in
        ''' web.config (LogFile).
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal source As String, ByVal detail As String)
            Dim logFile As String = HttpContext.Current.Server.MapPath(ConfigurationManager.AppSettings("LogFile"))
            Directory.CreateDirectory(Path.GetDirectoryName(logFile))
            File.AppendAllText(logFile, DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & " " & source & " " & detail & Environment.NewLine & Convert.ToString(ex) & Environment.NewLine)
        End Sub

        ''' <summary>
        ''' Reads the text in exactly the given format, whatever the server's culture. Text that does
        ''' not fit gives False and leaves value at its default.
        ''' </summary>
        Public Function ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String) As Boolean
            Return DateTime.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
        End Function

        Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

    End Class

End Namespace
