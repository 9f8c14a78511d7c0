Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' General helpers shared by the pages: date parsing and the error log.
    ''' </summary>
    Public Class GenFunction

        ''' <summary>
        ''' True, with the date in result, when text is a date written in exactly the given format.
        ''' </summary>
        Public Function ConvertToDate(ByVal text As String, ByRef result As Date, ByVal format As String) As Boolean
            Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        ''' <summary>
        ''' Appends an entry to the day's log file in the folder that the LogFolder setting names.
        ''' The two last strings are taken for the callers' form; every caller passes them empty.
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal extra1 As String, ByVal extra2 As String)
            Dim folder As String = HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFolder"))
            Directory.CreateDirectory(folder)
            Dim entry As String = Date.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & Environment.NewLine &
                ex.GetType().FullName & ": " & ex.Message & Environment.NewLine & ex.StackTrace & Environment.NewLine
            File.AppendAllText(Path.Combine(folder, "Log_" & Date.Today.ToString("yyyyMMdd", CultureInfo.InvariantCulture) & ".txt"), entry & Environment.NewLine)
        End Sub
    End Class
End Namespace
