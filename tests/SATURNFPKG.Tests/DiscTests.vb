''' <summary>
''' These tests pick discs through the form's cue dialog and check what the pick writes back: the
''' game title from the bin's name, the disc box, and an NP title of "STRN" plus the CRC-16-CCITT of
''' the disc header's product text. Bad picks are checked by their messages: a missing bin, an ISO
''' named in either case, and a bin without a valid header, which is warned about but kept. Each
''' test first resets stored settings in its constructor.
''' </summary>
Public Class DiscTests
    Public Sub New()
        ProgramDriver.ResetSettings()
    End Sub

    <Fact>
    Public Sub SelectingADiscFillsTitleDiscAndNpTitleFromTheImage()
        Using program As New ProgramDriver()
            Dim cue As String = program.MakeDisc("Test Game (USA) (Disc 1).bin")
            program.Choose(program.Form.OpenCueDialog, cue, program.Form.SelDiscBtn)
            Assert.Empty(program.Messages)
            ' The bracketed region and disc tags are dropped from the file name.
            Assert.Equal("Test Game", program.Form.titleTBox.Text)
            Assert.Equal(cue, program.Form.DiscTBox.Text)
            ' CRC-16-CCITT of "GS-9999   V1.000" is 19065.
            Assert.Equal("STRN19065", program.Form.npTitleTBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ABadDiscIsRefusedOrWarnedAbout()
        Using program As New ProgramDriver()
            Dim missing As String = Path.Combine(program.Work, "missing.cue")
            ' The cue names a bin that does not exist. The expected message joins the work folder
            ' and the bin with "\" on every platform.
            File.WriteAllText(missing, "FILE ""missing.bin"" BINARY" & vbCrLf)
            program.Choose(program.Form.OpenCueDialog, missing, program.Form.SelDiscBtn)
            Dim iso As String = Path.Combine(program.Work, "game.cue")
            File.WriteAllText(Path.Combine(program.Work, "game.iso"), "")
            File.WriteAllText(iso, "FILE ""game.iso"" BINARY" & vbCrLf)
            program.Choose(program.Form.OpenCueDialog, iso, program.Form.SelDiscBtn)
            Dim upperIso As String = Path.Combine(program.Work, "upper.cue")
            ' An upper-case .ISO is refused like a lower-case one, so the extension check ignores
            ' case.
            File.WriteAllText(Path.Combine(program.Work, "GAME2.ISO"), "")
            File.WriteAllText(upperIso, "FILE ""GAME2.ISO"" BINARY" & vbCrLf)
            program.Choose(program.Form.OpenCueDialog, upperIso, program.Form.SelDiscBtn)
            Assert.Equal({"Error|Can't find " & vbCrLf & program.Work & "\missing.bin" & vbCrLf & "Make sure all binary files specified in the cue file exists!",
                          "Error|Games MUST be in cue/bin format only! ISOs won't work.",
                          "Error|Games MUST be in cue/bin format only! ISOs won't work."}, program.Messages)
            ' No disc was chosen before these refusals, so the box is left showing this text.
            Assert.Equal("Only CUE/BIN games are supported!", program.Form.DiscTBox.Text)

            program.Messages.Clear()
            Dim unheaded As String = program.MakeDisc("Other.bin", validHeader:=False)
            program.Choose(program.Form.OpenCueDialog, unheaded, program.Form.SelDiscBtn)
            Assert.StartsWith("Warning|The selected game image is probably not a real .bin file", Assert.Single(program.Messages))
            ' A bin with a bad header only draws a warning and is still chosen.
            Assert.Equal(unheaded, program.Form.DiscTBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RandomizeFillsAnNpTitleThatCreatePasses()
        Using program As New ProgramDriver()
            ' PerformClick does nothing on a button that is not visible, so the hidden button is
            ' shown first.
            program.Form.RandomIDBtn.Visible = True
            program.Form.RandomIDBtn.PerformClick()
            ' The result is "ST", then two random capitals, then five zero-padded digits.
            Assert.Matches("^ST[A-Z]{2}[0-9]{5}$", program.Form.npTitleTBox.Text)
            ' With no disc selected, create goes past the NP title check and stops at the disc.
            program.Form.createBtn.PerformClick()
            Assert.Equal({"Error|Select a disc image!" & vbCrLf & "Aborted!"}, program.Messages)
        End Using
    End Sub
End Class
