' Stand-in for the PS4 package builder, written from the program's use of it. It reads a gp4
' project and writes "<content_id>.pkg": a plain zip container holding each listed file under its
' target path, deflated where the entry says pfs_compression="enable" and stored otherwise. The
' real package format, its file system image and signing are not rebuilt.
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports System.Xml

Module Program
    ReadOnly crcTable As UInteger() = MakeCrcTable()

    Function Main(args As String()) As Integer
        ' This stub reads only the last two arguments and ignores any options between them, unlike
        ' the real tool, whose options change what it writes.
        If args.Length < 3 OrElse args(0) <> "img_create" Then
            Console.WriteLine("Usage: pkg img_create [options] <project.gp4> <output folder>")
            Return 1
        End If
        Try
            Dim project As New XmlDocument()
            project.Load(ToLocalPath(args(args.Length - 2)))
            Dim contentId As String = project.SelectSingleNode("/psproject/volume/package/@content_id").Value
            Dim files As XmlNodeList = project.SelectNodes("/psproject/files/file")
            For Each file As XmlElement In files
                If Not IO.File.Exists(ToLocalPath(file.GetAttribute("orig_path"))) Then
                    Console.WriteLine("Error: file not found: " & file.GetAttribute("orig_path"))
                    Return 1
                End If
            Next
            WriteZip(Path.Combine(ToLocalPath(args(args.Length - 1)), contentId & ".pkg"), files)
        Catch ex As Exception
            Console.WriteLine("Error: " & ex.Message)
            Return 1
        End Try
        Console.WriteLine("Create image Process finished with warnings")
        Return 0
    End Function

    ' The program writes its paths with "\".
    Function ToLocalPath(path As String) As String
        Return path.Replace("\"c, IO.Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' A zip file of the listed files, written here since Mono's ZipArchive deflates every entry.
    ''' Method 8 is deflate and 0 stored; names are UTF-8 (flag &amp;H800), all dated 1 January 1980.
    ''' </summary>
    Sub WriteZip(zipPath As String, files As XmlNodeList)
        Using output As New FileStream(zipPath, FileMode.Create), writer As New BinaryWriter(output)
            Dim directory As New MemoryStream()
            Dim directoryWriter As New BinaryWriter(directory)
            For Each file As XmlElement In files
                Dim name As Byte() = Encoding.UTF8.GetBytes(file.GetAttribute("targ_path"))
                Dim deflate As Boolean = file.GetAttribute("pfs_compression") = "enable"
                Dim headerAt As UInteger = CUInt(output.Position)
                writer.Write(&H4034B50)
                writer.Write(20US)
                Dim entryFields As Long = output.Position
                writer.Write(New Byte(23) {})
                writer.Write(name)
                Dim dataAt As Long = output.Position
                Dim crc As UInteger = &HFFFFFFFFUI
                Dim size As UInteger
                Using source As FileStream = IO.File.OpenRead(ToLocalPath(file.GetAttribute("orig_path")))
                    Dim target As Stream = If(deflate, New DeflateStream(output, CompressionMode.Compress, True), output)
                    Dim buffer(81919) As Byte
                    Dim count As Integer = source.Read(buffer, 0, buffer.Length)
                    Do While count > 0
                        For i As Integer = 0 To count - 1
                            crc = crcTable(CInt((crc Xor buffer(i)) And &HFFUI)) Xor (crc >> 8)
                        Next
                        target.Write(buffer, 0, count)
                        count = source.Read(buffer, 0, buffer.Length)
                    Loop
                    If deflate Then target.Dispose()
                    size = CUInt(source.Length)
                End Using
                Dim fields As New MemoryStream()
                Dim fieldsWriter As New BinaryWriter(fields)
                fieldsWriter.Write(&H800US)
                fieldsWriter.Write(If(deflate, 8US, 0US))
                fieldsWriter.Write(0US)
                fieldsWriter.Write(&H21US)
                fieldsWriter.Write(Not crc)
                fieldsWriter.Write(CUInt(output.Position - dataAt))
                fieldsWriter.Write(size)
                fieldsWriter.Write(CUShort(name.Length))
                fieldsWriter.Write(0US)
                output.Position = entryFields
                writer.Write(fields.ToArray())
                output.Position = output.Length

                directoryWriter.Write(&H2014B50)
                directoryWriter.Write(20US)
                directoryWriter.Write(20US)
                directoryWriter.Write(fields.ToArray())
                directoryWriter.Write(New Byte(9) {})
                directoryWriter.Write(headerAt)
                directoryWriter.Write(name)
            Next
            Dim directoryAt As UInteger = CUInt(output.Position)
            writer.Write(directory.ToArray())
            writer.Write(&H6054B50)
            writer.Write(0)
            writer.Write(CUShort(files.Count))
            writer.Write(CUShort(files.Count))
            writer.Write(CUInt(directory.Length))
            writer.Write(directoryAt)
            writer.Write(0US)
        End Using
    End Sub

    Function MakeCrcTable() As UInteger()
        Dim table(255) As UInteger
        For n As UInteger = 0 To 255
            Dim c As UInteger = n
            For bit As Integer = 0 To 7
                c = If((c And 1UI) <> 0, &HEDB88320UI Xor (c >> 1), c >> 1)
            Next
            table(CInt(n)) = c
        Next
        Return table
    End Function
End Module
