Imports System.Net

Module modMain
    ''按Update.ini的UpdatePath下载新版LandeLia.exe, 记录版本后重新启动LandeLia.
    Sub Main()
        ' Not "\": Mono looks for LandeLia's libkernel32.so and .exe.config beside the path it is started by.
        Dim lsPath As String = My.Application.Info.DirectoryPath & IO.Path.DirectorySeparatorChar
        Try
            ' The UpdatePath value is used as a plain prefix for both file names, so it needs its
            ' own trailing separator.
            Dim lsUrl As String = frifIniWR("DB", "UpdatePath", "", "R")
            Using loClient As New WebClient
                ' Characters 2 to 7 of the reply are kept. Fetching it before the wait means an
                ' unreachable server fails before anything is replaced.
                Dim lsVersion As String = Mid(loClient.DownloadString(lsUrl & "CheckVersion.txt"), 2, 6)
                ''等LandeLia结束后才能替换它.
                Do While Process.GetProcessesByName("LandeLia").Length > 0
                    Threading.Thread.Sleep(500)
                Loop
                ''下载完毕后才替换, 失败时旧的LandeLia.exe留下.
                loClient.DownloadFile(lsUrl & "LandeLia.exe", lsPath & "LandeLia.exe.tmp")
                ' File.Move throws when the target already exists, so the old file is removed
                ' first.
                IO.File.Delete(lsPath & "LandeLia.exe")
                IO.File.Move(lsPath & "LandeLia.exe.tmp", lsPath & "LandeLia.exe")
                frifIniCheckWR("VERSION", "CurrentVersion", lsVersion, "W", lsPath & "CheckVersion.txt")
            End Using
        Catch ex As Exception
            MsgBox("업데이트에 실패하였습니다." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "팜메신저")
        Finally
            ' Runs after success and failure alike, so LandeLia is restarted either way.
            Process.Start(lsPath & "LandeLia.exe")
        End Try
    End Sub
End Module
