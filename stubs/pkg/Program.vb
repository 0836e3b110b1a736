' Stand-in for the PS4 package builder, written from the program's use of it. It reads a gp4
' project and writes "<content_id>.pkg": a plain zip container holding each listed file under its
' target path. The real package format, its file system image and signing are not rebuilt.
Imports System.IO
Imports System.IO.Compression
Imports System.Xml

Module Program

    Function Main(args As String()) As Integer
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
            Using package As New ZipArchive(New FileStream(Path.Combine(ToLocalPath(args(args.Length - 1)), contentId & ".pkg"), FileMode.Create), ZipArchiveMode.Create)
                For Each file As XmlElement In files
                    Dim level As CompressionLevel = If(file.GetAttribute("pfs_compression") = "enable", CompressionLevel.Optimal, CompressionLevel.NoCompression)
                    package.CreateEntryFromFile(ToLocalPath(file.GetAttribute("orig_path")), file.GetAttribute("targ_path"), level)
                Next
            End Using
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
End Module
