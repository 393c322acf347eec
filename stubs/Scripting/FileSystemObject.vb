' Stand-in for the Microsoft Scripting Runtime COM interop (Scripting.FileSystemObjectClass, Drive),
' with the drive members Info.vb reads, taken from System.IO.DriveInfo. The volume serial number is
' not available there and reads 0.
Imports System.Collections.Generic
Imports System.IO

Namespace Global.Scripting

    Public Enum DriveTypeConst
        UnknownType = 0
        Removable = 1
        Fixed = 2
        Remote = 3
        CDRom = 4
        RamDisk = 5
    End Enum

    Public Class FileSystemObjectClass
        Public ReadOnly Property Drives As IEnumerable(Of Drive)
            Get
                Return Array.ConvertAll(DriveInfo.GetDrives(), Function(d) New Drive(d))
            End Get
        End Property
    End Class

    Public Class Drive
        Private ReadOnly info As DriveInfo

        Public Sub New(info As DriveInfo)
            Me.info = info
        End Sub

        Public ReadOnly Property DriveLetter As String
            Get
                Return info.Name.TrimEnd("\"c, ":"c)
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
                    Case Else : Return DriveTypeConst.UnknownType
                End Select
            End Get
        End Property

        Public ReadOnly Property IsReady As Boolean
            Get
                Return info.IsReady
            End Get
        End Property

        Public ReadOnly Property FileSystem As String
            Get
                Return info.DriveFormat
            End Get
        End Property

        Public ReadOnly Property FreeSpace As Object
            Get
                Return info.AvailableFreeSpace
            End Get
        End Property

        Public ReadOnly Property TotalSize As Object
            Get
                Return info.TotalSize
            End Get
        End Property

        Public ReadOnly Property VolumeName As String
            Get
                Return info.VolumeLabel
            End Get
        End Property

        Public ReadOnly Property SerialNumber As Integer
            Get
                Return 0
            End Get
        End Property
    End Class

End Namespace
