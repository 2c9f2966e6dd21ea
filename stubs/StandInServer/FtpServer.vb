' Stand-in for the FTP server that receives the MMS images of mod_G_Function.SET_IMAGEFILE
' (FtpWebRequest's passive STOR). It checks the user and password against the ftp record of
' standin.txt and keeps each file in the data folder's UserUpload_Images, the folder the sent
' message names.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Friend Module FtpServer
    Friend Sub FtpLoop()
        Dim pClient As TcpClient
        Do
            Try
                pClient = pFtp.AcceptTcpClient()
            Catch ex As Exception
                Exit Do
            End Try
            Try
                FtpSession(pClient.GetStream())
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try
            pClient.Close()
        Loop
    End Sub

    Private Sub FtpSession(pStream As NetworkStream)
        Dim pReader As New StreamReader(pStream, Encoding.UTF8)
        Dim pWriter As New StreamWriter(pStream, New UTF8Encoding(False)) With {.AutoFlush = True, .NewLine = vbCrLf}
        Dim pData As TcpListener = Nothing
        Dim sUser As String = ""
        Dim bLogin As Boolean = False
        Dim sLine As String
        Dim sArg As String

        pWriter.WriteLine("220 StandInServer FTP")
        Do
            sLine = pReader.ReadLine()
            If sLine Is Nothing Then Exit Do
            If bLOG Then Console.WriteLine(DateTime.Now.ToString("HH:mm:ss") & " FTP " & If(sLine.StartsWith("PASS"), "PASS ...", sLine))
            sArg = If(sLine.Contains(" "), sLine.Substring(sLine.IndexOf(" ") + 1), "")
            Select Case If(bLogin, "", "-") & sLine.Split(" "c)(0).ToUpper
                Case "-USER"
                    sUser = sArg
                    pWriter.WriteLine("331 Password required")
                Case "-PASS"
                    bLogin = Rows("ftp").Exists(Function(a) a(1) = sUser AndAlso a(2) = sArg)
                    pWriter.WriteLine(If(bLogin, "230 Logged in", "530 Login incorrect"))
                Case "QUIT", "-QUIT"
                    pWriter.WriteLine("221 Bye")
                    Exit Do
                Case "PWD"
                    pWriter.WriteLine("257 ""/""")
                ' CWD, TYPE and OPTS are only acknowledged here, unlike a real FTP server: the
                ' directory never changes and the transfer type is ignored. Every STOR therefore
                ' writes the raw bytes, under the argument's bare file name, into
                ' UserUpload_Images.
                Case "CWD", "TYPE", "OPTS"
                    pWriter.WriteLine("200 OK")
                Case "PASV"
                    pData = New TcpListener(IPAddress.Loopback, 0)
                    pData.Start()
                    Dim iPort As Integer = CType(pData.LocalEndpoint, IPEndPoint).Port
                    pWriter.WriteLine("227 Entering Passive Mode (127,0,0,1," & (iPort \ 256) & "," & (iPort Mod 256) & ")")
                Case "STOR"
                    If pData Is Nothing Then
                        pWriter.WriteLine("425 Use PASV first")
                    Else
                        pWriter.WriteLine("150 Opening data connection")
                        Directory.CreateDirectory(DataFile("UserUpload_Images"))
                        Using pConn As TcpClient = pData.AcceptTcpClient(), pFile As FileStream = File.Create(DataFile("UserUpload_Images", Path.GetFileName(sArg)))
                            pConn.GetStream().CopyTo(pFile)
                        End Using
                        pData.Stop()
                        pData = Nothing
                        pWriter.WriteLine("226 Transfer complete")
                    End If
                Case Else
                    pWriter.WriteLine(If(bLogin, "502 Command not implemented", "530 Not logged in"))
            End Select
        Loop
    End Sub
End Module
