Imports System.IO
Imports Xunit

' The program's modules are shared by every test, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' modStart's start path up to the login window, against the stand-in's update folder.
<Collection("StandIn")>
Public Class StartTests
    Private ReadOnly pServer As StandInFixture

    Public Sub New(pFixture As StandInFixture)
        pServer = pFixture
    End Sub

    <Fact>
    Public Sub FirstStartPassesUpdateCheckAndWritesTheIni()
        Dim sIni As String = gs_IniFileName
        Dim sApiUrl As String = pUrl
        Dim sBizUrl As String = sBIZ_SERVER
        Try
            File.WriteAllText(Path.Combine(pServer.DataFolder, "update", "CheckVersion.txt"), "[100000]")
            frifIniWR("DB", "UpdatePath", pServer.UpdateUrl, "W")
            frifIniCheckWR("VERSION", "CurrentVersion", "100000", "W", My.Application.Info.DirectoryPath & "\CheckVersion.txt")
            Update_Check()

            gs_IniFileName = Path.Combine(pServer.TempFolder, "First.en_")
            App_initialize()
            Assert.Equal("NO", pfGet_IniFile("COMMON", "AutoLogin", "", gs_IniFileName))
            Assert.Equal("http://messenger.example", pUrl)
            Assert.Equal(5, pBCnf.MainFormPosition)
        Finally
            gs_IniFileName = sIni
            pUrl = sApiUrl
            sBIZ_SERVER = sBizUrl
        End Try
    End Sub

    ' frifIniCheckWR reads "0" for a missing key, keys are found without regard to case, and a value
    ' of over 255 characters reads back whole, in Update.ini too.
    <Fact>
    Public Sub IniReadsMissingKeyAsZero()
        Dim sPath As String = Path.Combine(pServer.TempFolder, "Check.txt")
        Dim sLong As String = pServer.UpdateUrl & New String("a"c, 300) & "/"
        Assert.Equal("0", frifIniCheckWR("VERSION", "CurrentVersion", "", "R", sPath))
        frifIniCheckWR("VERSION", "CurrentVersion", "100200", "W", sPath)
        Assert.Equal("100200", frifIniCheckWR("version", "currentversion", "", "R", sPath))
        frifIniCheckWR("VERSION", "Note", sLong, "W", sPath)
        Assert.Equal(sLong, frifIniCheckWR("VERSION", "Note", "", "R", sPath))
        frifIniWR("DB", "UpdatePath", sLong, "W")
        Assert.Equal(sLong, frifIniWR("DB", "UpdatePath", "", "R"))
    End Sub
End Class
