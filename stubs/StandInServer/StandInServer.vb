' Stand-in for the servers LandeLia and AlneNor talk to, on 127.0.0.1 only, working from a data folder
' (standin.txt and the files written beside it). On the HTTP port: /update/ serves the files of the
' update folder (Update.ini's [DB] UpdatePath), /api is the pharmacy web API (pUrl, PharmApi.vb),
' /biz is the SMS service (sBIZ_SERVER, BizService.vb). On the FTP port: the MMS image upload (FtpServer.vb).
' Start: mono StandInServer.exe <dataFolder> <httpPort> <ftpPort>
Imports System.IO
Imports System.Net
Imports System.Text

Public Module StandInServer
    Friend sDATA_DIR As String
    Private pHttp As HttpListener
    Friend pFtp As Sockets.TcpListener
    Friend bLOG As Boolean = False

    Public Sub Main(args As String())
        bLOG = True
        Start(args(0), CInt(args(1)), CInt(args(2)))
        Console.WriteLine("StandInServer: http://127.0.0.1:" & args(1) & "/, ftp://127.0.0.1:" & args(2) & ", data " & sDATA_DIR)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Sub Start(sDataFolder As String, iHttpPort As Integer, iFtpPort As Integer)
        sDATA_DIR = Path.GetFullPath(sDataFolder)
        pHttp = New HttpListener
        pHttp.Prefixes.Add("http://127.0.0.1:" & iHttpPort & "/")
        pHttp.Start()
        pFtp = New Sockets.TcpListener(IPAddress.Loopback, iFtpPort)
        pFtp.Start()
        Dim pThread As New Threading.Thread(AddressOf HttpLoop) With {.IsBackground = True}
        pThread.Start()
        pThread = New Threading.Thread(AddressOf FtpLoop) With {.IsBackground = True}
        pThread.Start()
    End Sub

    Public Sub [Stop]()
        pHttp.Close()
        pFtp.Stop()
    End Sub

    ' Requests are answered one at a time, so the data files are never written by two at once.
    Private Sub HttpLoop()
        Dim pContext As HttpListenerContext
        Do
            Try
                pContext = pHttp.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            Try
                Answer(pContext)
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
                pContext.Response.StatusCode = 500
            End Try
            pContext.Response.Close()
        Loop
    End Sub

    Private Sub Answer(pContext As HttpListenerContext)
        Dim sPath As String = pContext.Request.Url.AbsolutePath
        Dim sBody As String = New StreamReader(pContext.Request.InputStream, Encoding.UTF8).ReadToEnd()
        Dim bReply As Byte()

        If bLOG Then Console.WriteLine(DateTime.Now.ToString("HH:mm:ss") & " " & pContext.Request.HttpMethod & " " & sPath)
        If sPath.StartsWith("/update/") AndAlso File.Exists(DataFile("update", Path.GetFileName(sPath))) Then
            bReply = File.ReadAllBytes(DataFile("update", Path.GetFileName(sPath)))
        ElseIf sPath = "/api/pm_prlogin.php" Then
            bReply = Encoding.UTF8.GetBytes(ApiLogin(Form(sBody)))
        ElseIf sPath = "/api/pm_prsms_api.php" Then
            bReply = Encoding.UTF8.GetBytes(ApiOrgs(Form(sBody)))
        ElseIf sPath = "/biz" OrElse sPath = "/biz/" Then
            bReply = Encoding.UTF8.GetBytes(BizAnswer(Form(sBody)).ToString)
        Else
            pContext.Response.StatusCode = 404
            Exit Sub
        End If
        pContext.Response.OutputStream.Write(bReply, 0, bReply.Length)
    End Sub

    ' The form fields, names without regard to case, URL-decoded.
    Private Function Form(sBody As String) As Dictionary(Of String, String)
        Dim dictForm As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim i As Integer

        For Each sPair As String In sBody.Split("&"c)
            i = sPair.IndexOf("="c)
            If i > 0 Then dictForm(sPair.Substring(0, i)) = Uri.UnescapeDataString(sPair.Substring(i + 1).Replace("+", " "))
        Next
        Return dictForm
    End Function

    Friend Function Field(dictForm As Dictionary(Of String, String), sName As String) As String
        Return If(dictForm.ContainsKey(sName), dictForm(sName), "")
    End Function

    Friend Function DataFile(ParamArray arrParts As String()) As String
        Return Path.Combine(sDATA_DIR, Path.Combine(arrParts))
    End Function

    ' The records of standin.txt of one kind, split at ^ (the kind stays at 0).
    Friend Function Rows(sKind As String) As List(Of String())
        Dim lstRows As New List(Of String())
        For Each sLine As String In File.ReadAllLines(DataFile("standin.txt"))
            If sLine.StartsWith(sKind & "^") Then lstRows.Add(sLine.Split("^"c))
        Next
        Return lstRows
    End Function
End Module
