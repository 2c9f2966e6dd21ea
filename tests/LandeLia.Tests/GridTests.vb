Imports System.Reflection
Imports AxFPSpreadADO
Imports Xunit

' The messenger's grids through its own handlers. A click is the grid's mouse-down (the active
' cell) and mouse-up (cell click, then content click), as a person's click on a cell raises them.
Public Class GridTests
    Implements IDisposable

    Private ReadOnly pfmBIZ As New frmBizMessenger

    Private Sub Run(ByVal sMETHOD As String, ParamArray pARGS() As Object)
        GetType(frmBizMessenger).GetMethod(sMETHOD, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pfmBIZ, pARGS)
    End Sub

    Friend Shared Sub ClickCell(ByVal pGRID As AxfpSpread, ByVal iCOL As Integer, ByVal iROW As Integer)
        pGRID.SetActiveCell(iCOL, iROW)
        For Each sEVENT As String In {"OnCellClick", "OnCellContentClick"}
            GetType(DataGridView).GetMethod(sEVENT, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pGRID, {New DataGridViewCellEventArgs(iCOL - 1, iROW - 1)})
        Next
    End Sub

    Private Shared Function Cell(ByVal pGRID As AxfpSpread, ByVal iCOL As Integer, ByVal iROW As Integer) As String
        Dim sTEXT As String = Nothing
        sprGetText(pGRID, iCOL, iROW, sTEXT)
        Return sTEXT
    End Function

    ' Two people in, as an address book fills the list, with the blank entry row after them.
    Private Sub AddTwo()
        Run("fpsCUST_LIST_SETLIST", "김약사", "01012345678")
        Run("fpsCUST_LIST_SETLIST", "이환자", "0111234567")
    End Sub

    Private Function Count() As String
        Return pfmBIZ.LblCUST_CUNT.Text & "/" & pfmBIZ.LblCUST_MAXCUNT.Text
    End Function

    <Fact>
    Public Sub CheckAll_CountsRecipients()
        AddTwo()
        pfmBIZ.chkCUST_LIST.CheckState = CheckState.Checked
        Assert.Equal("2/2", Count())
        ClickCell(pfmBIZ.fpsCUST_LIST, 1, 2)
        Assert.Equal("1/2", Count())
    End Sub

    <Fact>
    Public Sub DeleteButton_RemovesRow()
        AddTwo()
        ClickCell(pfmBIZ.fpsCUST_LIST, 4, 1)
        Assert.Equal(2, pfmBIZ.fpsCUST_LIST.MaxRows)
        Assert.Equal("011-123-4567 이환자", Cell(pfmBIZ.fpsCUST_LIST, 2, 1) & " " & Cell(pfmBIZ.fpsCUST_LIST, 3, 1))
        Assert.Equal("0/1", Count())
    End Sub

    ' The bottom row is the entry row: its delete button empties it and it stays.
    <Fact>
    Public Sub DeleteButton_OnBottomRow_ClearsIt()
        sprSetText(pfmBIZ.fpsCUST_LIST, 2, 1, "01012345678")
        ClickCell(pfmBIZ.fpsCUST_LIST, 4, 1)
        Assert.Equal(1, pfmBIZ.fpsCUST_LIST.MaxRows)
        Assert.Equal("", Cell(pfmBIZ.fpsCUST_LIST, 2, 1))
    End Sub

    <Fact>
    Public Sub LeavingPhoneCell_FormatsNumber()
        ClickCell(pfmBIZ.fpsCUST_LIST, 2, 1)
        sprSetText(pfmBIZ.fpsCUST_LIST, 2, 1, "01098765432")
        ClickCell(pfmBIZ.fpsCUST_LIST, 3, 1)
        Assert.Equal("010-9876-5432", Cell(pfmBIZ.fpsCUST_LIST, 2, 1))
        Assert.Equal("0/1", Count())
    End Sub

    ' Ctrl+V in a phone cell being edited: Mono's grid hands the key to the editing box, then to its
    ' own OnKeyDown. One copied line adds one row, before the blank entry row.
    <Fact>
    Public Sub CtrlV_InEditedCell_PastesEachLineOnce()
        AddTwo()
        Clipboard.SetText("01012340003" & vbTab & "D3" & vbCrLf)
        pfmBIZ.fpsCUST_LIST.SetActiveCell(2, 1)
        pfmBIZ.fpsCUST_LIST.BeginEdit(True)
        For Each pTARGET As Control In {pfmBIZ.fpsCUST_LIST.EditingControl, pfmBIZ.fpsCUST_LIST}
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pTARGET, {New KeyEventArgs(Keys.Control Or Keys.V)})
        Next
        Assert.Equal(4, pfmBIZ.fpsCUST_LIST.MaxRows)
        Assert.Equal("010-1234-0003 D3", Cell(pfmBIZ.fpsCUST_LIST, 2, 3) & " " & Cell(pfmBIZ.fpsCUST_LIST, 3, 3))
    End Sub

    ' Escape in a phone cell being edited, as Mono's message loop hands it to the editing box: the
    ' text is put back and the grid keeps the keyboard, so the next key reaches it.
    <Fact>
    Public Sub Escape_InEditedCell_KeepsFocusOnGrid()
        pfmBIZ.TmrLogIn.Interval = Integer.MaxValue   ' no login here
        pfmBIZ.Show()
        AddTwo()
        pfmBIZ.fpsCUST_LIST.SetActiveCell(2, 1)
        pfmBIZ.fpsCUST_LIST.Focus()
        pfmBIZ.fpsCUST_LIST.BeginEdit(True)
        pfmBIZ.fpsCUST_LIST.EditingControl.Text = "5"
        Dim pESCAPE As Message = Message.Create(pfmBIZ.fpsCUST_LIST.EditingControl.Handle, &H100, New IntPtr(Keys.Escape), IntPtr.Zero)
        pfmBIZ.fpsCUST_LIST.EditingControl.PreProcessMessage(pESCAPE)
        Application.DoEvents()
        Assert.Equal("010-1234-5678", Cell(pfmBIZ.fpsCUST_LIST, 2, 1))
        Assert.True(pfmBIZ.fpsCUST_LIST.Focused)
    End Sub

    ' February 2026 starts on a Sunday and ends on Saturday the 28th, in the fourth row. Minutes
    ' go up to the next five.
    <Fact>
    Public Sub Calendar_ChosenDateAndTime_GoToSendBoxes()
        Run("RESERVEDATETIME_SHOW", New Date(2026, 2, 14, 15, 32, 0))
        Assert.Equal("01 28 ", Cell(pfmBIZ.fpsSEND_DATE, 1, 1) & " " & Cell(pfmBIZ.fpsSEND_DATE, 7, 4) & " " & Cell(pfmBIZ.fpsSEND_DATE, 1, 5))
        Assert.Equal(New Date(2026, 2, 14, 15, 35, 0).ToString("yyyy.MM.dd  tt HH:mm"), pfmBIZ.lblSEND_DATETIME.Text)

        ClickCell(pfmBIZ.fpsSEND_DATE, 3, 2)
        ClickCell(pfmBIZ.fpsSEND_HOUR, 10, 1)
        ClickCell(pfmBIZ.fpsSEND_MINUTE, 2, 1)
        Run("BtnOK_Click", pfmBIZ.BtnOK, EventArgs.Empty)
        Assert.Equal("2026-02-10 " & New Date(2026, 2, 10, 9, 5, 0).ToString("tt HH:mm"), pfmBIZ.txtSEND_DATE.Text & " " & pfmBIZ.txtSEND_TIME.Text)
    End Sub

    <Fact>
    Public Sub SpecialCharacter_GoesIntoBody()
        pfmBIZ.txtBODY.Text = "약국"
        pfmBIZ.txtBODY.SelectionStart = 2
        Run("txtBODY_GotFocus", pfmBIZ.txtBODY, EventArgs.Empty)
        ClickCell(pfmBIZ.fpsCODES, 3, 1)
        Assert.Equal("약국♥", pfmBIZ.txtBODY.Text)
    End Sub

    ' Shown gives the messenger its designed height; the send button, the caller number and the
    ' address book save lie inside it only with fonts that measure as 굴림 does (stubs/fonts).
    <Fact>
    Public Sub Messenger_ShowsSendControlsInsideWindow()
        pfmBIZ.TmrLogIn.Interval = Integer.MaxValue   ' no login here
        pfmBIZ.Show()
        Application.DoEvents()
        For Each pCONTROL As Control In {pfmBIZ.btnSMS_SEND, pfmBIZ.cboCALLER_NMBR, pfmBIZ.txtADDRESS_SAVE, pfmBIZ.btnADDRESS_SAVE}
            Assert.InRange(pfmBIZ.PointToClient(pCONTROL.PointToScreen(New Point(0, pCONTROL.Height))).Y, 0, pfmBIZ.ClientSize.Height)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        pfmBIZ.Dispose()
    End Sub
