''' <summary>
''' Sends named update or select requests as synchronous form-encoded POSTs to the URL stored by
''' Init, and turns the XML reply into either a string dictionary of returned values or a DataSet.
''' ExecUpdate and ExecSelect each create an MSXML2.ServerXMLHTTP object and pass it to DoSend,
''' which builds the body with GetParamByMethod and sends it. They then read responseText. For
''' updates, GetUpdateResult parses the root element's attributes through GetParamsOut, where a
''' non-empty ErrMsg attribute becomes a raised error. Init must run first, because mUrl is the only
''' shared state and every request posts to it.
''' </summary>
Public Class CClient
    ''' <summary>
    ''' The marker is sent to the server as __NullString, and any reply attribute equal to it is
    ''' read back as Nothing in GetParamsOut.
    ''' </summary>
    Const drNullString = "<<null>>"

    Private mUrl As String

    Sub Init(URL As String)
        mUrl = URL
    End Sub

    Function ExecUpdate(Name As String, dicParams As Collections.Specialized.StringDictionary) As Collections.Specialized.StringDictionary
        Dim XMLHTTP = CreateObject("MSXML2.ServerXMLHTTP")
        ExecUpdate = New Collections.Specialized.StringDictionary

        ' When IsIDE returns False, any failure in sending or parsing jumps to EndFunc, which
        ' re-raises the same error number and description with this method's name as the source.
        If Not IsIDE() Then On Error GoTo EndFunc
        DoSend(True, XMLHTTP, Name, dicParams)
        ExecUpdate = GetUpdateResult(XMLHTTP.responseText)
        XMLHTTP = Nothing
        Exit Function

EndFunc:
        Err.Raise(Err.Number, "ExecUpdate", Err.Description)
    End Function

    Function ExecSelect(Name As String, dicParams As Collections.Specialized.StringDictionary) As DataSet
        Dim XMLHTTP = CreateObject("MSXML2.ServerXMLHTTP")
        ExecSelect = New DataSet

        If Not IsIDE() Then On Error GoTo EndFunc
        ' False marks the request as a select, so it is sent as __IsUpdate=0.
        DoSend(False, XMLHTTP, Name, dicParams)
        Dim sr = New System.IO.StringReader(XMLHTTP.responseText)
        Dim settings As New Xml.XmlReaderSettings()
        settings.DtdProcessing = Xml.DtdProcessing.Prohibit
        settings.XmlResolver = Nothing
        ' DTD processing is prohibited and no resolver is set, so the reply is read into the
        ' DataSet's tables as plain XML without fetching external entities.
        ExecSelect.ReadXml(Xml.XmlReader.Create(sr, settings))
        XMLHTTP = Nothing
        Exit Function

EndFunc:
        Err.Raise(Err.Number, "ExecSelect", Err.Description)
    End Function

    Private Sub DoSend(IsUpdate As Boolean, XMLHTTP As Object, Name As String, dicParams As Collections.Specialized.StringDictionary)

        On Error GoTo ErrHandler

        ' A Nothing dictionary is swapped for an empty one so the For Each in GetParamByMethod has
        ' something to enumerate.
        If dicParams Is Nothing Then
            dicParams = New Collections.Specialized.StringDictionary
        End If

        Dim sParams As String
        sParams = GetParamByMethod(IsUpdate, Name, dicParams)

        ' The third argument False makes the call synchronous, so responseText is ready when send
        ' returns.
        XMLHTTP.open("POST", mUrl, False)
        XMLHTTP.setRequestHeader("Content-type", "application/x-www-form-urlencoded")
        XMLHTTP.send(sParams.ToString)
        Exit Sub

ErrHandler:
        Err.Raise(Err.Number, "DoSend", Err.Description)
    End Sub

    Private Function GetParamByMethod(IsUpdate As Boolean, Name As String, dicParams As Collections.Specialized.StringDictionary) As String

        Dim te As Collections.IEnumerable
        Dim ie As Collections.IEnumerator
        Dim de As Collections.DictionaryEntry
        Dim sValue As String

        te = dicParams
        ie = te.GetEnumerator
        On Error Resume Next
        ' Example: Name "X", IsUpdate True and one entry a = "b c" give
        ' "__Name=X&__IsUpdate=1&__ReturnType=Xml&__NullString=<<null>>&a=b+c&". Only the
        ' dictionary values pass through UrlEncode.
        GetParamByMethod = ""
        GetParamByMethod = GetParamByMethod & "&" & "__Name=" & Name
        GetParamByMethod = GetParamByMethod & "&" & "__IsUpdate=" & IIf(IsUpdate, "1", "0")
        GetParamByMethod = GetParamByMethod & "&" & "__ReturnType=Xml"
        GetParamByMethod = GetParamByMethod & "&" & "__NullString=" & drNullString

        ' StringDictionary stores its keys in lowercase, so the keys reach the server lowercased.
        For Each de In dicParams
            If TypeName(de.Value) = "Date" Then
                sValue = Format(de.Value, "yyyy-mm-dd hh:nn:ss")
            ElseIf TypeName(de.Value) = "Boolean" Then
                sValue = IIf(de.Value, "1", "0")
            Else
                sValue = de.Value
            End If
            GetParamByMethod = GetParamByMethod & "&" & de.Key & "=" & Net.WebUtility.UrlEncode(sValue)
        Next

        ' The string always starts with "&" at this point, so Mid drops that first character, and
        ' a trailing "&" is then appended.
        If GetParamByMethod <> "" Then
            GetParamByMethod = Mid(GetParamByMethod, 2)
        End If
        GetParamByMethod = GetParamByMethod & "&"
    End Function

    Private Function GetUpdateResult(responseText As String) As Collections.Specialized.StringDictionary
        Dim xmlDoc = New Xml.XmlDocument
        Dim Body As Xml.XmlElement
        Dim ParamsOut As Collections.Specialized.StringDictionary

        xmlDoc.XmlResolver = Nothing
        xmlDoc.LoadXml(responseText)
        Body = xmlDoc.DocumentElement
        ParamsOut = GetParamsOut(Body)

        GetUpdateResult = ParamsOut
    End Function

    Private Function GetParamsOut(Body As Xml.XmlElement) As Collections.Specialized.StringDictionary
        Dim at As Xml.XmlAttribute
        Dim val
        Dim i As Long

        GetParamsOut = New Collections.Specialized.StringDictionary

        ' Each attribute of the root element becomes one entry. RecordsAffected and ReturnValue go
        ' through CLng, so a null marker in either becomes 0.
        For i = 0 To Body.Attributes.Count - 1
            at = Body.Attributes.Item(i)
            val = at.Value
            If val = drNullString Then val = Nothing
            Select Case at.Name
                Case "RecordsAffected" : GetParamsOut.Add("RecordsAffected", CLng(val))
                Case "ReturnValue" : GetParamsOut.Add("ReturnValue", CLng(val))
                ' A non-empty ErrMsg raises vbObjectError + 1 with the server's text and discards
                ' entries already collected; ExecUpdate then re-raises it.
                Case "ErrMsg" : If at.Value <> "" Then Err.Raise(vbObjectError + 1, "GetParamsOut", at.Value & "")
                Case Else : GetParamsOut.Add(at.Name, CStr(val))
            End Select
        Next i
    End Function

    Function IsIDE() As Boolean
        On Error Resume Next
        IsIDE = (Err.Number <> 0)
        On Error GoTo 0
    End Function
End Class
