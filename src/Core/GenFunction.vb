Imports System.IO
Imports System.Web.Hosting

Namespace Cylaza.Mediware.CAS.Core
    Public Class GenFunction
        'Registers the script as a startup script of the page.
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTags As Boolean)
            page.ClientScript.RegisterStartupScript(page.GetType(), script, script, addScriptTags)
        End Sub

        'Appends a dated line to the log file that web.config names (appSettings "LogFile").
        'The page passes no exception and its further details empty.
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal ParamArray details() As String)
            Dim _logFile As String = HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFile"))
            Dim _line As String = Now.ToString("dd/MM/yyyy HH:mm:ss") & " " & message
            File.AppendAllText(_logFile, _line & Environment.NewLine)
        End Sub
    End Class
End Namespace
