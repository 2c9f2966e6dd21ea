Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Imports System.Net
Imports System.Threading
Imports System.Data.OleDb

Module mod_G_Function
    ''' <summary>
    ''' Set by FormationRandomNumber once it has built a digit key, and reset at the start of each
    ''' CertRandomXOR call, so that within one call the key is built or read only once.
    ''' </summary>
    Private NumericDuplication As Boolean

    ''' <summary>
    ''' Returns vOwn as a percentage of vTotal, for example 25 of 200 gives 12.5, and returns 0 when
    ''' the total is zero.
    ''' </summary>
    Public Function Get_ShareRate(ByVal vTotal As Double, ByVal vOwn As Double) As Double
        Try
            ' IIf evaluates both arguments, so the division runs even when vTotal is 0; with
            ' Doubles that gives Infinity or NaN rather than an exception, and the condition still
            ' picks 0.
            Get_ShareRate = IIf(vTotal = 0, 0, vOwn / vTotal * 100)
        Catch ex As Exception
            Get_ShareRate = 0
        End Try
    End Function
    ''' <summary>
    ''' Reads the current user's browser start page from the registry. A missing key leaves regKey
    ''' as Nothing, so the call fails and the result is an empty string.
    ''' </summary>
    Public Function Get_IEStartPage() As String
        Try
            Dim sSubKey As String
            Dim regKey As RegistryKey

            sSubKey = "Software\Microsoft\Internet Explorer\Main"
            regKey = Registry.CurrentUser.OpenSubKey(sSubKey, False)
            Get_IEStartPage = CType(regKey.GetValue("Start Page"), String)
            regKey.Close()

            ' The tab-page placeholder is not a usable address, so the shared pUrl value is
            ' returned in its place.
            If Get_IEStartPage = "about:Tabs" Then
                Get_IEStartPage = pUrl
            End If
        Catch ex As Exception
            Get_IEStartPage = ""
        End Try
    End Function
    ''' <summary>
    ''' Adds (bPROS_TYPE True) or removes (False) a named value under the machine-wide Run key,
    ''' which lists programs started at logon. Writing under LocalMachine needs administrative
    ''' rights; a failure, including a missing key, is only logged.
    ''' </summary>
    Public Sub EDIT_AUTOSTART(ByVal bPROS_TYPE As Boolean, ByVal sAPP_NAME As String, Optional ByVal sAPP_PATH As String = "")
        Try
            Dim regkey As Microsoft.Win32.RegistryKey
            If bPROS_TYPE = True Then
                regkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run", True)
                ' The path is wrapped in double quotes so that paths containing spaces stay one
                ' command.
                regkey.SetValue(sAPP_NAME, Chr(34) & sAPP_PATH & Chr(34))
            Else
                regkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run", True)
                ' The False argument makes deletion of a value that does not exist a no-op instead
                ' of an exception.
                regkey.DeleteValue(sAPP_NAME, False)
            End If
            regkey.Close()
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " EDIT_AUTOSTART 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub
    ''' <summary>
    ''' Registers a COM DLL by launching the system regsvr32 with /s (no dialogs) and a quoted path.
    ''' It does not wait for the process to end, so success is not reported back.
    ''' </summary>
    Public Sub REGSVR_DLL(ByVal sDLL_FILE As String)
        Try
            Process.Start(Environment.ExpandEnvironmentVariables("%windir%\system32") & "\regsvr32", "/s " & Chr(34) & sDLL_FILE & Chr(34))
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " REGSVR_DLL 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub
    ''' <summary>
    ''' Shows an image in a modal viewer form. Paths starting with the fixed web prefix are
    ''' downloaded into memory first, and anything else is loaded as a local file.
    ''' </summary>
    Public Sub IMAGE_VIEWER(ByVal sIMAGE_FILE As String)
        Dim pfmIMAGE As New frmImageViewer
        Try
            If Left(sIMAGE_FILE, 27) = "http://link.bizmunja.co.kr/" Then
                pfmIMAGE.picImageViewer.Image = New Bitmap(New IO.MemoryStream(New WebClient().DownloadData(sIMAGE_FILE)))
            Else
                pfmIMAGE.picImageViewer.Image = New Drawing.Bitmap(sIMAGE_FILE)
            End If
            ' ShowDialog blocks until the viewer closes, so the bitmap and the form are disposed
            ' only after the user is done with them.
            pfmIMAGE.ShowDialog()
            pfmIMAGE.picImageViewer.Image.Dispose()
            pfmIMAGE.Dispose()
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " IMAGE_VIEWER 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub
    ''' <summary>
    ''' Brings the first open form with the given Name to the front and returns True, or returns
    ''' False when none is open.
    ''' </summary>
    Public Function SEARCH_FORM(ByVal sFORM_NAME As String) As Boolean
        Try
            SEARCH_FORM = False
            For Each pFORM As Form In Application.OpenForms
                If pFORM.Name = sFORM_NAME Then
                    pFORM.Activate()
                    SEARCH_FORM = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " SEARCH_FORM 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Function
    ''' <summary>
    ''' Closes every open form with the given Name, not just the first.
    ''' </summary>
    Public Sub UNLOAD_FORM(ByVal sFORM_NAME As String)
        Dim pFORM As Form
        Dim pError As Exception

        Try
            ' The open-forms collection is copied to a list first, because Close removes forms
            ' from Application.OpenForms and changing the collection during enumeration would
            ' throw.
            For Each pFORM In Application.OpenForms.Cast(Of Form)().ToList()
                If pFORM.Name = sFORM_NAME Then
                    pFORM.Close()
                End If
            Next
        Catch pError
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " UNLOAD_FORM 실행중 에러: [" & pError.Message & "]" & vbCrLf)
        End Try
    End Sub
    ''' <summary>
    ''' Opens a URL in the default browser through the shell. For member-portal URLs, or whenever
    ''' PostFlag is set, it appends the logged-in member's code as the prsid query parameter.
    ''' </summary>
    Public Sub WEBBROWSER_SHOW(ByVal sURL As String, Optional ByVal PostFlag As Boolean = False)
        Dim pBROWSER As New Process

        Try
            ' With PostFlag the URL must already carry a query string, because the parameter is
            ' always joined with '&'.
            If PostFlag = True Then
                Process.Start(sURL & "&prsid=" & pLoginResult.Member.phmem_code)
            Else
                ' Portal URLs get '?' or '&' depending on whether a query string already exists,
                ' for example ".../page" becomes ".../page?prsid=..." and ".../page?a=1" becomes
                ' ".../page?a=1&prsid=...".
                If InStr(sURL, "member-portal.example", CompareMethod.Text) > 0 Then
                    If InStr(sURL, "?", CompareMethod.Text) > 0 Then
                        Process.Start(sURL & "&prsid=" & pLoginResult.Member.phmem_code)
                    Else
                        Process.Start(sURL & "?prsid=" & pLoginResult.Member.phmem_code)
                    End If
                Else
                    Process.Start(sURL)
                End If
            End If
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " WEBBROWSER_SHOW 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub
    ''' <summary>
    ''' Normalises a phone number to dashed form. Separators are stripped first, and the remaining
    ''' length decides the layout.
    ''' </summary>
    Public Function HP_NUMBER(ByVal sHPNMBR As String) As String
        Try
            ' Removes dashes, brackets, dots, commas and spaces, so "(010) 1234.5678" becomes
            ' "01012345678".
            sHPNMBR = Trim(Replace(sHPNMBR, "-", "", 1, -1, vbBinaryCompare))
            sHPNMBR = Trim(Replace(sHPNMBR, ")", "", 1, -1, vbBinaryCompare))
            sHPNMBR = Trim(Replace(sHPNMBR, "(", "", 1, -1, vbBinaryCompare))
            sHPNMBR = Trim(Replace(sHPNMBR, ".", "", 1, -1, vbBinaryCompare))
            sHPNMBR = Trim(Replace(sHPNMBR, ",", "", 1, -1, vbBinaryCompare))
            sHPNMBR = Trim(Replace(sHPNMBR, " ", "", 1, -1, vbBinaryCompare))

            ' Ten digits are split 3-3-4 ("0161234567" becomes "016-123-4567"), eleven are split
            ' 3-4-4 ("01012345678" becomes "010-1234-5678"), and any other length is returned
            ' stripped but undashed.
            Select Case Len(sHPNMBR)
                Case 10
                    Return sHPNMBR.Substring(0, 3) & "-" & sHPNMBR.Substring(3, 3) & "-" & sHPNMBR.Substring(6, 4)
                Case 11
                    Return sHPNMBR.Substring(0, 3) & "-" & sHPNMBR.Substring(3, 4) & "-" & sHPNMBR.Substring(7, 4)
                Case Else
                    Return sHPNMBR
            End Select
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " HP_NUMBER 실행중 에러: [" & ex.Message & "]" & vbCrLf)
            Return sHPNMBR
        End Try
    End Function
    ''' <summary>
    ''' Keeps a number only when it begins with one of the listed mobile prefixes and is 10 or 11
    ''' characters long, and returns an empty string otherwise.
    ''' </summary>
    Public Function HP_FILTERING(ByVal sHPNMBR As String) As String
        Try
            Select Case Left(sHPNMBR, 3)
                Case "010", "011", "016", "017", "018", "019"
                    ' The length test counts every character, so a dashed number such as
                    ' "010-1234-5678" (13 characters) is rejected; pass digits only.
                    Select Case Len(sHPNMBR)
                        Case 10, 11
                            Return sHPNMBR
                        Case Else
                            Return String.Empty
                    End Select
                Case Else
                    Return String.Empty
            End Select
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " HP_FILTERING 실행중 에러: [" & ex.Message & "]" & vbCrLf)
            Return sHPNMBR
        End Try
    End Function
    ''' <summary>
    ''' Switches the IME of the given control's window to Hangul input. Src is late-bound (Option
    ''' Strict Off) and must expose an hWnd member at run time, or the call throws to the caller.
    ''' </summary>
    Public Sub HanOn(ByVal Src As Object)
        Dim IME As IntPtr
        IME = ImmGetContext(Src.hWnd)
        ImmSetConversionStatus(IME, IME_CMODE_HANGEUL, IME_SMODE_NONE)
    End Sub
    ''' <summary>
    ''' Switches the same window's IME to alphanumeric input; the same hWnd requirement applies.
    ''' </summary>
    Public Sub EngOn(ByVal Src As Object)
        Dim IME As IntPtr
        IME = ImmGetContext(Src.hWnd)
        ImmSetConversionStatus(IME, IME_CMODE_ALPHANUMERIC, IME_SMODE_NONE)
    End Sub
    ''' <summary>
    ''' Strips a fixed set of punctuation and control characters. With bPHON_NMBR it also strips
    ''' dialling separators and symbols, and it returns sDEFALUT when nothing is left.
    ''' </summary>
    Public Function ERRORChar_Convert(ByVal sWORDS As String, ByVal bPHON_NMBR As Boolean, Optional ByVal sDEFALUT As String = "") As String
        ' Seeding the result with the input means a failure part way returns the text as cleaned
        ' so far.
        ERRORChar_Convert = sWORDS
        Try
            ERRORChar_Convert = Replace(ERRORChar_Convert, "`", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, "~", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, "$", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, "%", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, "^", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, "&", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, "*", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, "_", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, "=", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, "\", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, "|", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, "[", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, "]", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, ";", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, ":", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, "'", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, """", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, "<", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, ">", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, "/", "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, vbTab, "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, vbLf, "", 1, -1, vbBinaryCompare)
            ERRORChar_Convert = Replace(ERRORChar_Convert, vbCr, "", 1, -1, vbBinaryCompare)

            ' Phone mode also removes '-', '+', brackets and similar, for example "+82-10 (1234)"
            ' becomes "8210 1234". Spaces are kept in both modes.
            If bPHON_NMBR = True Then
                ERRORChar_Convert = Replace(ERRORChar_Convert, "-", "", 1, -1, vbBinaryCompare)
                ERRORChar_Convert = Replace(ERRORChar_Convert, "+", "", 1, -1, vbBinaryCompare)
                ERRORChar_Convert = Replace(ERRORChar_Convert, "!", "", 1, -1, vbBinaryCompare)
                ERRORChar_Convert = Replace(ERRORChar_Convert, "(", "", 1, -1, vbBinaryCompare)
                ERRORChar_Convert = Replace(ERRORChar_Convert, ")", "", 1, -1, vbBinaryCompare)
                ERRORChar_Convert = Replace(ERRORChar_Convert, "{", "", 1, -1, vbBinaryCompare)
                ERRORChar_Convert = Replace(ERRORChar_Convert, "}", "", 1, -1, vbBinaryCompare)
                ERRORChar_Convert = Replace(ERRORChar_Convert, "#", "", 1, -1, vbBinaryCompare)
                ERRORChar_Convert = Replace(ERRORChar_Convert, "@", "", 1, -1, vbBinaryCompare)
                ERRORChar_Convert = Replace(ERRORChar_Convert, ",", "", 1, -1, vbBinaryCompare)
                ERRORChar_Convert = Replace(ERRORChar_Convert, ".", "", 1, -1, vbBinaryCompare)
                ERRORChar_Convert = Replace(ERRORChar_Convert, "?", "", 1, -1, vbBinaryCompare)
            End If

            ' An input made only of removed characters, such as "***", comes back as the default
            ' value.
            If ERRORChar_Convert = String.Empty Then
                ERRORChar_Convert = sDEFALUT
            End If
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " ERRORChar_Convert 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Function
    ''' <summary>
    ''' Inserts sCHAR at the caret of a TextBox, replacing any partial selection, then puts the
    ''' caret right after the inserted text.
    ''' </summary>
    Public Sub SCharacter_Add(ByVal sCHAR As String, ByRef objTEXTBOX As TextBox)
        Dim iSTART As Long = 0
        Dim iLENGTH As Long = 0
        Dim sFRONT As String = String.Empty
        Dim sREAR As String = String.Empty

        Try
            With objTEXTBOX
                ' When the selection spans the whole text, including the case of an empty box, the
                ' text is kept and sCHAR is appended at the end.
                If .SelectionLength = Len(.Text) Then
                    .Text += sCHAR
                    .SelectionStart = Len(.Text)
                Else
                    iSTART = .SelectionStart
                    iLENGTH = .SelectionLength

                    ' Mid is 1-based, so the rear part starts at start + length + 1. For "abcdef"
                    ' with start 2 and length 2, the front is "ab", the rear is "ef", and the
                    ' result is "ab" + sCHAR + "ef".
                    sFRONT = Left(.Text, iSTART)
                    sREAR = Mid(.Text, iSTART + iLENGTH + 1, Len(.Text))
                    .Text = sFRONT + sCHAR + sREAR
                    .SelectionStart = iSTART + Len(sCHAR)
                End If
                If objTEXTBOX.Enabled = True And objTEXTBOX.Visible = True Then
                    .Focus()
                End If
            End With
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " SCharacter_Add 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub
    ''' <summary>
    ''' Measures message length in bytes as the message will be counted. A CRLF pair counts as one
    ''' LF, and stray CRs are dropped.
    ''' </summary>
    Public Function Cal_MSGLength(ByVal sCHAR As String) As Integer
        If sCHAR = String.Empty Then
            Cal_MSGLength = 0
        Else
            sCHAR = Replace(sCHAR, vbCrLf, vbLf, 1, -1, vbBinaryCompare)
            sCHAR = Replace(sCHAR, vbCr, String.Empty, 1, -1, vbBinaryCompare)

            ' For "가a" followed by CRLF, the string becomes "가a" followed by LF, which is 2 + 1 +
            ' 1 = 4 bytes.
            Cal_MSGLength = IIf(sCHAR = String.Empty, 0, LenB(sCHAR))
        End If
    End Function
    ''' <summary>
    ''' Byte length in the Korean ks_c_5601-1987 encoding, where Hangul takes two bytes and ASCII
    ''' takes one.
    ''' </summary>
    Public Function LenB(ByVal sCHAR As String) As Integer
        Return Text.Encoding.GetEncoding("ks_c_5601-1987").GetByteCount(sCHAR)
    End Function
    ''' <summary>
    ''' Byte-based substring from the 1-based byte position iSTART to the end, in the same encoding.
    ''' A start in the middle of a two-byte character decodes to a replacement character, and a
    ''' start beyond the data throws.
    ''' </summary>
    Public Function MidB(ByVal sCHAR As String, ByVal iSTART As Integer) As String
        Dim pENCODING As Text.Encoding = Text.Encoding.GetEncoding("ks_c_5601-1987")
        Dim Buffer() As Byte = pENCODING.GetBytes(sCHAR)
        ' The byte count is Length - iSTART + 1, so iSTART = 1 keeps all bytes.
        Return pENCODING.GetString(Buffer, iSTART - 1, Buffer.Length - iSTART + 1)
    End Function
    ''' <summary>
    ''' Byte-based substring of iLENGTH bytes from the 1-based iSTART. A range past the end of the
    ''' data throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Function MidB(ByVal sCHAR As String, ByVal iSTART As Integer, ByVal iLENGTH As Integer) As String
        Dim pENCODING As Text.Encoding = Text.Encoding.GetEncoding("ks_c_5601-1987")
        Dim Buffer() As Byte = pENCODING.GetBytes(sCHAR)
        Return pENCODING.GetString(Buffer, iSTART - 1, iLENGTH)
    End Function
    ''' <summary>
    ''' The first iLENGTH bytes, decoded back to text; cutting through a two-byte character corrupts
    ''' its last symbol.
    ''' </summary>
    Public Function LeftB(ByVal sCHAR As String, ByVal iLENGTH As Integer) As String
        Return MidB(sCHAR, 1, iLENGTH)
    End Function
    ''' <summary>
    ''' The last iLENGTH bytes, decoded back to text; iLENGTH larger than the byte count throws.
    ''' </summary>
    Public Function RightB(ByVal sCHAR As String, ByVal iLENGTH As Integer) As String
        Dim pENCODING As Text.Encoding = Text.Encoding.GetEncoding("ks_c_5601-1987")
        Dim Buffer() As Byte = pENCODING.GetBytes(sCHAR)
        Return pENCODING.GetString(Buffer, Buffer.Length - iLENGTH, iLENGTH)
    End Function

    ''' <summary>
    ''' Deletes every Spread row whose value in vHPCol repeats a value found in an earlier row,
    ''' keeping the first occurrence. Returns False if the grid operations fail.
    ''' </summary>
    Public Function Duplicate_Remove(ByVal vFP_Source As AxFPSpreadADO.AxfpSpread, ByVal vHPCol As Long) As Boolean
        Dim vRow As Integer, vCnt As Integer, vTemp As Integer
        Dim vFindRow As Integer
        Dim sTEMP As String = String.Empty

        Try
            With vFP_Source
                vTemp = 1
                ' Rows are walked bottom-up, so deleting the current row only shifts rows that
                ' have already been checked.
                For vRow = .MaxRows To 1 Step -1
                    sprGetText(vFP_Source, vHPCol, vRow, sTEMP)
                    If Trim(sTEMP) <> "" Then
                        ' The search is limited to rows above the current one (up to vRow - 1), so
                        ' only an earlier duplicate causes a deletion. Spd_FindRow also moves the
                        ' active cell as a side effect.
                        vFindRow = Spd_FindRow(vFP_Source, vHPCol, sTEMP, vRow - 1)
                        ' A result of -1 means no earlier match was found. For row 1, the search
                        ' range ends at 0.
                        If vFindRow <> vRow And vFindRow <> -1 Then
                            .DeleteRows(vRow, 1)
                            vCnt = vCnt + 1
                        End If
                        vTemp = vTemp + 1
                    End If
                Next
                ' The row count is reduced by the number of deletions after the loop, so the grid
                ' shrinks to the remaining rows.
                .MaxRows = .MaxRows - vCnt
            End With

            Duplicate_Remove = True
        Catch ex As Exception
            Duplicate_Remove = False
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " Duplicate_Remove 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Function
    ''' <summary>
    ''' Searches column vCol from the top down to vLastRow for vValue and returns the row found. On
    ''' a hit it also makes that row the active cell, in vActCol if given and otherwise in vCol.
    ''' </summary>
    Public Function Spd_FindRow(ByVal vFP As AxFPSpreadADO.AxfpSpread, ByVal vCol As Long, ByVal vValue As String, Optional ByVal vLastRow As Long = -1, Optional ByVal vActCol As Long = 0) As Long
        Dim vTempRow As Long
        Try
            With vFP
                ' SearchCol's result passes straight through; values of 0 or less mean no match,
                ' and an exception leaves the function's default of 0.
                vTempRow = .SearchCol(vCol, 0, vLastRow, vValue, FPSpreadADO.SearchFlagsConstants.SearchFlagsNone)
                If vTempRow > 0 Then
                    If vActCol = 0 Then
                        .SetActiveCell(vCol, vTempRow)
                    Else
                        .SetActiveCell(vActCol, vTempRow)
                    End If
                End If
                Spd_FindRow = vTempRow
            End With
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " Spd_FindRow 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Function
    ''' <summary>
    ''' Sets the check value of one column, from row 0 through MaxRows, to 1 or 0 in a single block
    ''' operation.
    ''' </summary>
    Public Function sprSetAllChek(ByVal fsSPREAD As AxFPSpreadADO.AxfpSpread, ByVal iCOL As Integer, ByVal bVALUE As Boolean) As Boolean
        Try
            With fsSPREAD
                ' Repainting is suspended while the block is set up and assigned, and is turned
                ' back on only at the end.
                .ReDraw = False
                .Col = iCOL
                ' The block starts at row 0, so the header cell of the column is included in the
                ' range.
                .Row = 0
                .Col2 = iCOL
                .Row2 = .MaxRows
                .BlockMode = True
                .Value = IIf(bVALUE = True, 1, 0)
                .BlockMode = False
                .ReDraw = True
            End With
            Return True
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " sprSetAllChek 실행중 에러: [" & ex.Message & "]" & vbCrLf)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True only when the cell's text is exactly "1", the value that sprSetChek and
    ''' sprSetAllChek write for checked.
    ''' </summary>
    Public Function sprGetChek(ByVal fsSPREAD As AxFPSpreadADO.AxfpSpread, ByVal iCOL As Integer, ByVal iROW As Integer) As Boolean
        Dim sTEXT As Object = Nothing
        Try
            fsSPREAD.GetText(iCOL, iROW, sTEXT)
            sprGetChek = IIf(CStr(sTEXT) = "1", True, False)
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " sprSetChek 실행중 에러: [" & ex.Message & "]" & vbCrLf)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Addresses the cell through Col and Row, then writes "1" or "0" as its check value.
    ''' </summary>
    Public Function sprSetChek(ByVal fsSPREAD As AxFPSpreadADO.AxfpSpread, ByVal iCOL As Integer, ByVal iROW As Integer, Optional ByVal bVALUE As Boolean = False) As Boolean
        Try
            With fsSPREAD
                .Col = iCOL
                .Row = iROW
                .Value = IIf(bVALUE = True, "1", "0")
            End With
            Return True
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " sprSetChek 실행중 에러: [" & ex.Message & "]" & vbCrLf)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads a Spread cell's text into sDATA and returns whether the read succeeded; on failure
    ''' sDATA is left unchanged.
    ''' </summary>
    Public Function sprGetText(ByVal fsSPREAD As AxFPSpreadADO.AxfpSpread, ByVal iCOL As Integer, ByVal iROW As Integer, ByRef sDATA As String) As Boolean
        Dim sTEXT As Object = Nothing
        Try
            fsSPREAD.GetText(iCOL, iROW, sTEXT)
            sDATA = CStr(sTEXT)
            Return True
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " sprGetText 실행중 에러: [" & ex.Message & "]" & vbCrLf)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes sDATA into a Spread cell and returns False if the control throws.
    ''' </summary>
    Public Function sprSetText(ByVal fsSPREAD As AxFPSpreadADO.AxfpSpread, ByVal iCOL As Integer, ByVal iROW As Integer, ByVal sDATA As Object) As Boolean
        Try
            fsSPREAD.SetText(iCOL, iROW, sDATA)
            Return True
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " sprSetText 실행중 에러: [" & ex.Message & "]" & vbCrLf)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Colours the rectangle from iCOL,iROW to iCOL2,iROW2 as one block, with repainting suspended
    ''' during the change.
    ''' </summary>
    Public Sub sprSetCellBackColor(ByVal fsSPREAD As AxFPSpreadADO.AxfpSpread, ByVal iCOL As Integer, ByVal iCOL2 As Integer, ByVal iROW As Integer, ByVal iROW2 As Integer, ByVal clrCOLOR As System.Drawing.Color)
        Try
            With fsSPREAD
                .ReDraw = False
                .Col = iCOL
                .Col2 = iCOL2
                .Row = iROW
                .Row2 = iROW2
                .BlockMode = True
                .BackColor = clrCOLOR
                .BlockMode = False
                .ReDraw = True
            End With
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " sprSetCellBackColor 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub
    Public Sub sprSetCellMove(ByVal fsSPREAD As AxFPSpreadADO.AxfpSpread, ByVal iCOL As Integer, ByVal iROW As Integer)
        Try
            fsSPREAD.SetActiveCell(iCOL, iROW)
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " sprSetCellMove 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes one row through the control's Action property, then lowers MaxRows so the grid
    ''' shrinks by one.
    ''' </summary>
    Public Sub sprRowRemove(ByVal fsSPREAD As AxFPSpreadADO.AxfpSpread, ByVal iROW As Integer)
        Try
            fsSPREAD.Row = iROW
            ' The action works on the row selected through the Row property set above, so that
            ' assignment must come first.
            fsSPREAD.Action = FPSpreadADO.ActionConstants.ActionDeleteRow
            fsSPREAD.MaxRows = fsSPREAD.MaxRows - 1
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " sprRowRemove 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as sprRowRemove for a column: the Col property selects the column, the action
    ''' deletes it, and MaxCols is reduced by one.
    ''' </summary>
    Public Sub sprColRemove(ByVal fsSPREAD As AxFPSpreadADO.AxfpSpread, ByVal iCOL As Integer)
        Try
            fsSPREAD.Col = iCOL
            fsSPREAD.Action = FPSpreadADO.ActionConstants.ActionDeleteCol
            fsSPREAD.MaxCols = fsSPREAD.MaxCols - 1
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " sprColRemove 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the height of a zero-based DataGridView row; an out-of-range index is only logged.
    ''' </summary>
    Public Sub dgvSetRow_Height(ByVal DataGridView As DataGridView, ByVal iROW As Integer, ByVal iHEIGHT As Integer)
        Try
            With DataGridView
                Dim pRow As DataGridViewRow = .Rows(iROW)

                pRow.Height = iHEIGHT
            End With
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " dgvSetRow_Height 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts a new row at iROW, filling cells from sDATA in column order.
    ''' </summary>
    Public Sub dgvSetRow_Insert(ByVal DataGridView As DataGridView, ByVal iROW As Integer, ByVal sDATA() As String)
        Try
            With DataGridView
                .Rows.Insert(iROW, sDATA)
            End With
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " dgvSetRow_Insert 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub
    ''' <summary>
    ''' Reads a cell as trimmed text into sDATA. On any failure it returns the default False and
    ''' leaves sDATA unchanged.
    ''' </summary>
    Public Function dgvGetText(ByVal DataGridView As DataGridView, ByVal iCOL As Integer, ByVal iROW As Integer, ByRef sDATA As String) As Boolean
        Try
            sDATA = Trim(CStr(DataGridView.Rows(iROW).Cells(iCOL).Value))
            Return True
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " dgvGetText 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Function
    ''' <summary>
    ''' Writes text into a cell and returns True; a bad index returns the default False.
    ''' </summary>
    Public Function dgvSetText(ByVal DataGridView As DataGridView, ByVal iCOL As Integer, ByVal iROW As Integer, ByVal sDATA As String) As Boolean
        Try
            DataGridView.Rows(iROW).Cells(iCOL).Value = sDATA
            Return True
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " dgvSetText 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Function
    ''' <summary>
    ''' Lets the user pick an Excel file from the desktop and imports its first sheet through
    ''' ExcelFile_Import. Cancelling returns False.
    ''' </summary>
    Public Function ExcelFile_Search() As Boolean
        Dim pFonder As New OpenFileDialog
        Dim sFILE_NAME As String = String.Empty

        Try
            With pFonder
                .Title = "엑셀파일 열기"
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                .Filter = "모든 엑셀파일 (*.xls*)|*.xls*|*Excel 통합 문서(*.xlsx)|*.xlsx|Excel 97 - 2003 통합 문서(*.xls)|*.xls"
                .ShowDialog()
                ' A cancelled dialog leaves FileName empty, and Exit Function then returns the
                ' default False.
                sFILE_NAME = .FileName.ToString
                If sFILE_NAME = String.Empty Then Exit Function
                ' Only names ending in ".xls" use the older Jet format; ".xlsx", ".xlsm" and
                ' anything else are treated as the newer format.
                Return ExcelFile_Import(sFILE_NAME, IIf(UCase(Right(sFILE_NAME, 4)) = ".XLS", "2003", "2007"))
            End With
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " ExcelFile_Search 실행중 에러: [" & ex.Message & "]" & vbCrLf)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Loads the first worksheet of an Excel file through OLE DB into the shared dsDATASET and
    ''' returns whether it worked.
    ''' </summary>
    Public Function ExcelFile_Import(ByVal sFILE_NAME As String, ByVal sFILE_VERSION As String) As Boolean
        Dim pADAPTER As OleDbDataAdapter
        Dim pCONNECT As OleDbConnection
        Dim pSHEET_TABLE As New DataTable
        Dim sTABLE_NAME As String = String.Empty

        ' dsDATASET is replaced before the Try, so earlier data is discarded even when this import
        ' fails.
        dsDATASET = New DataSet
        Try
            ' "2003" selects the Jet 4.0 provider for .xls files; any other value selects the ACE
            ' 12.0 provider, which must be installed.
            If sFILE_VERSION = "2003" Then
                pCONNECT = New OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0; " & "data source=" & sFILE_NAME & "; Extended Properties=Excel 8.0;")
                pCONNECT.Open()
            Else
                pCONNECT = New OleDbConnection("provider=Microsoft.ACE.OLEDB.12.0; " & "data source=" & sFILE_NAME & "; Extended Properties=Excel 12.0 XML;")
                pCONNECT.Open()
            End If

            ' The schema query is restricted to objects of type TABLE, which for Excel are the
            ' sheets and named ranges.
            pSHEET_TABLE = pCONNECT.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            ' Only the first schema row is used; a workbook with no sheet rows throws here and is
            ' logged.
            sTABLE_NAME = pSHEET_TABLE.Rows(0)("Table_Name")

            pADAPTER = New OleDbDataAdapter("SELECT * FROM [" & sTABLE_NAME & "]", pCONNECT)
            ' Maps the adapter's default "Table" name so the filled DataTable gets the fixed
            ' Korean name instead.
            pADAPTER.TableMappings.Add("Table", "엑셀파일 불러오기")
            pADAPTER.Fill(dsDATASET)

            pCONNECT.Close()
            Return True
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " ExcelFile_Import 실행중 에러: [" & ex.Message & "]" & vbCrLf)
            If Not IsNothing(pCONNECT) Then pCONNECT.Close()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Turns each character into its 3-digit UTF-16 code (AscW), joins the codes, reverses the
    ''' digit string, and passes it through CertRandomXOR to substitute digits under a fresh random
    ''' key.
    ''' </summary>
    Public Function CodeEncryption(ByVal PasswordCode As String) As String
        Dim iCounter As Integer = 0
        Dim PasswordTrans As String = String.Empty
        Dim FirstStep As String = String.Empty

        FirstStep = String.Empty
        For iCounter = 1 To Len(PasswordCode)
            PasswordTrans = AscW(Mid(PasswordCode, iCounter, 1))
            ' Two-digit codes are padded to three, so that CodeDecryption can split the digits
            ' into threes. Only codes from 10 to 999 fit that width.
            If Len(PasswordTrans) = 2 Then
                PasswordTrans = "0" & PasswordTrans
            End If
            FirstStep += PasswordTrans
        Next

        ' For example, "A1" gives the codes 065 and 049, which form "065049" and reversed "940560"
        ' before substitution.
        CodeEncryption = CertRandomXOR(StrReverse(FirstStep), 0)
    End Function
    ''' <summary>
    ''' Reverses CodeEncryption. It undoes the digit substitution, reverses the digit string back,
    ''' and turns each 3-digit group into a character with ChrW.
    ''' </summary>
    Public Function CodeDecryption(ByVal EncryptionCode As String) As String
        Dim iCounter As Integer = 0
        Dim _DumyString As String = String.Empty
        Dim PasswordTrans As String = String.Empty

        _DumyString = CertRandomXOR(EncryptionCode, 1)
        PasswordTrans = String.Empty
        For iCounter = 1 To Len(_DumyString) Step 3
            ' For example, the digits "940560" reversed give "065049", which splits into 65 and 49
            ' and becomes "A1".
            PasswordTrans += ChrW(CInt(Mid(StrReverse(_DumyString), iCounter, 3)))
        Next

        CodeDecryption = PasswordTrans
    End Function
    ''' <summary>
    ''' Digit substitution under a 10-digit key. Mode 0 builds a random key and appends it to the
    ''' output; any other mode reads the key from the last 10 characters. Input must consist of
    ''' digits only.
    ''' </summary>
    Private Function CertRandomXOR(ByVal CertData As String, ByVal WorkMode As Long)
        Dim CertCounter As Integer = 0
        Dim MainKey As String = String.Empty
        Dim SelectKey As String = String.Empty
        Dim ChangeKey As String = String.Empty
        Dim RandomSeed As String = String.Empty
        Dim _DumyString As String = String.Empty
        ' Clearing the flag here makes each call build its own key, or read it, exactly once.
        NumericDuplication = False

        ' WorkMode = 0 : 암호화 , WorkMode = 1 : 복호화
        Select Case WorkMode
            Case 0
                For CertCounter = 1 To Len(CertData)
                    If NumericDuplication = False Then RandomSeed = FormationRandomNumber()
                    SelectKey = Mid(CertData, CertCounter, 1)
                    ' Each digit d is replaced by the key character at position d + 1. With the
                    ' key "5820917346", the digit 9 becomes "6" and the digit 0 becomes "5".
                    ChangeKey = Mid(RandomSeed, SelectKey + 1, 1)
                    MainKey += ChangeKey
                Next
                ' The key is appended after the substituted digits so that decryption can recover
                ' it.
                CertRandomXOR = MainKey & RandomSeed
            Case Else
                ' The key occupies the last 10 characters; the remaining characters before it are
                ' the payload.
                If NumericDuplication = False Then RandomSeed = Right(CertData, 10)
                _DumyString = Mid(CertData, 1, Len(CertData) - 10)
                For CertCounter = 1 To Len(_DumyString)
                    SelectKey = Mid(_DumyString, CertCounter, 1)
                    ' The position of the character within the key, minus one, restores the
                    ' original digit; "6" at position 10 gives 9.
                    ChangeKey = FindFromRandom(RandomSeed, SelectKey) - 1
                    MainKey += ChangeKey
                Next
                CertRandomXOR = MainKey
        End Select
    End Function
    ''' <summary>
    ''' Builds a random permutation of the digits 0 to 9 as a 10-character string. The first draw
    ''' becomes the initial digit, and later draws are kept only if not already present.
    ''' </summary>
    Private Function FormationRandomNumber()
        Dim iCounter As Integer = 0
        Dim iCounter2 As Integer = 0
        Dim SelectNumber As Long = 0
        Dim RandomSeed As String = String.Empty

        ' Seeds Rnd from the system timer, so each call draws a new key.
        Randomize()

        iCounter2 = 1
        ' iCounter2 counts accepted digits after the first one. The loop ends when it exceeds 9,
        ' which is when all ten digits have been placed.
        Do
            SelectNumber = Int(Rnd() * 10)
            If Len(RandomSeed) = 0 Then RandomSeed = SelectNumber

            ' A repeated digit skips to the loop test without counting. On the first pass this
            ' also skips the first digit, which matches itself.
            For iCounter = 1 To Len(RandomSeed)
                If Val(SelectNumber) = Val(Mid(RandomSeed, iCounter, 1)) Then Continue Do
            Next iCounter
            RandomSeed += SelectNumber
            iCounter2 += 1
        Loop Until iCounter2 > 9

        FormationRandomNumber = RandomSeed
        ' Raises the flag so that CertRandomXOR does not regenerate the key while its loop is
        ' running.
        NumericDuplication = True
    End Function
    ''' <summary>
    ''' Returns the 1-based position of FindData within TargetString; if it is not found, nothing is
    ''' assigned and the function returns Nothing.
    ''' </summary>
    Private Function FindFromRandom(ByVal TargetString As String, ByVal FindData As String)
        Dim iCounter As Integer = 0
        Dim Dumy As String = String.Empty

        On Error Resume Next

        For iCounter = 1 To Len(TargetString)
            Dumy = Mid(TargetString, iCounter, 1)
            If Dumy = FindData Then
                FindFromRandom = iCounter
                Exit For
            End If
        Next iCounter
    End Function
    ''' <summary>
    ''' Shows frmInputBox modally with the given caption, prompt and preset text, and returns
    ''' whatever the form left in sINPUT_DATA after it closed.
    ''' </summary>
    Public Function GET_INPUTBOX(ByVal sTITLE As String, ByVal sSUB_TITLE As String, Optional ByVal sDEFAULT_DATA As String = "") As String
        Dim pfmINPUTBOX As New frmInputBox

        Try
            pfmINPUTBOX.Text = sTITLE
            pfmINPUTBOX.lblSUBTITLE.Text = sSUB_TITLE
            pfmINPUTBOX.sINPUT_DATA = sDEFAULT_DATA
            pfmINPUTBOX.ShowDialog()
            Return pfmINPUTBOX.sINPUT_DATA
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " GET_INPUTBOX 실행중 에러: [" & ex.Message & "]" & vbCrLf)
            Return String.Empty
        End Try
    End Function
    ''' <summary>
    ''' Returns a file's size in bytes, or -1 when the file cannot be read, for example when it does
    ''' not exist.
    ''' </summary>
    Public Function GET_FILESIZE(ByVal sFILE_PATH As String) As Long
        Try
            Dim pFileInfo As New IO.FileInfo(sFILE_PATH)

            Return pFileInfo.Length
        Catch ex As Exception
            GET_FILESIZE = -1
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " GET_FILESIZE 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Function
    ''' <summary>
    ''' Lets the user pick an image file. The ByRef name is cleared first and set to the chosen
    ''' path, and the function returns True only when a file was picked.
    ''' </summary>
    Public Function GET_IMAGEFILE(ByRef sIMAGE_FILENAME As String) As Boolean
        sIMAGE_FILENAME = String.Empty

        Try
            Dim pFonder As New OpenFileDialog
            With pFonder
                .Title = "이미지파일 불러오기"
                .Filter = "JPEG 이미지(*.jpg;*.jpeg)|*.jpg;*.jpeg|비트맵 이미지(*.bmp;*.dib)|*.bmp;*.dib|GIF 이미지(*.gif)|*.gif|모든 이미지파일(*.*)|*.*"
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                .ShowDialog()
                sIMAGE_FILENAME = .FileName.ToString
                Return IIf(sIMAGE_FILENAME = String.Empty, False, True)
            End With
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " GET_IMAGEFILE 실행중 에러: [" & ex.Message & "]" & vbCrLf)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Turns a picked image into a server-relative path. Images already on the web link host are
    ''' only trimmed to their path; local files are uploaded by FTP under a member-and-timestamp
    ''' name.
    ''' </summary>
    Public Function SET_IMAGEFILE(ByVal sLOCAL_IMAGEFILE As String, ByRef sFTP_IMAGEFILE As String) As Boolean
        Dim sLINK_HOST As String
        Dim sFTP_IMAGE As String
        Dim sFTP_ID As String = String.Empty
        Dim sFTP_PW As String = String.Empty
        Dim sFILE_NAME As String = String.Empty
        Dim sFTP_HOST As String = String.Empty
        Dim sSAVE_DIR As String = String.Empty
        Dim sEXTN_TYPE As String = String.Empty

        sFTP_IMAGEFILE = String.Empty
        Try
            ' For a remote image, removing the host part leaves only the path below it, and no
            ' upload takes place.
            If Left(sLOCAL_IMAGEFILE, 27) = "http://link.bizmunja.co.kr/" Then
                sLINK_HOST = "http://link.bizmunja.co.kr/MMSData"
                sFTP_IMAGEFILE = Replace(sLOCAL_IMAGEFILE, sLINK_HOST, "", 1, -1, vbBinaryCompare)
                Return True
            Else
                sFTP_ID = "<FTP_USER>"
                sFTP_PW = "<FTP_PASSWORD>"
                sFILE_NAME = String.Empty
                ' The FTP host comes from the INI file, and the literal is used when the entry is
                ' missing.
                sFTP_HOST = pfGet_IniFile("Server", "FtpHost", "ftp://203.0.113.10:9021", gs_IniFileName)
                sSAVE_DIR = "/UserUpload_Images"
                ' The last four characters decide the extension, so ".JPEG" is matched by its tail
                ' "JPEG". The new file name has the form "/<smsid>_yyMMddHHmmss" plus the
                ' extension.
                sEXTN_TYPE = UCase(Right(sLOCAL_IMAGEFILE, 4))
                If sEXTN_TYPE = ".BMP" Or sEXTN_TYPE = ".DIB" Then
                    sFILE_NAME = "/" & pLoginResult.Member.smsid & "_" & Date.Now.ToString("yyMMddHHmmss") & ".bmp"
                ElseIf sEXTN_TYPE = ".GIF" Then
                    sFILE_NAME = "/" & pLoginResult.Member.smsid & "_" & Date.Now.ToString("yyMMddHHmmss") & ".gif"
                ElseIf sEXTN_TYPE = ".JPG" Or sEXTN_TYPE = "JPEG" Then
                    sFILE_NAME = "/" & pLoginResult.Member.smsid & "_" & Date.Now.ToString("yyMMddHHmmss") & ".jpg"
                End If

                ' The upload URL is the configured host plus the file name, while the returned
                ' path puts the fixed upload folder in front of that name.
                SET_IMAGEFILE = FTP_UPLOADFILE(sLOCAL_IMAGEFILE, sFTP_HOST & sFILE_NAME, sFTP_ID, sFTP_PW)
                sFTP_IMAGEFILE = sSAVE_DIR & sFILE_NAME
            End If
        Catch ex As Exception
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " SET_IMAGEFILE 실행중 에러: [" & ex.Message & "]" & vbCrLf)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Uploads a local file to an FTP URL in binary mode, 2048 bytes at a time, and returns True
    ''' when every chunk has been written.
    ''' </summary>
    Private Function FTP_UPLOADFILE(ByVal sFILE_NAME As String, ByVal sFILE_PATH As String, ByVal sFTP_ID As String, ByVal sFTP_PW As String) As Boolean
        Dim pFileInfo As New System.IO.FileInfo(sFILE_NAME)
        Dim pFileStream As System.IO.FileStream
        Dim pFTPStream As System.IO.Stream
        Dim iBUFFER_SIZE As Integer = 2048
        Dim bBUFFER(iBUFFER_SIZE - 1) As Byte
        Dim iDATA_LEN As Integer
        ' Creating the request and opening the file happen outside the Try, so a bad URI or a
        ' missing file throws to the caller. SET_IMAGEFILE then logs it and returns False.
        Dim pFTPRequest As System.Net.FtpWebRequest = CType(FtpWebRequest.Create(New Uri(sFILE_PATH)), System.Net.FtpWebRequest)

        pFTPRequest.Credentials = New System.Net.NetworkCredential(sFTP_ID, sFTP_PW)
        ' KeepAlive False closes the control connection after this transfer; the 20-second timeout
        ' applies to the request.
        pFTPRequest.KeepAlive = False
        pFTPRequest.Timeout = (20000)
        pFTPRequest.Method = System.Net.WebRequestMethods.Ftp.UploadFile
        pFTPRequest.UseBinary = True
        ' The content length is set in advance from the file size.
        pFTPRequest.ContentLength = pFileInfo.Length

        pFileStream = pFileInfo.OpenRead()
        Try
            FTP_UPLOADFILE = False

            pFTPStream = pFTPRequest.GetRequestStream()
            ' Read returns 0 at end of file, which ends the loop; the loop condition treats any
            ' nonzero count as True.
            iDATA_LEN = pFileStream.Read(bBUFFER, 0, iBUFFER_SIZE)

            Do While iDATA_LEN
                pFTPStream.Write(bBUFFER, 0, iDATA_LEN)
                iDATA_LEN = pFileStream.Read(bBUFFER, 0, iBUFFER_SIZE)
            Loop

            pFTPStream.Close()
            pFTPStream.Dispose()
            pFileStream.Close()
            pFileStream.Dispose()

            FTP_UPLOADFILE = True
        Catch ex As Exception
            FTP_UPLOADFILE = False
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " FTP_UPLOADFILE 실행중 에러: [" & ex.Message & "]" & vbCrLf)
            pFileStream.Close()
        End Try
    End Function
End Module
