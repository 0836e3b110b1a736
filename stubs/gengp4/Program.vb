' Stand-in for the gp4 project generator, written from the program's use of it: given a folder,
' it writes saturn.gp4 beside that folder, a project that lists every file in it for the package
' builder.
Imports System.IO
Imports System.Text

Module Program

    Function Main(args As String()) As Integer
        If args.Length <> 1 Then
            Console.WriteLine("Usage: gengp4 <folder>")
            Return 1
        End If
        Dim folder As String = Path.GetFullPath(args(0).Replace("\"c, Path.DirectorySeparatorChar)).TrimEnd(Path.DirectorySeparatorChar)
        Dim project As New StringBuilder()
        project.AppendLine("<?xml version=""1.1"" encoding=""utf-8"" standalone=""yes""?>")
        project.AppendLine("<psproject fmt=""gp4"" version=""1000"">")
        project.AppendLine("  <volume>")
        project.AppendLine("    <volume_type>pkg_ps4_app</volume_type>")
        project.AppendLine("    <package content_id=""" & ReadContentId(Path.Combine(folder, "sce_sys", "param.sfo")) & """ passcode=""00000000000000000000000000000000""/>")
        project.AppendLine("    <chunk_info chunk_count=""1"" scenario_count=""1"">")
        project.AppendLine("      <chunks>")
        project.AppendLine("        <chunk id=""0"" layer_no=""0"" label=""Chunk #0""/>")
        project.AppendLine("      </chunks>")
        project.AppendLine("      <scenarios default_id=""1"">")
        project.AppendLine("        <scenario id=""0"" type=""sp"" initial_chunk_count=""1"" label=""Scenario #0"">0</scenario>")
        project.AppendLine("      </scenarios>")
        project.AppendLine("    </chunk_info>")
        project.AppendLine("  </volume>")
        project.AppendLine("  <files img_no=""0"">")
        For Each file As String In Directory.GetFiles(folder, "*", SearchOption.AllDirectories)
            Dim target As String = file.Substring(folder.Length + 1).Replace(Path.DirectorySeparatorChar, "/"c)
            project.AppendLine("    <file targ_path=""" & Security.SecurityElement.Escape(target) & """ orig_path=""" & Security.SecurityElement.Escape(file) & """/>")
        Next
        project.AppendLine("  </files>")
        project.AppendLine("</psproject>")
        IO.File.WriteAllText(Path.Combine(Path.GetDirectoryName(folder), "saturn.gp4"), project.ToString())
        Return 0
    End Function

    ''' <summary>
    ''' The CONTENT_ID text of a PARAM.SFO: the key table is searched for the name, and the value
    ''' read from the data table up to its NUL.
    ''' </summary>
    Function ReadContentId(sfoPath As String) As String
        Dim sfo As Byte() = IO.File.ReadAllBytes(sfoPath)
        Dim keyTable As Integer = BitConverter.ToInt32(sfo, 8)
        Dim dataTable As Integer = BitConverter.ToInt32(sfo, 12)
        For entry As Integer = 0 To BitConverter.ToInt32(sfo, 16) - 1
            Dim index As Integer = 20 + entry * 16
            Dim keyStart As Integer = keyTable + BitConverter.ToUInt16(sfo, index)
            Dim key As String = Encoding.UTF8.GetString(sfo, keyStart, Array.IndexOf(sfo, CByte(0), keyStart) - keyStart)
            If key = "CONTENT_ID" Then
                Return Encoding.UTF8.GetString(sfo, dataTable + BitConverter.ToInt32(sfo, index + 12), BitConverter.ToInt32(sfo, index + 4)).TrimEnd(ChrW(0))
            End If
        Next
        Throw New InvalidDataException("No CONTENT_ID in " & sfoPath)
    End Function
End Module
