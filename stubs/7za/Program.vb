' Adapter, not 7-Zip itself: it stands as 7za.exe beside the program and runs the real 7za found
' on the PATH (Debian's p7zip-full) with the same arguments, each "\" turned into "/", since 7za
' takes a "\" in an -o path literally.
Module Program

    Function Main(args As String()) As Integer
        Dim sevenZip As New Process()
        sevenZip.StartInfo.FileName = "7za"
        sevenZip.StartInfo.Arguments = String.Join(" ", args.Select(Function(arg) """" & arg.Replace("\"c, "/"c) & """"))
        sevenZip.StartInfo.UseShellExecute = False
        sevenZip.Start()
        sevenZip.WaitForExit()
        Return sevenZip.ExitCode
    End Function
End Module
