' Stand-in for the bank's sign-in: while the session holds no signed-in user, signs in the user
' whose login name the appSetting "SignInLogin" gives, filling the session values that
' SessionHelper and the page read, as the bank's sign-in does.
Imports System.Configuration

Namespace MelleLio.WsHelpDesk.Proxy

    Public Class SignInModule
        Implements IHttpModule

        Public Sub Init(ByVal application As HttpApplication) Implements IHttpModule.Init
            AddHandler application.PostAcquireRequestState, AddressOf SignIn
        End Sub

        Private Sub SignIn(ByVal sender As Object, ByVal e As EventArgs)
            Dim session As SessionState.HttpSessionState = HttpContext.Current.Session
            If session Is Nothing OrElse session("UserId") IsNot Nothing Then Return
            Dim user As DataRow = HelpDeskStore.FindUser("LoginName", ConfigurationManager.AppSettings("SignInLogin"))
            If user Is Nothing Then Return
            session("UserId") = CInt(user("UserId"))
            session("LoginName") = user("LoginName").ToString()
            session("OrgElementId") = CInt(user("OrgElementId"))
            session("ClientId") = CInt(user("ClientId"))
            session("ParentLoginId") = CInt(user("ParentLoginId"))
            session("IS_TRANPASSWORD_REQUIRED") = user("IsTranPasswordRequired").ToString()
            session("IS_PROFILEPASSWORD_REQUIRED") = CBool(user("IsProfilePasswordRequired"))
        End Sub

        Public Sub Dispose() Implements IHttpModule.Dispose
        End Sub

    End Class

End Namespace
