' Stand-in for the controller's shared I/O table, which the Quicker run-time keeps from the 7018Z
' and 7044 modules. Neither can be had here, so the table is one file that every program, and
' whoever plays the I/O side, reads and writes at once: the path in QUICKER_SHARE, else
' quicker.share in the temp folder. Coil N is the byte at N; register N is the little-endian
' Int16 at 65536 + 2N.
Public Class UserShare

    Private Const CoilCount As Integer = 65536
    Private Const TableSize As Integer = CoilCount + 2 * 65536

    ' Opens the table for each call, so a write is seen at once by every other process.
    Private Shared Function OpenTable() As FileStream
        Dim tablePath As String = Environment.GetEnvironmentVariable("QUICKER_SHARE")
        If String.IsNullOrEmpty(tablePath) Then tablePath = Path.Combine(Path.GetTempPath(), "quicker.share")
        Dim table As New FileStream(tablePath, FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.ReadWrite)
        If table.Length < TableSize Then table.SetLength(TableSize)
        Return table
    End Function

    Public Shared Sub UserGetCoil(ByVal address As UInt16, ByRef value As Byte)
        Using table As FileStream = OpenTable()
            table.Position = address
            value = CByte(table.ReadByte())
        End Using
    End Sub

    Public Shared Sub UserSetCoil(ByVal address As UInt16, ByVal value As Byte)
        Using table As FileStream = OpenTable()
            table.Position = address
            table.WriteByte(value)
        End Using
    End Sub

    Public Shared Sub UserGetReg_Short(ByVal address As UInt16, ByRef value As Int16)
        Dim bytes(1) As Byte
        Using table As FileStream = OpenTable()
            table.Position = CoilCount + 2 * CInt(address)
            table.Read(bytes, 0, 2)
        End Using
        value = BitConverter.ToInt16(bytes, 0)
    End Sub

    Public Shared Sub UserSetReg_Short(ByVal address As UInt16, ByVal value As Int16)
        Using table As FileStream = OpenTable()
            table.Position = CoilCount + 2 * CInt(address)
            table.Write(BitConverter.GetBytes(value), 0, 2)
        End Using
    End Sub

End Class
