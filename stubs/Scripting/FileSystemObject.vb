' Stand-in for Windows' Scripting.FileSystemObject (there is no COM here: CreateObject makes the
' class whose full name fits), with the members GetDriveSerialNumber calls. A drive is the mount
' point that holds a path; its serial number is the file system's id (statvfs's f_fsid).
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Scripting

    Public Class FileSystemObject
        Public Function GetDriveName(path As String) As String
            Dim full = IO.Path.GetFullPath(path).TrimEnd("/"c) & "/"
            Return File.ReadAllLines("/proc/mounts").Select(Function(line) line.Split(" "c)(1).Replace("\040", " ")).
                Where(Function(mount) full.StartsWith(mount.TrimEnd("/"c) & "/")).OrderByDescending(Function(mount) mount.Length).First()
        End Function

        Public Function GetDrive(driveName As String) As Drive
            Return New Drive(driveName)
        End Function
    End Class

    Public Class Drive
        Private ReadOnly path As String

        Public Sub New(path As String)
            Me.path = path
        End Sub

        Public ReadOnly Property IsReady As Boolean
            Get
                Return Directory.Exists(path)
            End Get
        End Property

        Public ReadOnly Property SerialNumber As Long
            Get
                ' struct statvfs on 64-bit Linux: eight 8-byte fields, then f_fsid
                Dim buffer(255) As Byte
                If statvfs(path, buffer) <> 0 Then Throw New IOException("statvfs " & path)
                Return BitConverter.ToInt64(buffer, 64)
            End Get
        End Property

        <DllImport("libc", SetLastError:=True)>
        Private Shared Function statvfs(path As String, buffer As Byte()) As Integer
        End Function
    End Class
End Namespace
