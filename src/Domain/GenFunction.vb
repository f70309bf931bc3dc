Imports System.IO
Imports System.Web.Hosting

Namespace Cylaza.Mediware.CAS.Domain

    Public Class GenFunction

        ' Appends the message, the two values that the caller passes with it, and the exception to the
        ' site's log file, App_Data/Casualty.log under the web root.
        Public Sub AddToLogFile(ByVal Message As String, ByVal ex As Exception, ByVal UserCode As String, ByVal ScreenName As String)
            File.AppendAllText(HostingEnvironment.MapPath("~/App_Data/Casualty.log"), DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & Message & " " & UserCode & " " & ScreenName & vbCrLf & ex.ToString() & vbCrLf)
        End Sub
    End Class
End Namespace
