' Stand-in for WMI (System.Management): Mono's System.Management throws NotImplementedException.
' Only what frmRegister.GetHDSerial calls: New ManagementObject("Win32_LogicalDisk.DeviceID=""C:""")
' and .Properties("VolumeSerialNumber").Value, which answers the serial of the volume that holds
' the program as 8 hex digits, as Windows gives it: here the file system id (statfs f_fsid, as
' "stat -f" shows it) of the program's folder; for ext4 this comes from the file system's UUID.
Imports System.Runtime.InteropServices

Namespace System.Management

    Public Class ManagementObject
        Public Properties As New PropertyDataCollection

        Public Sub New(path As String)
        End Sub
    End Class

    Public Class PropertyDataCollection
        Default Public ReadOnly Property Item(propertyName As String) As PropertyData
            Get
                Return New PropertyData With {.Value = If(propertyName = "VolumeSerialNumber", VolumeSerial(), Nothing)}
            End Get
        End Property

        <DllImport("libc")>
        Private Shared Function statfs(path As String, <[In], Out> buf As Byte()) As Integer
        End Function

        ' struct statfs on 64-bit Linux: f_fsid (two 32-bit words) at byte 56.
        Private Shared Function VolumeSerial() As String
            Dim buf(119) As Byte
            If statfs(AppDomain.CurrentDomain.BaseDirectory, buf) <> 0 Then Return "00000000"
            Return (BitConverter.ToUInt32(buf, 56) Xor BitConverter.ToUInt32(buf, 60)).ToString("X8")
        End Function
    End Class

    Public Class PropertyData
        Public Value As Object
    End Class

End Namespace
