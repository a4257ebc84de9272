' Stand-in for the Scripting runtime's FileSystemObject (COM), which can't be had here.
' Only the members the program calls; it reports this machine's real drives.
Imports System.IO

Namespace Scripting

    Public Enum DriveTypeConst
        UnknownType = 0
        Removable = 1
        Fixed = 2
        Remote = 3
        CDRom = 4
        RamDisk = 5
    End Enum

    Public Class Drive
        Private ReadOnly info As DriveInfo

        Friend Sub New(ByVal infoDrive As DriveInfo)
            info = infoDrive
        End Sub

        Public ReadOnly Property IsReady As Boolean
            Get
                Return info.IsReady
            End Get
        End Property

        Public ReadOnly Property VolumeName As String
            Get
                Return info.VolumeLabel
            End Get
        End Property

        Public ReadOnly Property DriveType As DriveTypeConst
            Get
                Select Case info.DriveType
                    Case IO.DriveType.Removable : Return DriveTypeConst.Removable
                    Case IO.DriveType.Fixed : Return DriveTypeConst.Fixed
                    Case IO.DriveType.Network : Return DriveTypeConst.Remote
                    Case IO.DriveType.CDRom : Return DriveTypeConst.CDRom
                    Case IO.DriveType.Ram : Return DriveTypeConst.RamDisk
                End Select
                Return DriveTypeConst.UnknownType
            End Get
        End Property

        ''' <summary>The volume serial number; this platform does not report one, so it is read as 0.</summary>
        Public ReadOnly Property SerialNumber As Integer
            Get
                Return 0
            End Get
        End Property
    End Class

    Public Class FileSystemObject
        Public Function GetDrive(ByVal cDriveSpec As String) As Drive
            Return New Drive(New DriveInfo(If(String.IsNullOrEmpty(cDriveSpec), "/", cDriveSpec)))
        End Function
    End Class

End Namespace
