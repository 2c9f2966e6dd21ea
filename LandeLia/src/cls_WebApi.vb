''' <summary>
''' Calls PHP endpoints under the base address pUrl. The search methods post form fields to one
''' endpoint and reformat its delimited reply, and ApiLogIn posts credentials to a login endpoint
''' and unpacks its reply into an account object. Every search goes through the shared ApiSelect,
''' which does the HTTP work, decodes the body as UTF-8 and turns failures into a False result with
''' a message. The GetBranch overloads and GetPharmacist differ only in which of OrgID1, OrgID2 and
''' PharmSh carry a value; all of them send OrgSh 1.
''' </summary>
Public Class cls_WebApi
    '*조직검색 cnt리턴
    Public Function GetBranch(ByRef rResult As String) As Long
        Dim NVC = New Collections.Specialized.NameValueCollection()
        Dim rApiResult As String = String.Empty
        Dim arr() As String
        Dim rCnt As Long = 0
        Dim rMsg As String = ""

        NVC.Add("OrgSh", "1")
        NVC.Add("OrgID1", "")
        NVC.Add("OrgID2", "")
        NVC.Add("PharmSh", "")

        If ApiSelect("pm_prsms_api.php", rApiResult, NVC, rMsg) = True Then
            If rApiResult = "NONE" Or rApiResult = "" Then
                Return 0
            End If
            'cnt리턴
            arr = Split(rApiResult, "|")
            rCnt = arr.Length

            rApiResult = rApiResult.Replace("^", vbTab)
            rApiResult = rApiResult.Replace("|", vbCr)

            rResult = rApiResult
            Return rCnt
        Else
            ' ApiSelect fails on an exception or an empty reply, and in both cases rApiResult is
            ' still String.Empty, so rResult becomes "" and the count is 0. The message in rMsg is
            ' dropped.
            rResult = rApiResult
            Return rCnt
        End If
    End Function
    '*조직검색 cnt리턴
    Public Function GetBranch(vBranch As String, ByRef rResult As String) As Long
        Dim NVC = New Collections.Specialized.NameValueCollection()
        Dim rApiResult As String = String.Empty
        Dim arr() As String
        Dim rCnt As Long = 0
        Dim rMsg As String = ""

        NVC.Add("OrgSh", "1")
        NVC.Add("OrgID1", vBranch)
        NVC.Add("OrgID2", "")
        NVC.Add("PharmSh", "")

        If ApiSelect("pm_prsms_api.php", rApiResult, NVC, rMsg) = True Then
            If rApiResult = "NONE" Or rApiResult = "" Then
                Return 0
            End If
            'cnt리턴
            arr = Split(rApiResult, "|")
            rCnt = arr.Length

            rApiResult = rApiResult.Replace("^", vbTab)
            rApiResult = rApiResult.Replace("|", vbCr)

            rResult = rApiResult
            Return rCnt
        Else
            rResult = rApiResult
            Return rCnt
        End If
    End Function
    '*조직검색 cnt리턴
    Public Function GetBranch(vBranch As String, vChapter As String, ByRef rResult As String) As Long
        Dim NVC = New Collections.Specialized.NameValueCollection()
        Dim rApiResult As String = String.Empty
        Dim arr() As String
        Dim rCnt As Long = 0
        Dim rMsg As String = ""

        NVC.Add("OrgSh", "1")
        NVC.Add("OrgID1", vBranch)
        NVC.Add("OrgID2", vChapter)
        NVC.Add("PharmSh", "")

        If ApiSelect("pm_prsms_api.php", rApiResult, NVC, rMsg) = True Then
            If rApiResult = "NONE" Or rApiResult = "" Then
                Return 0
            End If
            'cnt리턴
            arr = Split(rApiResult, "|")
            rCnt = arr.Length

            rApiResult = rApiResult.Replace("^", vbTab)
            rApiResult = rApiResult.Replace("|", vbCr)

            rResult = rApiResult
            Return rCnt
        Else
            rResult = rApiResult
            Return rCnt
        End If
    End Function
    '*약사번호리스트 cnt리턴 
    Public Function GetPharmacist(vPharmacist As String, ByRef rResult As String) As Long
        Dim NVC = New Collections.Specialized.NameValueCollection()
        Dim rApiResult As String = String.Empty
        Dim arr() As String
        Dim rCnt As Long = 0
        Dim rMsg As String = ""

        NVC.Add("OrgSh", "1")
        NVC.Add("OrgID1", "")
        NVC.Add("OrgID2", "")
        NVC.Add("PharmSh", vPharmacist)

        If ApiSelect("pm_prsms_api.php", rApiResult, NVC, rMsg) = True Then
            If rApiResult = "NONE" Or rApiResult = "" Then
                Return 0
            End If
            'cnt리턴
            arr = Split(rApiResult, "|")
            rCnt = arr.Length

            rApiResult = rApiResult.Replace("^", vbTab)
            rApiResult = rApiResult.Replace("|", vbCr)

            rResult = rApiResult
            Return rCnt
        Else
            rResult = rApiResult
            Return rCnt
        End If
    End Function

    ''' <summary>
    ''' With no collection, the method does a GET through DownloadString. Otherwise it POSTs the
    ''' pairs as a form with UploadValues and decodes the returned bytes as UTF-8.
    ''' </summary>
    Public Shared Function ApiSelect(vSubUrl As String, ByRef rResult As String, Optional ByRef vNVC As Collections.Specialized.NameValueCollection = Nothing, Optional ByRef rMsg As String = "") As Boolean
        Dim oWebClient As New Net.WebClient()
        Dim sFullUrl As String = (pUrl & "/") + vSubUrl
        ApiSelect = False
        Try
            oWebClient.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
            If vNVC Is Nothing Then
                oWebClient.Encoding = System.Text.Encoding.UTF8
                rResult = oWebClient.DownloadString(New Uri(sFullUrl))
            Else
                rResult = System.Text.Encoding.UTF8.GetString(oWebClient.UploadValues(New Uri(sFullUrl), "POST", vNVC))
            End If
            ' An empty body counts as failure, so a True result always comes with some text in
            ' rResult.
            If String.IsNullOrEmpty(rResult) Then
                rMsg = "자료없음"
                Return False
            End If
            rMsg = "성공"
            Return True
        Catch ex As Exception
            '20250612카카오야ㅓ추가
            rMsg = ex.Message

            ' Any exception is logged with its stack trace under "ApiSelect", and its message goes
            ' back through rMsg.
            ErrorLog.Error_Log(ex.Message, ex.StackTrace, "ApiSelect")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' rClass must already refer to an AccountVm, because the Finally block writes into it on every
    ''' path, including early exits.
    ''' </summary>
    Public Shared Function ApiLogIn(vID As String, vPWD As String, ByRef rClass As AccountVm, Optional ByRef rMsg As String = "") As Boolean
        Dim oWebClient As New System.Net.WebClient()
        Dim sFullUrl As String = pUrl & "/pm_prlogin.php"
        Dim nvc As New System.Collections.Specialized.NameValueCollection()
        ApiLogIn = False
        nvc.Add("sLoginID", vID)
        nvc.Add("sLoginPW", vPWD)

        Dim aLoginResult As New LoginResultDo
        Dim aMember As New MemberDo
        Dim rApiResult As String
        Dim arr() As String
        aLoginResult.IsLogin = 0
        Try
            oWebClient.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
            rApiResult = System.Text.Encoding.UTF8.GetString(oWebClient.UploadValues(New Uri(sFullUrl), "POST", nvc))
            If String.IsNullOrEmpty(rApiResult) Then
                rMsg = "로그인 실패"
                Exit Function
            End If
            ' These early exits still run Finally, so rClass gets an empty member and IsLogin 0,
            ' and the method returns False.
            If rApiResult = "1^2" Then
                rMsg = "로그인 실패"
                Exit Function
            End If

            arr = rApiResult.Split("^")

            ' The reply is "^"-separated. A first field of "12" or "11" reports a wrong password
            ' or ID; anything else is read as success and needs at least twelve fields, using
            ' indices 2 to 11. A shorter reply throws IndexOutOfRangeException, which the general
            ' Catch logs, leaving IsLogin at 0.
            Select Case arr(0)
                Case "12"
                    rMsg = "비밀번호가 틀립니다. 비밀번호를 확인하세요."
                Case "11"
                    rMsg = "아이디가 틀립니다. 아이디를 확인하세요."
                Case Else
                    With aMember
                        .phmem_code = arr(2)
                        .phmem_sangho = arr(3)
                        .phmem_name = arr(4)
                        .phmem_orgid1 = arr(5)
                        .phmem_orgid2 = arr(6)
                        .phmem_orgid3 = arr(7)
                        .phmem_webid = vID
                        ' An empty field 10 gives an empty smsid; otherwise the value is prefixed
                        ' with "PWBS_".
                        .smsid = IIf(arr(10) = "", "", "PWBS_" & arr(10))
                        .smspwd = arr(11)

                        aLoginResult.MainStartURL = pUrl & "/" & arr(9)
                    End With

                    aLoginResult.IsLogin = 1
                    rMsg = "로그인성공"
            End Select

        Catch ex2 As System.Net.WebException
            ' Network failures are reported through rMsg without being logged, unlike other
            ' exceptions.
            rMsg = ex2.Message
        Catch ex As Exception
            '20250612카카오야ㅓ추가
            rMsg = ex.Message

            ErrorLog.Error_Log(ex.Message, ex.StackTrace, "ApiLogIn")
        Finally
            ' The return value is the IsLogin flag, so only a reply that reached the success
            ' branch returns True.
            rClass.Member = aMember
            rClass.Login = aLoginResult
            ApiLogIn = (aLoginResult.IsLogin = 1)
        End Try
    End Function
End Class
