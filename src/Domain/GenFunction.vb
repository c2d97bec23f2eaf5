Imports System.Configuration
Imports System.Globalization
Imports System.IO

Namespace Cylaza.Sysatro.CAS.Domain

    Public Class GenFunction

        ' Parses text in exactly the given format; returns False where it doesn't fit.
        Public Function ConvertToDate(ByVal text As String, ByRef result As DateTime, ByVal format As String) As Boolean
            Return DateTime.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        ' Appends a dated entry to the log file named by the "LogFilePath" setting
        ' (a relative path is taken from the application's folder).
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userName As String, ByVal pageName As String)
            Dim logPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings("LogFilePath"))
            Directory.CreateDirectory(Path.GetDirectoryName(logPath))
            File.AppendAllText(logPath, DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture) &
                               " | User: " & userName & " | Page: " & pageName & " | " & message & vbCrLf &
                               ex.ToString() & vbCrLf & vbCrLf)
        End Sub
    End Class
End Namespace
