''' <summary>
''' Shared helpers of the pages: the session check, date and time conversion and the error log.
''' </summary>
Public Class GenFunction

    ''' <summary>
    ''' Sends a request whose session holds no HoCode to the sign-in page, which returns to this address.
    ''' </summary>
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If context.Session("HoCode") Is Nothing Then
            context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
        End If
    End Sub

    ''' <summary>
    ''' Reads text written exactly in the given format; text that does not fit raises a FormatException.
    ''' </summary>
    Public Sub ConvertToDate(ByVal text As String, ByRef value As DateTime, ByVal format As String)
        value = DateTime.ParseExact(text, format, CultureInfo.InvariantCulture)
    End Sub

    Public Sub ConvertToTime(ByVal text As String, ByRef value As DateTime, ByVal format As String)
        ConvertToDate(text, value, format)
    End Sub

    ''' <summary>
    ''' Appends one entry to the error log, App_Data/ErrorLog.txt unless the ErrorLogFile setting names another.
    ''' </summary>
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal detail1 As String, ByVal detail2 As String)
        Dim path As String = Hosting.HostingEnvironment.MapPath(If(ConfigurationManager.AppSettings("ErrorLogFile"), "~/App_Data/ErrorLog.txt"))
        File.AppendAllText(path, String.Format("{0:yyyy-MM-dd HH:mm:ss} {1}{2}{3}{2}{4} {5}{2}{2}", DateTime.Now, message, Environment.NewLine, ex, detail1, detail2))
    End Sub

End Class
