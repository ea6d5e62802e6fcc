' Stand-in for OpenNETCF's RAPI, the desktop link to a Pocket PC device, which is not on this machine:
' the "device" is the folder named by the DeviceFolder setting, and its paths are taken inside that folder.
Imports System.IO

Namespace Global.OpenNETCF.Desktop.Communication

    Public Class RAPI
        Private _folder As String = ""

        ' Connected when the device folder exists.
        Public ReadOnly Property DevicePresent As Boolean
            Get
                Return _folder <> "" AndAlso Directory.Exists(_folder)
            End Get
        End Property

        Public Sub Connect()
            _folder = Global.NetLogbook.My.Settings.DeviceFolder
            If Not DevicePresent Then Throw New IOException("No device at the DeviceFolder setting")
        End Sub

        Public Sub Disconnect()
            _folder = ""
        End Sub

        Public Sub Dispose()
            Disconnect()
        End Sub

        Public Sub CopyFileFromDevice(LocalFileName As String, RemoteFileName As String, Overwrite As Boolean)
            File.Copy(DevicePath(RemoteFileName), WindowsPath(LocalFileName), Overwrite)
        End Sub

        Public Sub CopyFileToDevice(LocalFileName As String, RemoteFileName As String, Overwrite As Boolean)
            File.Copy(WindowsPath(LocalFileName), DevicePath(RemoteFileName), Overwrite)
        End Sub

        ' Device paths, and the program's own, use backslashes as on Windows.
        Private Function DevicePath(remoteFile As String) As String
            Return Path.Combine(_folder, WindowsPath(remoteFile.TrimStart("\"c)))
        End Function

        Private Shared Function WindowsPath(file As String) As String
            Return file.Replace("\"c, Path.DirectorySeparatorChar)
        End Function
    End Class

End Namespace
