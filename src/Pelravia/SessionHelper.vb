Namespace Pelravia.Bank

    ''' <summary>The signed-in user, read from the session that sign-in fills.</summary>
    Public Class SessionHelper

        Public Class SessionUser
            Public Property UserId As Integer
            Public Property LoginName As String
            Public Property OrgElementId As Integer
        End Class

        Public Shared ReadOnly Property User() As SessionUser
            Get
                ' Builds a fresh SessionUser on every read from three keys that sign-in stores;
                ' CInt turns a missing key into 0, so before sign-in UserId and OrgElementId read
                ' 0 instead of failing.
                Return New SessionUser With {.UserId = CInt(Session("UserId")), .LoginName = CStr(Session("LoginName")), .OrgElementId = CInt(Session("OrgElementId"))}
            End Get
        End Property

        Public Shared ReadOnly Property LoggedInClientId() As Integer
            Get
                ' ClientId is its own session key, separate from UserId; a missing key reads as 0.
                Return CInt(Session("ClientId"))
            End Get
        End Property

        Public Shared ReadOnly Property LoggedInUserId() As Integer
            Get
                Return CInt(Session("UserId"))
            End Get
        End Property

        Public Shared ReadOnly Property IsProfilePasswordRequired() As Boolean
            Get
                ' CBool turns a missing key into False, so the profile password then counts as not
                ' required.
                Return CBool(Session("IS_PROFILEPASSWORD_REQUIRED"))
            End Get
        End Property

        Private Shared ReadOnly Property Session() As SessionState.HttpSessionState
            Get
                ' Reads the current request's session, so every property here works only inside a
                ' request that has session state.
                Return HttpContext.Current.Session
            End Get
        End Property

    End Class

End Namespace
