' Stand-in for the Windows Scripting Runtime's Scripting.FileSystemObject, which CreateObject finds
' by its ProgId in this assembly beside the exe. Only what GetDriveSerialNumber calls: the drive
' that holds a path and that drive's serial, taken from the file system's id (statvfs f_fsid).
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Scripting
    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        ' The mount point that holds the path, as "C:" is the drive of a Windows path.
        Public Function GetDriveName(path As String) As String
            Dim full As String = IO.Path.GetFullPath(path.Replace("\", "/"))
            Return DriveInfo.GetDrives().Select(Function(d) d.Name).
                Where(Function(n) full.StartsWith(n)).OrderByDescending(Function(n) n.Length).First()
        End Function

        Public Function GetDrive(driveName As String) As Drive
            Return New Drive(driveName)
        End Function
    End Class

    Public Class Drive
        Private ReadOnly mName As String

        Public Sub New(name As String)
            mName = name
        End Sub

        Public ReadOnly Property IsReady As Boolean
            Get
                Return Directory.Exists(mName)
            End Get
        End Property

        Public ReadOnly Property SerialNumber As Integer
            Get
                Dim st As Mono.Unix.Native.Statvfs
                Mono.Unix.Native.Syscall.statvfs(mName, st)
                Return BitConverter.ToInt32(BitConverter.GetBytes(st.f_fsid), 0)
            End Get
        End Property
    End Class
End Namespace
