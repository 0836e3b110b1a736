Imports System.IO.Compression

Public Class CreateTests
    Public Sub New()
        ProgramDriver.ResetSettings()
    End Sub

    Private Shared Function Entry(package As ZipArchive, name As String) As Byte()
        Dim found As ZipArchiveEntry = package.GetEntry(name)
        Assert.True(found IsNot Nothing, name & " is not in the package")
        Using stream = found.Open(), copy As New MemoryStream()
            stream.CopyTo(copy)
            Return copy.ToArray()
        End Using
    End Function

    Private Shared Function Text(package As ZipArchive, name As String) As String
        Return System.Text.Encoding.UTF8.GetString(Entry(package, name))
    End Function

    ''' <summary>
    ''' The size of a PNG entry, which must be 24-bit: 8 bits a channel, colour type 2 (RGB).
    ''' </summary>
    Private Shared Function Png24Size(package As ZipArchive, name As String) As Drawing.Size
        Dim png As Byte() = Entry(package, name)
        Assert.Equal({8, 2}, {png(24), png(25)})
        Using picture As New Drawing.Bitmap(New MemoryStream(png))
            Return picture.Size
        End Using
    End Function

    Private Shared Function CreatePackage(program As ProgramDriver) As String
        Dim output As String = Directory.CreateDirectory(Path.Combine(program.Work, "out")).FullName
        program.Create(output)
        Assert.Equal({"All done!|PKG Created!"}, program.Messages)
        Return Assert.Single(Directory.GetFiles(output))
    End Function

    <Fact>
    Public Sub CreateWritesThePackageWithSfoPicturesIniAndDisc()
        Using program As New ProgramDriver()
            Dim cue As String = program.MakeDisc("Test Game (USA) (Disc 1).bin")
            program.Choose(program.Form.OpenCueDialog, cue, program.Form.SelDiscBtn)
            program.Choose(program.Form.OpenImageDialog, program.MakePicture("icon.png", 100, 50), program.Form.iconBtn)
            Assert.Equal(100, program.Form.iconBox.Image.Width)
            Dim pkgFile As String = CreatePackage(program)
            Assert.Equal("EP9000-STRN19065_00-STRN190650SATURN.pkg", Path.GetFileName(pkgFile))
            Assert.True(program.Form.GroupBox1.Enabled)
            Using pkg As New ZipArchive(File.OpenRead(pkgFile))
                Dim sfo As String = Text(pkg, "sce_sys/param.sfo")
                Assert.StartsWith(vbNullChar & "PSF", sfo)
                Assert.Contains(vbNullChar & "Test Game" & vbNullChar, sfo)
                Assert.Contains(vbNullChar & "STRN19065" & vbNullChar, sfo)
                Assert.Contains(vbNullChar & "EP9000-STRN19065_00-STRN190650SATURN" & vbNullChar, sfo)
                Assert.Equal(New Drawing.Size(512, 512), Png24Size(pkg, "sce_sys/icon0.png"))
                Assert.Equal(New Drawing.Size(1920, 1080), Png24Size(pkg, "sce_sys/pic1.png"))
                Dim ini As String = Text(pkg, "GuardianForce_PS4.ini")
                Assert.Contains("Areacode=""4""", ini)
                Assert.Contains("CartridgeID=""5a""", ini)
                Assert.Contains("WideScreen=""0""", ini)
                Assert.Equal(File.ReadAllBytes(cue), Entry(pkg, "GuardianForce.cue"))
                Assert.Equal(File.ReadAllBytes(Path.Combine(program.Work, "Test Game (USA) (Disc 1).bin")), Entry(pkg, "Test Game (USA) (Disc 1).bin"))
                Assert.StartsWith("Game converted using SATURN-FPKG v", Text(pkg, "info.txt"))
                Assert.Null(pkg.GetEntry("backport.txt"))
                Assert.Null(pkg.GetEntry("Texture.tex"))
            End Using
        End Using
    End Sub
End Class
