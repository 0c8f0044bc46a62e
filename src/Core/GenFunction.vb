Namespace Cylaza.Sysatro.CAS.Core

    Public Class GenFunction

        ' Appends an entry to the error log file that web.config's ErrorLogFile names (relative to the site's folder).
        Public Sub AddToLogFile(ByVal strMessage As String, ByVal ex As Exception, ByVal strPageName As String, ByVal strType As String)
            Dim strPath As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, System.Configuration.ConfigurationManager.AppSettings("ErrorLogFile"))
            IO.File.AppendAllText(strPath, DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss tt") & " | " & strPageName & " | " & strType & " | " & strMessage & " | " & If(ex Is Nothing, "", ex.ToString()) & Environment.NewLine)
        End Sub

    End Class

End Namespace
