' Stand-in for the Windows Script Runtime's Scripting.FileSystemObject (scrrun.dll), which cannot be
' had here: the members that SplashScreen1.GetDriveSerialNumber calls, over System.IO.DriveInfo.
' CreateObject("Scripting.FileSystemObject") finds FileSystemObject by its ProgId. The volume serial
' number is a Windows file-system value that this platform does not give, so SerialNumber throws.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Global.Scripting

    <ComVisible(True), ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject

        ' The drive part of a path ("C:" on Windows, "/" here).
        Public Function GetDriveName(ByVal Path As String) As String
            Dim Root As String = IO.Path.GetPathRoot(Path)
            If Root Is Nothing Then Return ""
            If Root.Length > 1 Then Root = Root.TrimEnd("\"c, "/"c)
            Return Root
        End Function

        Public Function GetDrive(ByVal DriveSpec As String) As Drive
            Return New Drive(New DriveInfo(DriveSpec))
        End Function
    End Class

    Public Class Drive
        Private ReadOnly Info As DriveInfo

        Friend Sub New(ByVal d As DriveInfo)
            Info = d
        End Sub

        Public ReadOnly Property IsReady As Boolean
            Get
                Return Info.IsReady
            End Get
        End Property

        Public ReadOnly Property SerialNumber As Integer
            Get
                Throw New NotSupportedException("The volume serial number of " & Info.Name & " is not available on this platform.")
            End Get
        End Property
    End Class

End Namespace
