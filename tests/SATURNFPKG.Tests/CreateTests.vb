Imports System.IO.Compression

''' <summary>
''' Each test drives the form through a ProgramDriver and then reads the finished package as a zip
''' archive, checking entries by name and content.
''' </summary>
Public Class CreateTests
    Public Sub New()
        ' xUnit builds a new instance for each test, so stored settings are reset here. Without
        ' this, choices saved by one test would carry into the next. The checks near the end of
        ' two tests below show that some options survive into a new ProgramDriver.
        ProgramDriver.ResetSettings()
    End Sub

    ''' <summary>
    ''' A missing entry fails the test with the entry's name instead of with a null reference later.
    ''' The entry's full uncompressed content is returned.
    ''' </summary>
    Private Shared Function Entry(package As ZipArchive, name As String) As Byte()
        Dim found As ZipArchiveEntry = package.GetEntry(name)
        Assert.True(found IsNot Nothing, name & " is not in the package")
        Using stream = found.Open(), copy As New MemoryStream()
            stream.CopyTo(copy)
            Return copy.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' Used for param.sfo and the ini files. The SFO's NUL-framed values can then be found with
    ''' Contains.
    ''' </summary>
    Private Shared Function Text(package As ZipArchive, name As String) As String
        Return System.Text.Encoding.UTF8.GetString(Entry(package, name))
    End Function

    ''' <summary>
    ''' This reads .tex entries as well as PNGs, because SaveToTex writes a chosen picture's PNG
    ''' data unchanged into the .tex.
    ''' </summary>
    Private Shared Function PictureSize(png As Byte()) As Drawing.Size
        Using picture As New Drawing.Bitmap(New MemoryStream(png))
            Return picture.Size
        End Using
    End Function

    ''' <summary>
    ''' Create must produce exactly the given messages followed by the closing "All done!" one,
    ''' leave GroupBox1 enabled, and leave one file in "out". With NP title STRN19065, that file
    ''' must be named EP9000-STRN19065_00-STRN190650SATURN.pkg.
    ''' </summary>
    Private Shared Function CreatePackage(program As ProgramDriver, ParamArray messagesBefore As String()) As ZipArchive
        Dim output As String = Directory.CreateDirectory(Path.Combine(program.Work, "out")).FullName
        program.Create(output)
        Assert.Equal(messagesBefore.Concat({"All done!|PKG Created!"}), program.Messages)
        Assert.True(program.Form.GroupBox1.Enabled)
        ' This fails on an empty folder and also on any extra file left beside the package.
        Dim package As String = Assert.Single(Directory.GetFiles(output))
        Assert.Equal("EP9000-" & program.Form.npTitleTBox.Text & "_00-" & program.Form.npTitleTBox.Text & "0SATURN.pkg", Path.GetFileName(package))
        Return New ZipArchive(File.OpenRead(package))
    End Function

    <Fact>
    Public Sub CreateWritesThePackageWithSfoPicturesChosenIniAndDisc()
        Using program As New ProgramDriver()
            ' The name carries "&" and the "(USA) (Disc 1)" tags. The SFO check below expects
            ' "Test & Game", so the tags are dropped and the ampersand is kept.
            Dim cue As String = program.MakeDisc("Test & Game (USA) (Disc 1).bin")
            program.Choose(program.Form.OpenCueDialog, cue, program.Form.SelDiscBtn)
            ' A refused pick from another folder leaves the chosen disc, and its bin, in place.
            Dim other As String = Directory.CreateDirectory(Path.Combine(program.Work, "other")).FullName
            File.WriteAllText(Path.Combine(other, "game.iso"), "")
            File.WriteAllText(Path.Combine(other, "game.cue"), "FILE ""game.iso"" BINARY" & vbCrLf)
            ' The other cue names an ISO. It causes the cue/bin error expected by CreatePackage,
            ' while the first disc stays chosen.
            program.Choose(program.Form.OpenCueDialog, Path.Combine(other, "game.cue"), program.Form.SelDiscBtn)
            program.Choose(program.Form.OpenImageDialog, program.MakePicture("icon.png", 100, 50), program.Form.iconBtn)
            Dim ini As String = Path.Combine(program.Work, "custom.ini")
            ' This ini says WideScreen="0" while the widescreen box is ticked. It is later
            ' expected byte for byte, so a chosen ini goes in unedited, unlike the default ini in
            ' the next test.
            File.WriteAllText(ini, "Areacode=""1""" & vbCrLf & "WideScreen=""0""" & vbCrLf)
            program.Choose(program.Form.OpenConfigDialog, ini, program.Form.SelConfigBtn)
            program.Form.EnableWidescreenCheck.Checked = True
            Using pkg As ZipArchive = CreatePackage(program, "Error|Games MUST be in cue/bin format only! ISOs won't work.")
                Dim sfo As String = Text(pkg, "sce_sys/param.sfo")
                ' The SFO opens with the magic bytes 00 50 53 46. Its title, NP title and content
                ' ID each sit between NULs, the content ID being "EP9000-" + NP title + "_00-" +
                ' NP title + "0SATURN".
                Assert.StartsWith(vbNullChar & "PSF", sfo)
                Assert.Contains(vbNullChar & "Test & Game" & vbNullChar, sfo)
                Assert.Contains(vbNullChar & "STRN19065" & vbNullChar, sfo)
                Assert.Contains(vbNullChar & "EP9000-STRN19065_00-STRN190650SATURN" & vbNullChar, sfo)
                ' 24-bit PNGs: 8 bits a channel, colour type 2 (RGB).
                Dim icon As Byte() = Entry(pkg, "sce_sys/icon0.png")
                Dim splash As Byte() = Entry(pkg, "sce_sys/pic1.png")
                ' In a PNG, 8 signature bytes, a 4-byte length, "IHDR" and 4-byte width and height
                ' come first. That puts bit depth at byte 24 and colour type at byte 25.
                Assert.Equal({8, 2, 8, 2}, {icon(24), icon(25), splash(24), splash(25)})
                ' The 100x50 icon is stretched to 512x512, so its shape is not kept. No background
                ' was chosen, so the default pic1.png is checked.
                Assert.Equal(New Drawing.Size(512, 512), PictureSize(icon))
                Assert.Equal(New Drawing.Size(1920, 1080), PictureSize(splash))
                Assert.Equal(File.ReadAllBytes(ini), Entry(pkg, "GuardianForce_PS4.ini"))
                ' The cue is stored under a fixed name while the bin keeps its own, so the cue's
                ' FILE line still names a file in the package.
                Assert.Equal(File.ReadAllBytes(cue), Entry(pkg, "GuardianForce.cue"))
                Assert.Equal(File.ReadAllBytes(Path.Combine(program.Work, "Test & Game (USA) (Disc 1).bin")), Entry(pkg, "Test & Game (USA) (Disc 1).bin"))
                ' The bin is 2352 bytes (the stored size in the debug test shows this). A smaller
                ' compressed length therefore means it was deflated.
                Assert.True(pkg.GetEntry("Test & Game (USA) (Disc 1).bin").CompressedLength < 2352)
                Assert.StartsWith("Game converted using SATURN-FPKG v", Text(pkg, "info.txt"))
                ' Backport and hidden options are off here, so neither of their files is added.
                Assert.Null(pkg.GetEntry("backport.txt"))
                Assert.Null(pkg.GetEntry("Texture.tex"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub CreateEditsTheDefaultIniAndAddsBordersGuidesBackportAndHiddenOptions()
        Using program As New ProgramDriver()
            ' Area "E" must become Areacode="c" in the default ini, and cartridge index 0 must
            ' become CartridgeID="00".
            program.Choose(program.Form.OpenCueDialog, program.MakeDisc("Game.bin", area:="E"), program.Form.SelDiscBtn)
            program.Form.CartComboBox.SelectedIndex = 0
            program.Form.EnableWidescreenCheck.Checked = True
            program.Form.EnableScanlinesCheck.Checked = True
            program.Form.TrueTranspCheck.Checked = True
            program.Form.HideOptionsCheck.Checked = True
            program.Form.BackportCheck.Checked = True
            Dim picture As String = program.MakePicture("border.png", 64, 32)
            ' Both the upper-case and mixed-case extensions are copied byte for byte, so the .tex
            ' test ignores case. The PNG is converted and must still decode at 64x32.
            Dim tex As String = Path.Combine(program.Work, "border2.TEX")
            File.WriteAllBytes(tex, {1, 2, 3})
            Dim mixedCaseTex As String = Path.Combine(program.Work, "border3.Tex")
            File.WriteAllBytes(mixedCaseTex, {4, 5, 6})
            program.Choose(program.Form.OpenTexDialog, picture, program.Form.SelBorder1Btn)
            program.Choose(program.Form.OpenTexDialog, tex, program.Form.SelBorder2Btn)
            program.Choose(program.Form.OpenTexDialog, mixedCaseTex, program.Form.SelBorder3Btn)
            ' A single guide pick fills all four language folders.
            program.Choose(program.Form.OpenTexDialog, picture, program.Form.SelGuide1Btn)
            Using pkg As ZipArchive = CreatePackage(program)
                Dim ini As String = Text(pkg, "GuardianForce_PS4.ini")
                For Each edited In {"Areacode=""c""", "CartridgeID=""00""", "WideScreen=""1""", "Scanline=""1""", "MeshTranslucent=""1"""}
                    Assert.Contains(edited, ini)
                Next
                Assert.Equal(New Drawing.Size(64, 32), PictureSize(Entry(pkg, "Wallpaper/WP_GF_001.tex")))
                Assert.Equal({1, 2, 3}, Entry(pkg, "Wallpaper/WP_GF_002.tex"))
                Assert.Equal({4, 5, 6}, Entry(pkg, "Wallpaper/WP_GF_003.tex"))
                For Each language In {"English", "Chinese", "Japanese", "Korean"}
                    Assert.Equal(New Drawing.Size(64, 32), PictureSize(Entry(pkg, "PlayingGuide/" & language & "/GF_00.tex")))
                Next
                ' With options hidden, the Texture_nooptions resource is added whole as
                ' Texture.tex.
                Assert.Equal(SATURN_FPKG.My.Resources.Texture_nooptions, Entry(pkg, "Texture.tex"))
                Assert.NotNull(pkg.GetEntry("backport.txt"))
            End Using
        End Using
        ' A fresh driver after disposal still shows both boxes ticked, so these two choices are
        ' stored settings.
        Using program As New ProgramDriver()
            Assert.True(program.Form.HideOptionsCheck.Checked)
            Assert.True(program.Form.BackportCheck.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub DebugTabOptionsAreStoredAndUsedByCreate()
        ' The external emulator folder is made beside the test binaries. The finally block removes
        ' it even when an assertion fails.
        Dim emu As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "emu")
        Directory.CreateDirectory(Path.Combine(emu, "sce_sys"))
        File.WriteAllText(Path.Combine(emu, "GuardianForce_PS4.ini"), "Areacode=""1""")
        File.WriteAllText(Path.Combine(emu, "external.txt"), "from the emu folder")
        Try
            Using program As New ProgramDriver()
                Assert.Contains(program.Form.TabPage5, program.Form.TabControl1.TabPages.Cast(Of TabPage))
                program.Form.DebugPauseCheck.Checked = True
                program.Form.DebugExternalEmuCheck.Checked = True
                program.Form.DebugDontCompressCheck.Checked = True
                ' With disc area "J" and region index 3, the external ini's Areacode="1" must come
                ' out as exactly Areacode="4". So the region choice decides the code, and nothing
                ' else is added to that ini.
                program.Form.DebugRegionComboBox.SelectedIndex = 3
                program.Choose(program.Form.OpenCueDialog, program.MakeDisc("Game.bin", area:="J"), program.Form.SelDiscBtn)
                ' The pause shows this message with an empty caption before packing continues.
                Using pkg As ZipArchive = CreatePackage(program, "|Do your changes to the project and press the OK button to continue.")
                    ' During the pause, only the working folder under the temp path is opened.
                    Assert.Equal({Path.GetTempPath() & "SATURN-FPKG"}, File.ReadAllLines(ProgramDriver.Opened))
                    Assert.Equal("Areacode=""4""", Text(pkg, "GuardianForce_PS4.ini"))
                    Assert.Equal("from the emu folder", Text(pkg, "external.txt"))
                    ' A stored length equal to the 2352-byte bin shows that "don't compress" kept
                    ' it uncompressed.
                    Assert.Equal(2352, pkg.GetEntry("Game.bin").CompressedLength)
                End Using
            End Using
            Using program As New ProgramDriver()
                Assert.True(program.Form.DebugPauseCheck.Checked AndAlso program.Form.DebugExternalEmuCheck.Checked AndAlso program.Form.DebugDontCompressCheck.Checked)
            End Using
        Finally
            Directory.Delete(emu, True)
        End Try
    End Sub

    <Fact>
    Public Sub ChosenFilesShowAndRightClickResetsThem()
        Using program As New ProgramDriver()
            ' The same PNG is accepted as config, border and guide, so picks are not checked by
            ' type when chosen.
            Dim picture As String = program.MakePicture("icon.png", 100, 50)
            program.Choose(program.Form.OpenImageDialog, picture, program.Form.iconBtn)
            program.Choose(program.Form.OpenImageDialog, picture, program.Form.bgBtn)
            program.Choose(program.Form.OpenConfigDialog, picture, program.Form.SelConfigBtn)
            program.Choose(program.Form.OpenTexDialog, picture, program.Form.SelBorder4Btn)
            program.Choose(program.Form.OpenTexDialog, picture, program.Form.SelGuide3Btn)
            Dim boxes As TextBox() = {program.Form.IconTBox, program.Form.splashTBox, program.Form.configTBox, program.Form.Border4TBox, program.Form.Guide3TBox}
            Assert.All(boxes, Sub(box) Assert.Equal(picture, box.Text))
            ' The icon preview shows the chosen 100-wide picture. After a right-click on each box,
            ' every box reads "Default" and the preview is back to a 512-wide default.
            Assert.Equal(100, program.Form.iconBox.Image.Width)
            For Each box In boxes
                program.RightClick(box)
            Next
            Assert.All(boxes, Sub(box) Assert.Equal("Default", box.Text))
            Assert.Equal(512, program.Form.iconBox.Image.Width)
        End Using
    End Sub

    <Fact>
    Public Sub CreateChecksStopIt()
        Using program As New ProgramDriver()
            ' Each NP title stops at a different check: lower case fails the first, ten characters
            ' fail the second, and the valid STRN00001 passes to the empty game title.
            For Each npTitle In {"strn00001", "STRN000010", "STRN00001"}
                program.Form.npTitleTBox.Text = npTitle
                program.Form.titleTBox.Text = ""
                program.Form.createBtn.PerformClick()
            Next
            ' Only the text before the first CR is compared, because the messages may run on to
            ' further lines.
            Assert.Equal({"Error|Please enter a valid NP Title!", "Error|Enter a valid npTitle!", "Error|Enter a game title!"}, program.Messages.Select(Function(message) message.Split(ChrW(13))(0)))

            program.Messages.Clear()
            program.Choose(program.Form.OpenCueDialog, program.MakeDisc("Game.bin"), program.Form.SelDiscBtn)
            ' This is the root of the drive that holds the work folder. It is refused, and both
            ' the tab control and the group box are enabled again.
            program.Form.SelectPKGDir.SelectedPath = Path.GetPathRoot(program.Work)
            program.Form.createBtn.PerformClick()
            Assert.Equal({"Error|Package creation will fail if you select the root of a drive as a output directory!" & vbCrLf & "Please select a different folder!"}, program.Messages)
            Assert.True(program.Form.TabControl1.Enabled AndAlso program.Form.GroupBox1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PackageToolFailureIsShown()
        Using program As New ProgramDriver()
            program.Choose(program.Form.OpenCueDialog, program.MakeDisc("Game.bin"), program.Form.SelDiscBtn)
            ' The bin is deleted after the disc was accepted, so the form's checks pass. The
            ' package tool's own "file not found" error then comes back under "Something went
            ' wrong!".
            File.Delete(Path.Combine(program.Work, "Game.bin"))
            program.Create(Directory.CreateDirectory(Path.Combine(program.Work, "out")).FullName)
            Assert.StartsWith("Something went wrong!|Error: file not found: ", Assert.Single(program.Messages))
            Assert.True(program.Form.TabControl1.Enabled AndAlso program.Form.GroupBox1.Enabled)
        End Using
    End Sub
End Class
