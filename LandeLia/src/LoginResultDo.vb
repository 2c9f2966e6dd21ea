''' <summary>
''' Holds the outcome of a login: IsLogin starts at 0, LoginResult starts empty, and MainStartURL
''' keeps its built-in address until a caller replaces it.
''' </summary>
Public Class LoginResultDo
    ''' <summary>
    ''' Typed as Integer rather than Boolean, so nothing here limits IsLogin to 0 or 1.
    ''' </summary>
    Private m_IsLogin As Integer = 0
    Public Property IsLogin() As Integer
        Get
            Return m_IsLogin
        End Get
        Set(ByVal value As Integer)
            m_IsLogin = value
        End Set
    End Property

    Private m_LoginResult As String = String.Empty
    Public Property LoginResult() As String
        Get
            Return m_LoginResult
        End Get
        Set(ByVal value As String)
            m_LoginResult = value
        End Set
    End Property

    Private m_MainStartURL As String = "http://messenger.example/start.php"
    Public Property MainStartURL() As String
        Get
            Return m_MainStartURL
        End Get
        Set(ByVal value As String)
            m_MainStartURL = value
        End Set
    End Property
End Class
