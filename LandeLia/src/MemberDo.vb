''' <summary>
''' Carries one member's record as string and integer properties with no logic of its own: each
''' property reads and writes its backing field directly, with no validation, trimming or
''' conversion. Every string field starts as String.Empty and uid starts at 0, so a new instance
''' returns no Nothing values. Each setter stores whatever it is given, including Nothing, and after
''' that the matching getter returns Nothing.
''' </summary>
Public Class MemberDo
    ''' <summary>
    ''' Because 0 is the starting value, a caller cannot tell a uid that was never assigned from one
    ''' that was set to 0.
    ''' </summary>
    Private m_uid As Integer = 0
    Private m_phmem_code As String = String.Empty
    ''' <summary>
    ''' phmem_webid and phmem_webpw are kept exactly as assigned; this class neither checks nor
    ''' transforms them.
    ''' </summary>
    Private m_phmem_webid As String = String.Empty
    Private m_phmem_webpw As String = String.Empty
    Private m_phmem_name As String = String.Empty
    Private m_phmem_sangho As String = String.Empty
    ''' <summary>
    ''' phmem_licenseno, phmem_yoyangno, phmem_saupjano, phmem_hpno, phmem_telno, phmem_faxno and
    ''' phmem_postno are strings, so leading zeros and separators stay as given and no digit check
    ''' is made.
    ''' </summary>
    Private m_phmem_licenseno As String = String.Empty
    Private m_phmem_yoyangno As String = String.Empty
    Private m_phmem_saupjano As String = String.Empty
    Private m_phmem_uptae As String = String.Empty
    Private m_phmem_upjoung As String = String.Empty
    Private m_phmem_hpno As String = String.Empty
    Private m_phmem_telno As String = String.Empty
    Private m_phmem_faxno As String = String.Empty
    Private m_phmem_email As String = String.Empty
    Private m_phmem_postno As String = String.Empty
    Private m_phmem_addr1 As String = String.Empty
    Private m_phmem_addr2 As String = String.Empty
    ''' <summary>
    ''' phmem_gubun1 and phmem_gubun2 are free text; no set of allowed values is enforced here.
    ''' </summary>
    Private m_phmem_gubun1 As String = String.Empty
    Private m_phmem_gubun2 As String = String.Empty
    ''' <summary>
    ''' Three numbered slots each exist for orgid and orgna. Nothing in this class links slot 1 of
    ''' one to slot 1 of the other, and nothing requires the slots to be filled in order.
    ''' </summary>
    Private m_phmem_orgid1 As String = String.Empty
    Private m_phmem_orgid2 As String = String.Empty
    Private m_phmem_orgid3 As String = String.Empty
    Private m_phmem_orgna1 As String = String.Empty
    Private m_phmem_orgna2 As String = String.Empty
    Private m_phmem_orgna3 As String = String.Empty
    ''' <summary>
    ''' signdate, lastconndate and editdate are kept as text, so no date parsing happens here and
    ''' the format is whatever the caller supplies.
    ''' </summary>
    Private m_signdate As String = String.Empty
    Private m_lastconndate As String = String.Empty
    Private m_editdate As String = String.Empty
    ''' <summary>
    ''' smsid and smspwd are declared next to their properties but behave like the other string
    ''' fields, starting empty.
    ''' </summary>
    Private m_smsid As String = String.Empty
    Public Property smsid() As String
        Get
            Return m_smsid
        End Get
        Set(ByVal value As String)
            m_smsid = value
        End Set
    End Property

    Private m_smspwd As String = String.Empty
    ''' <summary>
    ''' Held as given, like phmem_webpw, as an ordinary in-memory string.
    ''' </summary>
    Public Property smspwd() As String
        Get
            Return m_smspwd
        End Get
        Set(ByVal value As String)
            m_smspwd = value
        End Set
    End Property

    ''' <summary>
    ''' Because uid is an Integer, assigning Nothing stores 0 rather than a null value.
    ''' </summary>
    Public Property uid() As Integer
        Get
            Return m_uid
        End Get
        Set(ByVal value As Integer)
            m_uid = value
        End Set
    End Property
    ''' <summary>
    ''' phmem_code is not checked for format or uniqueness, so two instances may carry the same
    ''' code.
    ''' </summary>
    Public Property phmem_code() As String
        Get
            Return m_phmem_code
        End Get
        Set(ByVal value As String)
            m_phmem_code = value
        End Set
    End Property
    Public Property phmem_webid() As String
        Get
            Return m_phmem_webid
        End Get
        Set(ByVal value As String)
            m_phmem_webid = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the stored text unchanged, so any caller that displays or sends it gets
    ''' exactly the value that was assigned.
    ''' </summary>
    Public Property phmem_webpw() As String
        Get
            Return m_phmem_webpw
        End Get
        Set(ByVal value As String)
            m_phmem_webpw = value
        End Set
    End Property
    Public Property phmem_name() As String
        Get
            Return m_phmem_name
        End Get
        Set(ByVal value As String)
            m_phmem_name = value
        End Set
    End Property
    Public Property phmem_sangho() As String
        Get
            Return m_phmem_sangho
        End Get
        Set(ByVal value As String)
            m_phmem_sangho = value
        End Set
    End Property
    Public Property phmem_licenseno() As String
        Get
            Return m_phmem_licenseno
        End Get
        Set(ByVal value As String)
            m_phmem_licenseno = value
        End Set
    End Property
    Public Property phmem_yoyangno() As String
        Get
            Return m_phmem_yoyangno
        End Get
        Set(ByVal value As String)
            m_phmem_yoyangno = value
        End Set
    End Property
    Public Property phmem_saupjano() As String
        Get
            Return m_phmem_saupjano
        End Get
        Set(ByVal value As String)
            m_phmem_saupjano = value
        End Set
    End Property
    Public Property phmem_uptae() As String
        Get
            Return m_phmem_uptae
        End Get
        Set(ByVal value As String)
            m_phmem_uptae = value
        End Set
    End Property
    Public Property phmem_upjoung() As String
        Get
            Return m_phmem_upjoung
        End Get
        Set(ByVal value As String)
            m_phmem_upjoung = value
        End Set
    End Property
    Public Property phmem_hpno() As String
        Get
            Return m_phmem_hpno
        End Get
        Set(ByVal value As String)
            m_phmem_hpno = value
        End Set
    End Property
    Public Property phmem_telno() As String
        Get
            Return m_phmem_telno
        End Get
        Set(ByVal value As String)
            m_phmem_telno = value
        End Set
    End Property
    Public Property phmem_faxno() As String
        Get
            Return m_phmem_faxno
        End Get
        Set(ByVal value As String)
            m_phmem_faxno = value
        End Set
    End Property
    ''' <summary>
    ''' No format check is made, so any text, including an empty string, is accepted as phmem_email.
    ''' </summary>
    Public Property phmem_email() As String
        Get
            Return m_phmem_email
        End Get
        Set(ByVal value As String)
            m_phmem_email = value
        End Set
    End Property
    Public Property phmem_postno() As String
        Get
            Return m_phmem_postno
        End Get
        Set(ByVal value As String)
            m_phmem_postno = value
        End Set
    End Property
    ''' <summary>
    ''' phmem_addr1 and phmem_addr2 are separate fields, and nothing here joins them into one value.
    ''' </summary>
    Public Property phmem_addr1() As String
        Get
            Return m_phmem_addr1
        End Get
        Set(ByVal value As String)
            m_phmem_addr1 = value
        End Set
    End Property
    Public Property phmem_addr2() As String
        Get
            Return m_phmem_addr2
        End Get
        Set(ByVal value As String)
            m_phmem_addr2 = value
        End Set
    End Property
    Public Property phmem_gubun1() As String
        Get
            Return m_phmem_gubun1
        End Get
        Set(ByVal value As String)
            m_phmem_gubun1 = value
        End Set
    End Property
    Public Property phmem_gubun2() As String
        Get
            Return m_phmem_gubun2
        End Get
        Set(ByVal value As String)
            m_phmem_gubun2 = value
        End Set
    End Property
    Public Property phmem_orgid1() As String
        Get
            Return m_phmem_orgid1
        End Get
        Set(ByVal value As String)
            m_phmem_orgid1 = value
        End Set
    End Property
    Public Property phmem_orgid2() As String
        Get
            Return m_phmem_orgid2
        End Get
        Set(ByVal value As String)
            m_phmem_orgid2 = value
        End Set
    End Property
    Public Property phmem_orgid3() As String
        Get
            Return m_phmem_orgid3
        End Get
        Set(ByVal value As String)
            m_phmem_orgid3 = value
        End Set
    End Property
    Public Property phmem_orgna1() As String
        Get
            Return m_phmem_orgna1
        End Get
        Set(ByVal value As String)
            m_phmem_orgna1 = value
        End Set
    End Property
    Public Property phmem_orgna2() As String
        Get
            Return m_phmem_orgna2
        End Get
        Set(ByVal value As String)
            m_phmem_orgna2 = value
        End Set
    End Property
    Public Property phmem_orgna3() As String
        Get
            Return m_phmem_orgna3
        End Get
        Set(ByVal value As String)
            m_phmem_orgna3 = value
        End Set
    End Property
    ''' <summary>
    ''' Setting signdate does not touch editdate or lastconndate; each date field changes only when
    ''' its own setter is called.
    ''' </summary>
    Public Property signdate() As String
        Get
            Return m_signdate
        End Get
        Set(ByVal value As String)
            m_signdate = value
        End Set
    End Property
    Public Property lastconndate() As String
        Get
            Return m_lastconndate
        End Get
        Set(ByVal value As String)
            m_lastconndate = value
        End Set
    End Property
    ''' <summary>
    ''' Like every string property here, editdate returns String.Empty until it is set, and callers
    ''' must tell that apart from a real date.
    ''' </summary>
    Public Property editdate() As String
        Get
            Return m_editdate
        End Get
        Set(ByVal value As String)
            m_editdate = value
        End Set
    End Property
End Class
