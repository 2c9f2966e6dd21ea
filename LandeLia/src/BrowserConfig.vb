''' <summary>
''' Loads browser and main-window settings from the file gs_IniFileName once, in the constructor,
''' through pfGet_IniFile, and then serves them as in-memory properties. PopupBlock is the
''' exception: its getter reads the file again on every access and its setter writes YES or NO back,
''' while every other setter changes only its field and nothing here saves it. On/off values are
''' read as "1"/"0" text, except PopupBlock, which uses "YES"/"NO".
''' </summary>
Public Class BrowserConfig
    ''' <summary>
    ''' Set to String.Empty by the constructor and never read from or written to the settings file.
    ''' </summary>
    Private m_LastHomePage As String

    Private m_HomePage As String
    Private m_AutoStart As Boolean
    Private m_MaxWindow As Boolean
    Private m_HomePageOption As Integer
    Private m_SearchEngine As Integer
    Private m_Popupblock As Boolean
    ''' <summary>
    ''' Not stored in the settings file; the constructor resets it to 0 on every new instance.
    ''' </summary>
    Private m_blockcount As Integer
    ''' <summary>
    ''' FormWidth, FormHeight, LocationX and LocationY are not loaded by the constructor, so they
    ''' stay 0 until a caller assigns them.
    ''' </summary>
    Private m_FormWidth As Integer
    Private m_FormHeight As Integer
    Private m_LocationX As Integer
    Private m_LocationY As Integer
    Private m_LastPage As Boolean
    Private m_PopupAlarm As Boolean



    Private m_MainFormPosition As Integer

    Private m_MainLocationX As Integer
    Private m_MainLocationY As Integer
    Private m_MainTopMost As Boolean

    Public Property MainTopMost() As Boolean
        Get
            Return m_MainTopMost
        End Get
        Set(ByVal value As Boolean)
            m_MainTopMost = value

        End Set
    End Property

    Public Property MainLocationX() As Integer
        Get
            Return m_MainLocationX
        End Get
        Set(ByVal value As Integer)
            m_MainLocationX = value

        End Set
    End Property

    Public Property MainLocationY() As Integer
        Get
            Return m_MainLocationY
        End Get
        Set(ByVal value As Integer)
            m_MainLocationY = value

        End Set
    End Property

    Public Property FormWidth() As Integer
        Get
            Return m_FormWidth
        End Get
        Set(ByVal value As Integer)
            m_FormWidth = value

        End Set
    End Property
    Public Property FormHeight() As Integer
        Get
            Return m_FormHeight
        End Get
        Set(ByVal value As Integer)
            m_FormHeight = value

        End Set
    End Property

    Public Property LocationX() As Integer
        Get
            Return m_LocationX
        End Get
        Set(ByVal value As Integer)
            m_LocationX = value

        End Set
    End Property
    Public Property LocationY() As Integer
        Get
            Return m_LocationY
        End Get
        Set(ByVal value As Integer)
            m_LocationY = value

        End Set
    End Property


    ''' <summary>
    ''' Unlike the other properties, the getter ignores the cached field and re-reads the stored key
    ''' on every call: a stored YES gives True, and anything else gives False.
    ''' </summary>
    Public Property PopupBlock() As Boolean
        Get
            ' YES이면 True 리턴
            m_Popupblock = IIf(pfGet_IniFile("CONFIG", "m_Popupblock", "", gs_IniFileName) = "YES", True, False)
            Return m_Popupblock
        End Get
        Set(ByVal value As Boolean)
            ' Writes YES or NO to the file first and then updates the field, so the next get reads
            ' back the value just set.
            pfSet_IniFile("CONFIG", "m_Popupblock", IIf(value = True, "YES", "NO"), gs_IniFileName)
            m_Popupblock = value
        End Set
    End Property

    Public Property BlockCount() As Integer
        Get
            Return m_blockcount
        End Get
        Set(ByVal value As Integer)
            m_blockcount = value
        End Set
    End Property

    ''' <summary>
    ''' Adds vAddCnt to the running count, so 3 plus 2 gives 5 and a negative value lowers it; the
    ''' count is never saved.
    ''' </summary>
    Public Sub Add_BlockCount(ByVal vAddCnt As Integer)
        m_blockcount = m_blockcount + vAddCnt
    End Sub

   
    Public Property MainFormPosition() As Integer
        Get
            Return m_MainFormPosition
        End Get
        Set(ByVal value As Integer)
            m_MainFormPosition = value
        End Set
    End Property

    Public Property SearchEngine() As Integer
        Get
            Return m_SearchEngine
        End Get
        Set(ByVal value As Integer)
            m_SearchEngine = value
        End Set
    End Property

    Public Property HomePageOption() As Integer
        Get
            Return m_HomePageOption
        End Get
        Set(ByVal value As Integer)
            m_HomePageOption = value
        End Set
    End Property

    Public Property MaxWindow() As Boolean
        Get
            Return m_MaxWindow
        End Get
        Set(ByVal value As Boolean)
            m_MaxWindow = value
        End Set
    End Property

    Public Property AutoStart() As Boolean
        Get
            Return m_AutoStart
        End Get
        Set(ByVal value As Boolean)
            m_AutoStart = value
        End Set
    End Property

    Public Property LastHomePage() As String
        Get
            Return m_LastHomePage
        End Get
        Set(ByVal value As String)
            m_LastHomePage = value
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

    Public Property LastPage() As Boolean
        Get
            Return m_LastPage
        End Get
        Set(ByVal value As Boolean)
            m_LastPage = value
        End Set
    End Property
    Public Property PopupAlarm() As Boolean
        Get
            Return m_PopupAlarm
        End Get
        Set(ByVal value As Boolean)
            m_PopupAlarm = value
        End Set
    End Property

    Public Sub New()
        m_Popupblock = False
        m_LastHomePage = String.Empty
        m_HomePage = pfGet_IniFile("WebConfig", "Homepage", pUrl, gs_IniFileName)
        ' A stored value of exactly "1" gives 1 and anything else gives 0, and that Integer
        ' becomes a Boolean on assignment, so 1 is True and 0 is False; MaxWindow, LastPage and
        ' PopupAlarm follow the same rule.
        m_AutoStart = If(pfGet_IniFile("Config", "AutoStart", 0, gs_IniFileName) = "1", 1, 0)
        m_MaxWindow = If(pfGet_IniFile("Config", "MaxWindow", 0, gs_IniFileName) = "1", 1, 0)
        ' The text read here is converted to Integer implicitly, so a stored value that is not
        ' numeric makes the conversion throw and the constructor fail; SearchEngine and
        ' MainFormPosition are converted the same way.
        m_HomePageOption = pfGet_IniFile("WebConfig", "HomepageOption", "1", gs_IniFileName)
        m_SearchEngine = pfGet_IniFile("WebConfig", "SearchEngine", "1", gs_IniFileName)
        ' Goes through the PopupBlock getter, which reads the file again, so the False set at the
        ' start of the constructor is replaced by whether the stored key equals YES.
        m_Popupblock = PopupBlock

        BlockCount = 0

        m_LastPage = If(pfGet_IniFile("WebConfig", "LastPage", 0, gs_IniFileName) = "1", 1, 0)
        m_PopupAlarm = If(pfGet_IniFile("WebConfig", "PopupAlarm", 0, gs_IniFileName) = "1", 1, 0)

        m_MainFormPosition = pfGet_IniFile("Config", "MainFormPosition", "5", gs_IniFileName)

        ' MainLocationX and MainLocationY come from the MainForm section and are converted to
        ' Integer the same way as the values above.
        m_MainLocationX = pfGet_IniFile("MainForm", "MainLocationX", "0", gs_IniFileName)
        m_MainLocationY = pfGet_IniFile("MainForm", "MainLocationY", "0", gs_IniFileName)
        ' The test is the reverse of the others: only a stored "0" gives False. Any other value,
        ' including the "1" passed here, gives True, so MainTopMost starts True unless the file
        ' says "0".
        m_MainTopMost = If(pfGet_IniFile("MainForm", "TopMost", "1", gs_IniFileName) = "0", 0, 1)

    End Sub

   

End Class
