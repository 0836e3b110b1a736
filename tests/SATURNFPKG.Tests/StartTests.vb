''' <summary>
''' Starts the program through ProgramDriver and checks what a start shows: version and build date
''' in the label and title, two tabs dropped from the tab control, the SATURN-FPKG temp folder
''' emptied, the welcome dialog only while FirstRun is set, and the Ko-fi pictures opening their
''' pages. Each test resets the stored settings first, as the tests share them and run one at a
''' time.
''' </summary>
Public Class StartTests
    ReadOnly version As String = GetType(SATURN_FPKG.Form2).Assembly.GetName().Version.ToString(2)

    <Fact>
    Public Sub MainWindowShowsVersionAndBuildDropsHiddenTabsAndEmptiesTemp()
        ProgramDriver.ResetSettings()
        Dim leftover As String = Path.Combine(Path.GetTempPath(), "SATURN-FPKG", "old.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(leftover))
        File.WriteAllText(leftover, "from an earlier build")
        Using program As New ProgramDriver()
            Assert.Equal("Ver: " & version & "  Build: " & SATURN_FPKG.My.Resources.builddate, program.Form.BuildLabel.Text)
            Assert.StartsWith("SATURN-FPKG " & version & " - ", program.Form.Text)
            Assert.DoesNotContain(program.Form.TabPage5, program.Form.TabControl1.TabPages.Cast(Of TabPage))
            Assert.DoesNotContain(program.Form.TabPage6, program.Form.TabControl1.TabPages.Cast(Of TabPage))
            Assert.False(Directory.Exists(Path.GetDirectoryName(leftover)))
            Assert.Null(program.Welcome)
        End Using
    End Sub

    <Fact>
    Public Sub WelcomeDialogShowsUntilDontShowAgainIsTicked()
        ProgramDriver.ResetSettings(firstRun:=True)
        Using program As New ProgramDriver()
            Assert.Equal("Welcome to SATURN-FPKG v" & version & vbLf & "What's New in v" & version, program.Welcome)
        End Using
        ' Closing the dialog with the box unticked leaves FirstRun true, so the next start shows
        ' it again.
        Assert.True(SATURN_FPKG.My.Settings.FirstRun)
        Using program As New ProgramDriver(dontShowWelcomeAgain:=True)
            Assert.NotNull(program.Welcome)
        End Using
        Assert.False(SATURN_FPKG.My.Settings.FirstRun)
        Using program As New ProgramDriver()
            Assert.Null(program.Welcome)
        End Using
    End Sub

    <Fact>
    Public Sub KofiPicturesOpenThePage()
        ProgramDriver.ResetSettings(firstRun:=True)
        Using program As New ProgramDriver()
            program.Click(program.Form.KofiBtn)
            ' The xdg-open that ProgramDriver puts first on PATH appends one line per page opened,
            ' so the line count waits for each click in turn.
            program.WaitUntil(Function() File.Exists(ProgramDriver.Opened) AndAlso File.ReadAllLines(ProgramDriver.Opened).Length = 1, 10)
            program.Click(SATURN_FPKG.My.Forms.FirstRun.PictureBox2)
            program.WaitUntil(Function() File.Exists(ProgramDriver.Opened) AndAlso File.ReadAllLines(ProgramDriver.Opened).Length = 2, 10)
            Assert.Equal({"https://ko-fi.com/example", "https://ko-fi.com/EXAMPLE0000"}, File.ReadAllLines(ProgramDriver.Opened))
        End Using
    End Sub
End Class
