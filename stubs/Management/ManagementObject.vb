' STAND-IN for System.Management.ManagementObject: Mono's System.Management throws NotImplementedException.
' Only what clsLkey.GetDriveSerialNumber calls: New with the path Win32_LogicalDisk="C:" and
' Item("VolumeSerialNumber"). There are no drive letters here, so the disk is the one holding the root
' filesystem "/", and its serial is that filesystem's id as statvfs gives it (Mono.Posix; from the
' filesystem UUID on ext4, btrfs, overlay), folded to 32 bits and written as Windows writes a volume
' serial number: 8 hex digits, upper case.
Imports Mono.Unix.Native

Namespace System.Management

    Public Class ManagementObject
        Public Sub New(ByVal path As String)
            If Not path.StartsWith("Win32_LogicalDisk=", StringComparison.OrdinalIgnoreCase) Then Throw New NotSupportedException(path)
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                If propertyName <> "VolumeSerialNumber" Then Throw New NotSupportedException(propertyName)
                Dim lo_Stat As Statvfs
                If Syscall.statvfs("/", lo_Stat) <> 0 Then Throw New InvalidOperationException("statvfs /: " & Stdlib.GetLastError().ToString)
                Return ((lo_Stat.f_fsid And &HFFFFFFFFUL) Xor (lo_Stat.f_fsid >> 32)).ToString("X8")
            End Get
        End Property
    End Class

End Namespace
