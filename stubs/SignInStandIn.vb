' Stand-in for the hospital system's sign-in, which is not part of this page: it puts the hospital
' code and user code of web.config's settings HoCode and UserCode into a session that has none,
' as the sign-in would after a user logs on. Registered in site/web.config as an HTTP module.
Imports System.Configuration
Imports System.Web

Public Class SignInStandIn
    Implements IHttpModule

    Public Sub Init(ByVal app As HttpApplication) Implements IHttpModule.Init
        AddHandler app.PostAcquireRequestState,
            Sub()
                Dim session As SessionState.HttpSessionState = app.Context.Session
                If session Is Nothing OrElse session("HoCode") IsNot Nothing Then Exit Sub
                session("HoCode") = ConfigurationManager.AppSettings("HoCode")
                session("UserCode") = ConfigurationManager.AppSettings("UserCode")
            End Sub
    End Sub

    Public Sub Dispose() Implements IHttpModule.Dispose
    End Sub
End Class
