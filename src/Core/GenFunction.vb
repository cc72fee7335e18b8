Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' Reads and writes through the EMR database; the methods below check sign-in, format and parse
    ''' dates, and log failures.
    ''' </summary>
    Public Class GenFunction

        ' Sends the browser to the EMR's sign-in page, with the address to come back to, when no user is signed in.
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            ' A missing session and a session with no UserCode both count as signed out.
            If context.Session Is Nothing OrElse String.IsNullOrEmpty(CStr(context.Session("UserCode"))) Then
                ' ReturnUrl holds the raw path and query, encoded; True ends the response so the
                ' page goes no further.
                context.Response.Redirect(ConfigurationManager.AppSettings("SignInUrl") & "?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl), True)
            End If
        End Sub

        Public Function GetDateString(value As Date, format As String) As String
            ' Invariant culture keeps / and : literal and AM/PM in English on any server.
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        Public Function ConvertToDate(text As String, ByRef value As Date, format As String) As Boolean
            ' Text must match the format exactly; under hh:mm tt, 07:00 PM gives 19:00.
            Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
        End Function

        Public Sub AddToLogFile(message As String, ex As Exception, info1 As String, info2 As String)
            Dim path As String = Hosting.HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFile"))
            ' Creates the folder first, so the very first entry can be written.
            Directory.CreateDirectory(System.IO.Path.GetDirectoryName(path))
            File.AppendAllText(path, Date.Now.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & Environment.NewLine & ex.ToString() & Environment.NewLine)
        End Sub

    End Class
End Namespace
