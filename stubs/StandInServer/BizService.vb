' Stand-in for the SMS service at sBIZ_SERVER that CClient posts to (frmBizMessenger's calls).
' ExecUpdate's replies carry their values as attributes of the root element, ExecSelect's are rows
' named "row". Users, prices and balances come from the sms records of standin.txt; address books
' are kept in addressbooks.txt, sent messages in sent/, saved messages in saved/.
Imports System.IO

Friend Module BizService
    ''' <summary>
    ''' Answers one call chosen by the "__Name" form field. arrUser is Nothing when no sms record
    ''' matches both the login id and the password. Each call then answers with an empty result, no
    ''' rows or a FAIL code.
    ''' </summary>
    Friend Function BizAnswer(dictForm As Dictionary(Of String, String)) As XElement
        ' sms^ID^password^name^SMS price^LMS price^MMS price^balance
        Dim arrUser As String() = Rows("sms").Find(Function(a) a(1) = Field(dictForm, "LogInId") AndAlso a(2) = Field(dictForm, "LogInPassword"))
        ' The id as sent picks the user's address-book lines, but the row cases still require
        ' arrUser, so a wrong password gives no rows.
        Dim sUser As String = Field(dictForm, "LogInId")
        Dim lstBook As New List(Of String())

        ' addressbooks.txt: user^book code^book name^name^phone, one entry a line
        If File.Exists(DataFile("addressbooks.txt")) Then
            For Each sLine As String In File.ReadAllLines(DataFile("addressbooks.txt"))
                lstBook.Add(sLine.Split("^"c))
            Next
        End If

        Select Case Field(dictForm, "__Name")
            Case "GetUserInfo"
                If arrUser Is Nothing Then Return <result/>
                ' An empty price field turns that message type off, giving use "N" and an empty
                ' price.
                Return <result UserName=<%= arrUser(3) %>
                           useSMS=<%= If(arrUser(4) = "", "N", "Y") %> nSMS=<%= arrUser(4) %>
                           useLMS=<%= If(arrUser(5) = "", "N", "Y") %> nLMS=<%= arrUser(5) %>
                           useMMS=<%= If(arrUser(6) = "", "N", "Y") %> nMMS=<%= arrUser(6) %>/>
            Case "GetAddressGroup"
                Dim xRows = <rows/>
                For Each arr As String() In lstBook
                    ' Gives one row per book code of this user: a code already added is skipped,
                    ' so a book with three entries gives a single group row.
                    If arrUser IsNot Nothing AndAlso arr(0) = sUser AndAlso Not xRows.Elements.Any(Function(x) x.<code>.Value = arr(1)) Then
                        xRows.Add(<row><name><%= arr(2) %></name><code><%= arr(1) %></code></row>)
                    End If
                Next
                Return xRows
            Case "GetAddressList"
                Dim xRows = <rows/>
                For Each arr As String() In lstBook
                    If arrUser IsNot Nothing AndAlso arr(0) = sUser AndAlso arr(1) = Field(dictForm, "GCode") Then
                        xRows.Add(<row><name><%= arr(3) %></name><phone><%= arr(4) %></phone></row>)
                    End If
                Next
                Return xRows
            Case "SetAddressList"
                If arrUser Is Nothing Then Return <result setaddress="FAIL_E"/>
                ' FAIL_D when this user already has a book of that name.
                If lstBook.Exists(Function(a) a(0) = sUser AndAlso a(2) = Field(dictForm, "GName")) Then Return <result setaddress="FAIL_D"/>
                ' GetData: name|phone==name|phone==
                Dim sCode As String = "G" & (lstBook.Select(Function(a) a(1)).Distinct.Count + 1)
                ' The new code counts distinct codes over every user's lines; for example, G1 and
                ' G2 already in the file give G3. Each non-empty "name|phone" entry becomes one
                ' line: user^code^book name^name^phone.
                For Each sEntry As String In Split(Field(dictForm, "GetData"), "==")
                    If sEntry <> "" Then File.AppendAllText(DataFile("addressbooks.txt"), String.Join("^", sUser, sCode, Field(dictForm, "GName"), sEntry.Replace("|", "^")) & vbLf)
                Next
                Return <result setaddress="SUCC"/>
            Case "SendMessage"
                Return <result result=<%= SendMessage(dictForm, arrUser) %>/>
            Case "SetSaveMsg"
                If arrUser Is Nothing Then Return <result setsavemsg="FAIL"/>
                ' Choose maps Type 1, 2 and 3 to SMS, LMS and MMS; any other value, empty
                ' included, gives Nothing, which leaves "type: " bare.
                Record("saved", "user: " & sUser, "type: " & Choose(Val(Field(dictForm, "Type")), "SMS", "LMS", "MMS"),
                       "title: " & Field(dictForm, "Title"), "text:", Field(dictForm, "Msg"))
                Return <result setsavemsg="SUCC"/>
        End Select
        ' Any other call name gets an ErrMsg attribute instead of a result.
        Return <result ErrMsg=<%= "unknown call " & Field(dictForm, "__Name") %>/>
    End Function

    ' The result code of a send, R2001 and the message's number when it is taken: the login, the
    ' numbers, the callback, the type, the text, the image, the reservation and the balance are checked.
    Private Function SendMessage(dictForm As Dictionary(Of String, String), arrUser As String()) As String
        ' Each recipient entry ends with "|" and the phone number, as the pattern checked below
        ' requires.
        Dim arrTo As String() = Split(Field(dictForm, "GetData"), "==").Where(Function(s) s <> "").ToArray
        Dim sType As String = Field(dictForm, "SendType")
        Dim sMsg As String = Field(dictForm, "Msg").Replace(vbCr, "")
        Dim sImage As String = Field(dictForm, "MMSFile")
        Dim iType As Integer = Array.IndexOf({"SMS", "LMS", "MMS"}, sType)
        ' A character above 127 counts as two bytes: "hi" plus two such characters gives 4 + 2 =
        ' 6.
        Dim iBytes As Integer = sMsg.Length + sMsg.Count(Function(c) AscW(c) > 127)
        Dim dtSend As Date = Date.Now
        Dim lCost As Long

        ' The checks run in this order and the first one that fails gives the code, so the balance
        ' is changed only when every check passes.
        If arrUser Is Nothing Then Return "R9999"
        If arrTo.Length = 0 Then Return "R2003"
        If Not arrTo.All(Function(s) Text.RegularExpressions.Regex.IsMatch(s, "\|01[016789][0-9]{7,8}$")) Then Return "R2005"
        If Not Text.RegularExpressions.Regex.IsMatch(Field(dictForm, "CallBack"), "^[0-9]{8,12}$") Then Return "R2007"
        ' iType picks a price field from 4 to 6; an unknown type (-1) or an empty price gives
        ' R2004.
        If iType < 0 OrElse arrUser(4 + iType) = "" Then Return "R2004"
        ' SMS allows 90 bytes and the other types 2000; empty text is allowed only for MMS.
        If iBytes > If(sType = "SMS", 90, 2000) OrElse (iBytes = 0 AndAlso sType <> "MMS") Then Return "R2006"
        If sType = "MMS" AndAlso Not File.Exists(DataFile(sImage.TrimStart("/"c))) Then Return "R2006"
        ' nReserved 1 sends at once and leaves dtSend as now. With 2, SendTime must parse in that
        ' format and lie in the future, and it becomes dtSend. Any other value gives R2008.
        If Field(dictForm, "nReserved") <> "1" AndAlso Not (Field(dictForm, "nReserved") = "2" AndAlso
            Date.TryParseExact(Field(dictForm, "SendTime"), "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dtSend) AndAlso dtSend > Date.Now) Then Return "R2008"
        ' The price of the type times the number of recipients: price 20 to 3 numbers costs 60,
        ' refused with R2002 when it exceeds the balance.
        lCost = CLng(arrUser(4 + iType)) * arrTo.Length
        If lCost > CLng(arrUser(7)) Then Return "R2002"

        Dim arrLines As String() = File.ReadAllLines(DataFile("standin.txt"))
        ' The user's line is found by joining the record with ^ again, so this must come before
        ' the balance field is changed on the next line.
        Dim iLine As Integer = Array.IndexOf(arrLines, String.Join("^", arrUser))
        arrUser(7) = CStr(CLng(arrUser(7)) - lCost)
        arrLines(iLine) = String.Join("^", arrUser)
        File.WriteAllLines(DataFile("standin.txt"), arrLines)

        Return "R2001-" & Record("sent", "user: " & arrUser(1), "type: " & sType,
                                 "cost: " & arrUser(4 + iType) & " x " & arrTo.Length & " = " & lCost & ", balance " & arrUser(7),
                                 "callback: " & Field(dictForm, "CallBack"), "send time: " & dtSend.ToString("yyyy-MM-dd HH:mm:ss"),
                                 "image: " & sImage, "to: " & String.Join(", ", arrTo), "text:", Field(dictForm, "Msg"))
    End Function

    ' Writes one numbered file into the folder (sent or saved) and returns its number.
    Private Function Record(sFolder As String, ParamArray arrLines As String()) As Integer
        Directory.CreateDirectory(DataFile(sFolder))
        ' The number is the count of files already in the folder plus one, so an empty folder
        ' gives 000001.txt.
        Dim iSeq As Integer = Directory.GetFiles(DataFile(sFolder)).Length + 1
        File.WriteAllText(DataFile(sFolder, iSeq.ToString("000000") & ".txt"), "time: " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & vbLf & String.Join(vbLf, arrLines) & vbLf)
        Return iSeq
    End Function
End Module
