''' <summary>
''' Holds plain settings objects. clsConfigCommon carries account and contact strings plus a list of
''' SoundSource entries, each a title and URL pair, and clsControlKey derives a set of control key
''' names from one index. None of them does any work beyond storing values; the constructors only
''' make sure every field starts with a usable value. The properties read and write their backing
''' fields directly, with no checks on what is assigned.
''' </summary>
Public Class clsConfigCommon
    ''' <summary>
    ''' Every string starts as "" and PlayList as an empty list, so callers can read the values or
    ''' append sounds without testing for Nothing. The PlayList setter can still replace the list,
    ''' including with Nothing.
    ''' </summary>
    Sub New()
        m_ID = ""
        m_Password = ""
        m_BizName = ""
        m_Tel = ""
        m_PrID = ""
        m_PrPwd = ""
        m_PlayList = New List(Of SoundSource)
    End Sub

    Private m_ID As String
    Public Property ID() As String
        Get
            Return m_ID
        End Get
        Set(ByVal value As String)
            m_ID = value
        End Set
    End Property

    Private m_Password As String
    Public Property Password() As String
        Get
            Return m_Password
        End Get
        Set(ByVal value As String)
            m_Password = value
        End Set
    End Property

    '20250221 조제변수추가
    Private m_PrID As String
    Public Property PrID() As String
        Get
            Return m_PrID
        End Get
        Set(ByVal value As String)
            m_PrID = value
        End Set
    End Property

    Private m_PrPwd As String
    Public Property PrPwd() As String
        Get
            Return m_PrPwd
        End Get
        Set(ByVal value As String)
            m_PrPwd = value
        End Set
    End Property

    Private m_BizName As String
    Public Property BizName() As String
        Get
            Return m_BizName
        End Get
        Set(ByVal value As String)
            m_BizName = value
        End Set
    End Property

    Private m_Tel As String
    Public Property Tel() As String
        Get
            Return m_Tel
        End Get
        Set(ByVal value As String)
            m_Tel = value
        End Set
    End Property

    Private m_PlayList As List(Of SoundSource)
    Public Property PlayList() As List(Of SoundSource)
        Get
            Return m_PlayList
        End Get
        Set(ByVal value As List(Of SoundSource))
            m_PlayList = value
        End Set
    End Property
End Class

Public Class SoundSource
    Sub New()
        m_title = ""
        m_url = ""
    End Sub
    ''' <summary>
    ''' Takes the title and URL exactly as given; no check is made for Nothing or empty values.
    ''' </summary>
    Sub New(vtitle As String, vurl As String)
        m_title = vtitle
        m_url = vurl
    End Sub

    Private m_title As String
    Public Property Title() As String
        Get
            Return m_title
        End Get
        Set(ByVal value As String)
            m_title = value
        End Set
    End Property

    Private m_url As String
    Public Property URL() As String
        Get
            Return m_url
        End Get
        Set(ByVal value As String)
            m_url = value
        End Set
    End Property
End Class

Public Class clsControlKey
    ''' <summary>
    ''' The parameterless constructor leaves the index at 0 and every name empty. The indexed
    ''' constructor called with 0 would instead give names ending in 0.
    ''' </summary>
    Sub New()
        key_index = 0
        key_tabpage = ""
        key_picclose = ""
        key_Imagelist = ""
    End Sub
    ''' <summary>
    ''' The names are built from key_index after KeyIndex has stored vAdd, so vAdd 3 gives
    ''' "KeyTabPage3", "KeyPicClose3" and "KeyImageList3".
    ''' </summary>
    Sub New(vAdd As Integer)
        KeyIndex = vAdd
        KeyTabPage = String.Format("KeyTabPage{0}", key_index)
        KeyPicClose = String.Format("KeyPicClose{0}", key_index)
        key_Imagelist = String.Format("KeyImageList{0}", key_index)
    End Sub

    Private key_index As Integer
    ''' <summary>
    ''' The properties are typed Object over typed fields, so each set converts the value
    ''' implicitly. Assigning a value that cannot become an Integer, such as "abc", throws an
    ''' InvalidCastException.
    ''' </summary>
    Public Property KeyIndex() As Object
        Get
            Return key_index
        End Get
        Set(ByVal Value As Object)
            key_index = Value
        End Set
    End Property

    Private key_tabpage As String
    Public Property KeyTabPage() As Object
        Get
            Return key_tabpage
        End Get
        Set(ByVal Value As Object)
            key_tabpage = Value
        End Set
    End Property

    Private key_picclose As String
    Public Property KeyPicClose() As Object
        Get
            Return key_picclose
        End Get
        Set(ByVal Value As Object)
            key_picclose = Value
        End Set
    End Property

    Private key_Imagelist As String
    Public Property KeyImageList() As Object
        Get
            Return key_Imagelist
        End Get
        Set(ByVal Value As Object)
            key_Imagelist = Value
        End Set
    End Property
End Class
