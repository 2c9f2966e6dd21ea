Imports System.IO
Imports System.Reflection
Imports Xunit

' The program's own calls to the pharmacy web API, the SMS service and the MMS upload, against the
' stand-in server (StandInFixture). frmBizMessenger's private methods are called by reflection on a
' form that is never shown; a timer answers the message boxes and the input box.
<Collection("StandIn")>
Public Class ServerTests
    Private ReadOnly pServer As StandInFixture
    Private ReadOnly pForm As frmBizMessenger

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with demo001 logged into the
    ''' shared pLoginResult. The login comes before the form is built, so the form sees a member
    ''' from the start; tests that need another member log in again.
    ''' </summary>
    Public Sub New(pFixture As StandInFixture)
        pServer = pFixture
        pLoginResult = New AccountVm
        cls_WebApi.ApiLogIn("demo001", "1111", pLoginResult)
        pForm = New frmBizMessenger
    End Sub

    ''' <summary>
    ''' The path CallForm's timer types into the open-file dialog. Set it before calling a method
    ''' that opens one.
    ''' </summary>
    Private sOpenFile As String

    ''' <summary>
    ''' Depth first, each control before its children. A dialog's inner combo and buttons are found
    ''' at any depth.
    ''' </summary>
    Private Shared Function AllControls(pParent As Control) As List(Of Control)
        AllControls = New List(Of Control)
        For Each pChild As Control In pParent.Controls
            AllControls.Add(pChild)
            AllControls.AddRange(AllControls(pChild))
        Next
    End Function

    ''' <summary>
    ''' The private method runs on the test thread. A message box or dialog it opens runs its own
    ''' message loop, which still fires the timer's Tick, so the dialog is answered and the call
    ''' returns. An exception from the method comes out wrapped by reflection.
    ''' </summary>
    Private Function CallForm(sName As String, ParamArray arrArgs As Object()) As Object
        Dim pMethod As MethodInfo = GetType(frmBizMessenger).GetMethod(sName, BindingFlags.NonPublic Or BindingFlags.Instance)
        Using pTimer As New Timer With {.Interval = 100}
            AddHandler pTimer.Tick,
                Sub()
                    For Each pOpen As Form In Application.OpenForms.Cast(Of Form).ToList
                        If pOpen.GetType.Name = "MessageBoxForm" Then pOpen.Close()
                        ' "인사" is the title SaveMessage_WithTitle_IsRecorded expects in the saved
                        ' record.
                        If TypeOf pOpen Is frmInputBox Then CType(pOpen, frmInputBox).txtINPUT_DATA.Text = "인사" : CType(pOpen, frmInputBox).btnOK.PerformClick()
                        ' Closing these without pressing import is what
                        ' ImportDialogs_ClosedWithoutImport_AddNothing checks.
                        If TypeOf pOpen Is frmExcelImport Or TypeOf pOpen Is frmContactPointList Then pOpen.Close()
                        ' Mono's open-file dialog: the file name box is its editable combo.
                        If pOpen.GetType.Name = "DialogForm" Then
                            Dim pControls As List(Of Control) = AllControls(pOpen)
                            ' The exact-type test keeps out combo subclasses in the dialog,
                            ' leaving the plain editable one that holds the file name.
                            pControls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown And c.GetType Is GetType(ComboBox)).Text = sOpenFile
                            pControls.OfType(Of Button).First(Function(c) c.Text.Contains("Open")).PerformClick()
                        End If
                    Next
                End Sub
            pTimer.Start()
            ' Returning inside Using disposes the timer only after the invoked method has
            ' returned.
            Return pMethod.Invoke(pForm, arrArgs)
        End Using
    End Function

    ' The newest record the stand-in wrote into sent/ or saved/.
    Private Function LastRecord(sFolder As String) As String
        Return File.ReadAllText(Directory.GetFiles(Path.Combine(pServer.DataFolder, sFolder)).Max)
    End Function

    <Fact>
    Public Sub ApiLogIn_KnownMember_FillsMemberAndSmsAccount()
        Dim pAccount As New AccountVm

        Assert.True(cls_WebApi.ApiLogIn("demo001", "1111", pAccount))
        Assert.Equal("샘플약국", pAccount.Member.phmem_sangho)
        Assert.Equal("PWBS_demo001", pAccount.Member.smsid)
        Assert.Equal("sms1111", pAccount.Member.smspwd)
        ' The main page's address is built from the API's base address.
        Assert.Equal(pServer.ApiUrl & "/main.php", pAccount.Login.MainStartURL)
    End Sub

    <Theory>
    <InlineData("nobody", "1111", "아이디가 틀립니다. 아이디를 확인하세요.")>
    <InlineData("demo001", "9999", "비밀번호가 틀립니다. 비밀번호를 확인하세요.")>
    Public Sub ApiLogIn_WrongIdOrPassword_Fails(sID As String, sPW As String, sExpected As String)
        Dim sMsg As String = ""

        Assert.False(cls_WebApi.ApiLogIn(sID, sPW, New AccountVm, sMsg))
        Assert.Equal(sExpected, sMsg)
    End Sub

    <Fact>
    Public Sub GetBranch_ListsBranchesChaptersAndPharmacies()
        Dim pApi As New cls_WebApi
        Dim sRows As String = ""

        ' Zero, one or two codes choose branches, a branch's chapters or a chapter's pharmacies.
        ' Rows are joined by vbCr and fields by tabs, and the return value is the row count. C0102
        ' gives 0.
        Assert.Equal(2, pApi.GetBranch(sRows))
        Assert.Equal("B01" & vbTab & "서울지부" & vbCr & "B02" & vbTab & "부산지부", sRows)
        Assert.Equal(2, pApi.GetBranch("B01", sRows))
        Assert.StartsWith("C0101" & vbTab & "강남분회" & vbCr, sRows)
        Assert.Equal(3, pApi.GetBranch("B01", "C0101", sRows))
        Assert.Contains("0" & vbTab & "01033334444" & vbTab & "건강약국", sRows)
        Assert.Equal(0, pApi.GetBranch("B01", "C0102", sRows))
    End Sub

    <Theory>
    <InlineData("demo001", "1111", "sms1111", 1, "김약사 님")>
    <InlineData("demo001", "1111", "wrong", -1, "로그인 실패")>
    <InlineData("demo002", "2222", "", 0, "미가입회원")>
    Public Sub BizMessengerLogin_ChecksSmsAccount(sID As String, sPassword As String, sPW As String, iExpected As Integer, sLabel As String)
        cls_WebApi.ApiLogIn(sID, sPassword, pLoginResult)
        ' Overwriting smspwd after login chooses the case: the right password gives 1, a wrong one
        ' -1, and an empty one on demo002 gives 0.
        pLoginResult.Member.smspwd = sPW

        Assert.Equal(iExpected, CallForm("BIZMESSENGER_LOGIN"))
        Assert.Equal(sLabel, pForm.lblCUSTOMER.Text)
        If iExpected = 1 Then Assert.Equal(200, lBIZ_MMSPRICE)
    End Sub

    <Fact>
    Public Sub AddressBook_SavedFromRecipients_LoadsBackByName()
        ' Row 1 holds the recipient; the text is set straight into the cells, not through the
        ' grid's handlers.
        pForm.fpsCUST_LIST.MaxRows = 2
        sprSetText(pForm.fpsCUST_LIST, 2, 1, "010-1234-5678")
        sprSetText(pForm.fpsCUST_LIST, 3, 1, "홍길동")
        pForm.txtADDRESS_SAVE.Text = "단골"

        ' After saving, the grid is reloaded from the saved book. The name and number come back in
        ' row 1, and the combo shows the group. Saving the same group name again returns the
        ' duplicate message.
        CallForm("btnADDRESS_SAVE_Click", Nothing, EventArgs.Empty)

        Dim sName As String = "", sPhone As String = ""
        sprGetText(pForm.fpsCUST_LIST, 3, 1, sName)
        sprGetText(pForm.fpsCUST_LIST, 2, 1, sPhone)
        Assert.Equal("단골", pForm.cboADDRESS_BOOK.Text)
        Assert.Equal("홍길동 010-1234-5678", sName & " " & sPhone)
        Assert.Equal("동일한 주소록이 존재합니다.(그룹명 중복)", CallForm("BIZMESSENGER_SET_ADDRESSGROUP", "단골", "김철수|01098765432=="))
    End Sub

    ' A dialog closed without importing adds nothing, though the last import's table is still there.
    <Fact>
    Public Sub ImportDialogs_ClosedWithoutImport_AddNothing()
        Dim pLastImport As New DataTable
        pLastImport.Columns.Add("휴대폰")
        pLastImport.Columns.Add("회원명")
        pLastImport.Rows.Add("01012345678", "김약사")
        sOpenFile = ExcelTests.TestFile("members.xlsx")
        ' dsDATASET is cleared so the NotNull below proves the workbook was read through the
        ' dialog before the import window was closed.
        dsDATASET = Nothing
        Dim sPhone As String = ""

        dsDATATABLE = pLastImport
        CallForm("btnEXCEL_IMPORT_Click", Nothing, EventArgs.Empty)
        Assert.NotNull(dsDATASET)
        sprGetText(pForm.fpsCUST_LIST, 2, 1, sPhone)
        ' One row with an empty phone cell: only the blank entry row, so nothing from pLastImport
        ' was added.
        Assert.Equal("1 ", pForm.fpsCUST_LIST.MaxRows & " " & sPhone)

        dsDATATABLE = pLastImport
        CallForm("BIZMESSENGER_GET_ADDRESSGROUP", "약사회 주소록")
        sprGetText(pForm.fpsCUST_LIST, 2, 1, sPhone)
        Assert.Equal("1 ", pForm.fpsCUST_LIST.MaxRows & " " & sPhone)
    End Sub

    <Fact>
    Public Sub SendMessage_Accepted_IsRecordedWithRecipientsAndCost()
        ' Recipients are name|phone pairs, each ended by "==". "1" with no date sends now. The
        ' text's + and & must reach the service unchanged.
        Assert.Equal("SUCC", CallForm("BIZMESSENGER_SEND_MESSAGE", "홍길동|01012345678==김철수|01098765432==", "0212345678", "1+1=2 & 안녕", "1", "", "SMS", ""))

        Assert.Contains("to: 홍길동|01012345678, 김철수|01098765432", LastRecord("sent"))
        ' 20 per SMS times two recipients.
        Assert.Contains("cost: 20 x 2 = 40", LastRecord("sent"))
        Assert.EndsWith("text:" & vbLf & "1+1=2 & 안녕" & vbLf, LastRecord("sent"))
    End Sub

    <Fact>
    Public Sub SendMessage_ServiceAway_ReportsFailure()
        sBIZ_SERVER = "http://127.0.0.1:1/"   ' nothing listens on port 1
        Try
            Assert.Equal("전송실패", CallForm("BIZMESSENGER_SEND_MESSAGE", "홍길동|01012345678==", "0212345678", "안녕하세요", "1", "", "SMS", ""))
        Finally
            ' sBIZ_SERVER is shared, so it is put back even when the assert fails.
            sBIZ_SERVER = pServer.BizUrl
        End Try
    End Sub

    ' A reply with an ErrMsg, or one that is not XML, raises instead of passing as a result.
    <Fact>
    Public Sub ExecUpdate_ErrorReply_Raises()
        Dim pClient As New CClient
        pClient.Init(sBIZ_SERVER)
        Assert.ThrowsAny(Of Exception)(Function() pClient.ExecUpdate("NoSuchCall", Nothing))
        pClient.Init(pServer.UpdateUrl & "CheckVersion.txt")
        Assert.ThrowsAny(Of Exception)(Function() pClient.ExecUpdate("SendMessage", Nothing))
    End Sub

    <Fact>
    Public Sub AddressBooks_WithoutSmsService_ListPharmacistBook()
        cls_WebApi.ApiLogIn("demo002", "2222", pLoginResult)

        CallForm("BIZMESSENGER_GET_ADDRESSGROUP", "")

        ' The combo's items are key/value pairs. Without an SMS account, only the blank entry and
        ' the pharmacist book are listed.
        Assert.Equal({"", "약사회 주소록"}, pForm.cboADDRESS_BOOK.Items.Cast(Of KeyValuePair(Of String, String)).Select(Function(p) p.Value))
    End Sub

    <Fact>
    Public Sub SendMessage_ReservedInThePast_IsRefused()
        ' "2" asks for a reserved send, here at a time already past.
        Assert.Equal("예약시간 오류", CallForm("BIZMESSENGER_SEND_MESSAGE", "홍길동|01012345678==", "0212345678", "안녕하세요", "2", "2000-01-01 09:00:00", "SMS", ""))
    End Sub

    <Fact>
    Public Sub SaveMessage_WithTitle_IsRecorded()
        ' The title is not an argument here; it comes from the input box, which CallForm answers.
        Assert.True(CallForm("BIZMESSENGER_SAVE_MESSAGE", "오늘 휴무입니다", "LMS"))

        Assert.Contains("type: LMS" & vbLf & "title: 인사" & vbLf & "text:" & vbLf & "오늘 휴무입니다", LastRecord("saved"))
    End Sub

    <Fact>
    Public Sub MmsImage_UploadedByFtp_IsSentWithTheMessage()
        Dim sLocal As String = Path.Combine(pServer.TempFolder, "photo.jpg")
        Dim sImage As String = ""
        File.WriteAllBytes(sLocal, {1, 2, 3})

        ' The upload returns the remote path, prefixed with the member's smsid. That path starts
        ' with "/", so it appends straight onto the data folder below.
        Assert.True(SET_IMAGEFILE(sLocal, sImage))

        Assert.StartsWith("/UserUpload_Images/PWBS_demo001_", sImage)
        Assert.Equal({1, 2, 3}, File.ReadAllBytes(pServer.DataFolder & sImage))
        Assert.Equal("SUCC", CallForm("BIZMESSENGER_SEND_MESSAGE", "홍길동|01012345678==", "0212345678", "", "1", "", "MMS", sImage))
        Assert.Contains("image: " & sImage, LastRecord("sent"))
    End Sub
End Class
