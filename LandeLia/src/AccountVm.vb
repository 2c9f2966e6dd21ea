''' <summary>
''' Holds one LoginResultDo and one MemberDo side by side; each starts as a new default instance, so
''' neither property returns Nothing until a caller assigns Nothing.
''' </summary>
Public Class AccountVm
    Private m_Login As New LoginResultDo
    Public Property Login() As LoginResultDo
        Get
            Return m_Login
        End Get
        Set(ByVal value As LoginResultDo)
            m_Login = value
        End Set
    End Property


    Private m_Member As New MemberDo
    Public Property Member() As MemberDo
        Get
            Return m_Member
        End Get
        Set(ByVal value As MemberDo)
            m_Member = value
        End Set
    End Property


End Class
