''' <summary>
''' Holds three strings: a level code, a group name and a home page. All three are set together
''' through the only constructor and can be changed afterwards through the properties.
''' </summary>
Public Class PharmGroupDo
    Private m_LevelCode As String
    Private m_PharmGroupName As String
    Private m_HomePage As String
    Public Property LevelCode() As String
        Get
            Return m_LevelCode
        End Get
        Set(ByVal value As String)
            m_LevelCode = value
        End Set
    End Property
    Public Property PharmGroupName() As String
        Get
            Return m_PharmGroupName
        End Get
        Set(ByVal value As String)
            m_PharmGroupName = value
        End Set
    End Property
    Public Property HomePage() As String
        Get
            Return m_HomePage
        End Get
        Set(ByVal value As String)
            m_HomePage = value
        End Set
    End Property
    ''' <summary>
    ''' Declaring this constructor removes the implicit parameterless one, so every instance needs
    ''' all three values. Nothing is accepted and stored as given.
    ''' </summary>
    Public Sub New(ByVal vLevelcode As String, ByVal vPharmGroupName As String, ByVal vHomePage As String)
        LevelCode = vLevelcode
        PharmGroupName = vPharmGroupName
        HomePage = vHomePage
    End Sub
End Class
