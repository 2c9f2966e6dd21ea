' Shared fixture: starts the stand-in server (stubs/StandInServer) in this process once, on free
' ports, over a fresh temp copy of the seed data (bin/StandInData); points pUrl and sBIZ_SERVER at
' it, and writes [Server] ApiUrl, BizServer and FtpHost into a temp gs_IniFileName.
' Use: put <Collection("StandIn")> on the test class and take a StandInFixture in its constructor.
' Sample users (seed data standin.txt): demo001 / 1111 with the SMS service (PWBS_demo001 /
' sms1111), demo002 / 2222 without.
Imports System.IO
Imports Xunit

<CollectionDefinition("StandIn")>
Public Class StandInCollection
    Implements ICollectionFixture(Of StandInFixture)
End Class

Public Class StandInFixture
    Implements IDisposable

    Public ReadOnly TempFolder As String = Path.Combine(Path.GetTempPath(), "StandIn" & Guid.NewGuid.ToString("N"))
    Public ReadOnly DataFolder As String = Path.Combine(TempFolder, "data")
    Public ReadOnly HttpPort As Integer = FreePort()
    Public ReadOnly FtpPort As Integer = FreePort()
    ' Update.ini's [DB] UpdatePath (ends in "/"), pUrl, sBIZ_SERVER and [Server] FtpHost.
    Public ReadOnly UpdateUrl As String = "http://127.0.0.1:" & HttpPort & "/update/"
    Public ReadOnly ApiUrl As String = "http://127.0.0.1:" & HttpPort & "/api"
    Public ReadOnly BizUrl As String = "http://127.0.0.1:" & HttpPort & "/biz"
    Public ReadOnly FtpUrl As String = "ftp://127.0.0.1:" & FtpPort

    Public Sub New()
        Dim sSeed As String = Path.Combine(Path.GetDirectoryName(GetType(StandInFixture).Assembly.Location), "StandInData")
        For Each sFile As String In Directory.GetFiles(sSeed, "*", SearchOption.AllDirectories)
            Directory.CreateDirectory(Path.GetDirectoryName(DataFolder & sFile.Substring(sSeed.Length)))
            File.Copy(sFile, DataFolder & sFile.Substring(sSeed.Length))
        Next
        StandInServer.Start(DataFolder, HttpPort, FtpPort)

        pUrl = ApiUrl
        sBIZ_SERVER = BizUrl
        gs_IniFileName = Path.Combine(TempFolder, "PharmMessenger.en_")
        pfSet_IniFile("Server", "ApiUrl", ApiUrl, gs_IniFileName)
        pfSet_IniFile("Server", "BizServer", BizUrl, gs_IniFileName)
        pfSet_IniFile("Server", "FtpHost", FtpUrl, gs_IniFileName)
    End Sub

    Private Shared Function FreePort() As Integer
        Dim pListener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        pListener.Start()
        FreePort = CType(pListener.LocalEndpoint, Net.IPEndPoint).Port
        pListener.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        StandInServer.Stop()
        Directory.Delete(TempFolder, True)
    End Sub
End Class
