' Stand-in for the application's sign-in, which is not part of this code: it gives each new session
' the HoCode and CounterName set in Web.config's appSettings, and does nothing else.
Imports System.Configuration
Imports System.Web

Public Class SignInModule
    Implements IHttpModule

    Public Sub Init(ByVal context As HttpApplication) Implements IHttpModule.Init
        ' Under Mono the session is not there yet in Init: it is set once the request has acquired it.
        AddHandler context.PostAcquireRequestState, AddressOf SignIn
    End Sub

    Private Sub SignIn(ByVal sender As Object, ByVal e As EventArgs)
        Dim session As SessionState.HttpSessionState = CType(sender, HttpApplication).Context.Session
        If session IsNot Nothing AndAlso session.IsNewSession Then
            session("HoCode") = ConfigurationManager.AppSettings("HoCode")
            session("CounterName") = ConfigurationManager.AppSettings("CounterName")
        End If
    End Sub

    Public Sub Dispose() Implements IHttpModule.Dispose
    End Sub
End Class
