''' <summary>
''' CRC-16-CCITT: polynomial &amp;H1021, no reflection and no final XOR. SelDiscBtn_Click makes the
''' NP title from it.
''' </summary>
Public Class CRC16CCITT
    Public Enum InitialCRCValue
        NonZero1 = &HFFFF
    End Enum

    ReadOnly initialValue As UShort

    Public Sub New(initialValue As InitialCRCValue)
        Me.initialValue = CUShort(initialValue)
    End Sub

    Public Function ComputeCheckSum(bytes As Byte()) As UShort
        Dim crc As Integer = initialValue
        For Each b As Byte In bytes
            crc = crc Xor (CInt(b) << 8)
            For bit As Integer = 0 To 7
                crc = If((crc And &H8000) <> 0, (crc << 1) Xor &H1021, crc << 1) And &HFFFF
            Next
        Next
        Return CUShort(crc)
    End Function
End Class