End Class

' The pharmacist address book's three grids against the stand-in's branches, chapters and pharmacies.
<Collection("StandIn")>
Public Class ContactGridTests
    Public Sub New(ByVal pFIXTURE As StandInFixture)
    End Sub

    ' 강남분회 has three pharmacies; the one without a mobile number is left out.
    <Fact>
    Public Sub ChosenPharmacies_BecomeTable()
        Using pfmLIST As New frmContactPointList
            pfmLIST.Show()
            Application.DoEvents()
            GridTests.ClickCell(pfmLIST.fpsJIBU, 2, 1)
            GridTests.ClickCell(pfmLIST.fpsBUNHOE, 2, 1)
            GridTests.ClickCell(pfmLIST.fpsDRUGSTORE, 1, 1)
            Assert.Equal("1/2", pfmLIST.lblDRUGSTORE_CNT.Text)
            pfmLIST.chkDRUGSTORE.CheckState = CheckState.Checked
            Assert.Equal("2/2", pfmLIST.lblDRUGSTORE_CNT.Text)
            pfmLIST.btnOK.PerformClick()
        End Using
        Assert.Equal("010-1111-2222 샘플약국, 010-3333-4444 건강약국",
                     String.Join(", ", dsDATATABLE.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1))))
    End Sub
End Class
