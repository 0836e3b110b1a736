' Stand-in for the PS4 package library's PARAM.SFO writer (LibOrbisPkg.SFO), written from the
' program's calls: SetValue and Serialize, nothing more.
Imports System.IO
Imports System.Text

Namespace SFO

    Public Enum SfoEntryType
        Utf8 = &H204
        [Integer] = &H404
    End Enum

    ''' <summary>
    ''' A PARAM.SFO file: named text or 32-bit integer values, written in key order.
    ''' </summary>
    Public Class ParamSfo
        Private ReadOnly entries As New SortedDictionary(Of String, Tuple(Of SfoEntryType, String, Integer))(StringComparer.Ordinal)

        Public Sub SetValue(name As String, type As SfoEntryType, value As String, maxLength As Integer)
            entries(name) = Tuple.Create(type, value, maxLength)
        End Sub

        Public Function Serialize() As Byte()
            Dim keyTable As New MemoryStream()
            Dim dataTable As New MemoryStream()
            Dim index As New MemoryStream()
            Dim indexWriter As New BinaryWriter(index)
            For Each entry In entries
                Dim type As SfoEntryType = entry.Value.Item1
                Dim maxLength As Integer = entry.Value.Item3
                Dim data As Byte()
                If type = SfoEntryType.Integer Then
                    data = BitConverter.GetBytes(Integer.Parse(entry.Value.Item2))
                Else
                    data = Encoding.UTF8.GetBytes(entry.Value.Item2 & vbNullChar)
                End If
                If data.Length > maxLength Then Throw New ArgumentException(entry.Key & " is longer than its maximum length " & maxLength)
                indexWriter.Write(CUShort(keyTable.Length))
                indexWriter.Write(CUShort(type))
                indexWriter.Write(data.Length)
                indexWriter.Write(maxLength)
                indexWriter.Write(CInt(dataTable.Length))
                Dim key As Byte() = Encoding.UTF8.GetBytes(entry.Key & vbNullChar)
                keyTable.Write(key, 0, key.Length)
                dataTable.Write(data, 0, data.Length)
                dataTable.Write(New Byte(maxLength - data.Length - 1) {}, 0, maxLength - data.Length)
            Next
            keyTable.SetLength((keyTable.Length + 3) And Not 3L)

            Dim output As New MemoryStream()
            Dim writer As New BinaryWriter(output)
            Dim keyTableOffset As Integer = 20 + CInt(index.Length)
            writer.Write(New Byte() {0, &H50, &H53, &H46})
            writer.Write(&H101)
            writer.Write(keyTableOffset)
            writer.Write(keyTableOffset + CInt(keyTable.Length))
            writer.Write(entries.Count)
            writer.Write(index.ToArray())
            writer.Write(keyTable.ToArray())
            writer.Write(dataTable.ToArray())
            Return output.ToArray()
        End Function
    End Class
End Namespace
