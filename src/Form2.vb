' Converts a cue/bin disc image into a package from a single window. The user picks a cue file,
' optional art, borders, guides and an INI, and the create button assembles them in a temp folder
' and runs external tools over it. SelDiscBtn_Click reads the first track to fill the title, an ID
' and the region held in areaCode, and createBtn_Click later writes that region into the INI.
' createBtn_Click extracts the bundled emulator archive into tempSAT, layers user files and a
' param.sfo on top, has gengp4.exe write saturn.gp4, appends the cue and bin entries to it, and
' runs pkg.exe on a worker thread. Interface text comes from .lng files of key=value lines, read
' by LoadLang for controls and by LocalizedMessageBox for dialogs.
Imports System.IO
Imports System.Text
Imports LibOrbisPkg.SFO
Imports LibOrbisPkg.PKG

Public Class Form2
    ''' <summary>
    ''' Working root in the user's temp folder, named by appending to GetTempPath, whose result
    ''' already ends with a separator. It is wiped at load, before each build and on close, so its
    ''' contents never need to survive between sessions.
    ''' </summary>
    ReadOnly tempDir As String = Path.GetTempPath() & "SATURN-FPKG"
    ''' <summary>
    ''' Holds the extracted emulator tree that becomes the package contents. gengp4.exe is pointed
    ''' at this folder, yet the code afterwards reads saturn.gp4 from tempDir one level up.
    ''' </summary>
    ReadOnly tempSAT As String = tempDir & "\SATURN"
    ''' <summary>
    ''' Major and Minor only, so assembly version 2.3.x.x gives "2.3". It appears in the window
    ''' title, the build label and info.txt.
    ''' </summary>
    Public ReadOnly ver As String = My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString
    ''' <summary>
    ''' Area code later substituted into the INI's Areacode key. It stays "1" until SelDiscBtn_Click
    ''' reads a disc header, and it is used only when the region combo is left at index 0.
    ''' </summary>
    Dim areaCode As String = "1"



    ''' <summary>
    ''' Sets captions, lists and applies the saved language, decides whether the debug tab stays,
    ''' drops the multi-disc tab, clears leftovers in tempDir and restores saved option states.
    ''' Relative paths such as stuff/lng and emu are resolved against the current working directory,
    ''' not the executable's folder.
    ''' </summary>
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BuildLabel.Text = "Ver: " & ver & "  Build: " & My.Resources.builddate
        Text = "SATURN-FPKG " & ver & " - Convert your Sega Saturn games into PS4 fPKGs!"
        CreditsLabel.Text = "Coded by Norvaren" & vbCrLf & vbCrLf & "Thanks to:" & vbCrLf &
               "bravidex for the logo and support" & vbCrLf &
               "Obvezo for the 5.05 backport"


        'Retrieve language file.
        Dim langFiles() As String = Directory.GetFiles("stuff/lng", "*lng")
        ' Each *lng file adds its name without extension, so the combo text must equal a file name
        ' for LoadLang to find "stuff/lng/<name>.lng" later.
        For Each langFile As String In langFiles
            LangComboBox.Items.Add(Path.GetFileNameWithoutExtension(langFile))
        Next
        ' English is the designer's built-in text, so no file is loaded for it. A saved language
        ' whose file has gone is still shown in the combo, but the English text stays.
        If My.Settings.guiLanguage <> "English" Then
            If File.Exists("stuff/lng/" & My.Settings.guiLanguage & ".lng") Then
                LoadLang("stuff/lng/" & My.Settings.guiLanguage & ".lng")
                ' Setting Text can raise SelectedIndexChanged; the handler compares it with the
                ' saved setting, which matches here, so it does nothing.
                LangComboBox.Text = My.Settings.guiLanguage

            Else
                LangComboBox.Text = My.Settings.guiLanguage
            End If
        Else
            LangComboBox.Text = My.Settings.guiLanguage
        End If


        'Check for test mode.
        Dim arguments() As String = Command().Split(" "c)
        ' Split always returns at least one element, so arguments(0) exists even with no
        ' arguments. The debug tab is kept for -debug or -test as the first argument, or when an
        ' emu folder exists in the working directory; Or evaluates all three tests.
        If arguments(0) = "-debug" Or arguments(0) = "-test" Or Directory.Exists("emu") Then
            ' The debug options are restored only when the tab is kept. Otherwise they keep their
            ' designer state, which createBtn_Click still reads.
            DebugPauseCheck.Checked = My.Settings.DebugPause
            DebugExternalEmuCheck.Checked = My.Settings.DebugExtEmu
            DebugDontCompressCheck.Checked = My.Settings.DebugDontCompress
        Else
            'If not in debug mode, removes the debug tab.
            TabControl1.TabPages.Remove(TabPage5)
        End If
        'Remove the hidden multi-disc preview tab.
        TabControl1.TabPages.Remove(TabPage6)
        'Cleans temporal directory.
        If Directory.Exists(tempDir) Then
            ' A failed delete, for example a locked file, is ignored; createBtn_Click clears
            ' tempDir again before building, and tempSAT separately.
            Try
                Directory.Delete(tempDir, True)
            Catch ex As Exception

            End Try
        End If

        ' Index 2 has no case in createBtn_Click's cartridge switch, so the default INI's
        ' CartridgeID is left untouched.
        CartComboBox.SelectedIndex = 2 '1MB RAM cart
        ' Index 0 makes createBtn_Click write the areaCode read from the disc instead of a forced
        ' region.
        DebugRegionComboBox.SelectedIndex = 0 'Disable default game regionlock
        HideOptionsCheck.Checked = My.Settings.HideOptions

        ' Assigning Checked raises CheckedChanged when the value differs, and that handler saves
        ' it back to My.Settings; it only rewrites the value just read.
        BackportCheck.Checked = My.Settings.UseBackport

        ' ShowDialog is modal, so the rest of startup waits until the FirstRun form closes.
        If My.Settings.FirstRun = True Then
            FirstRun.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Applies a .lng file to the form's controls. Each key is matched by a lowercase substring to
    ''' choose the control type to cast to, and four fixed keys set dialog titles. Lines are applied
    ''' in file order, so a later line with the same key wins.
    ''' </summary>
    Private Sub LoadLang(langPath As String)

        'Load language settings.
        For Each line In File.ReadLines(langPath)
            ' The length check lets Substring(0, 1) read the first character; lines beginning with
            ' # are treated as comments.
            If line.Length > 0 Then
                If line.Substring(0, 1) <> "#" Then
                    ' Split cuts at every "=", so only the text between the first and the second
                    ' "=" becomes the value.
                    Dim splitline As String() = line.Split("=")
                    ' Spaces are removed anywhere in the key, so "About Label = x" addresses
                    ' AboutLabel.
                    Dim controlName As String = splitline(0).Replace(" ", "")
                    ' Remove(0, 1) drops the first character after "=", which suits the "key =
                    ' value" layout; with "key=value" the first letter of the value would be lost
                    ' instead.
                    Dim textValue As String = splitline(1).Remove(0, 1)
                    ' The first substring that matches wins, so a name containing both "label" and
                    ' "check" is cast to Label.
                    If controlName.ToLower.Contains("label") Then
                        ' Controls.Find with True also searches nested containers such as tab
                        ' pages and group boxes; element 0 is the first control found with that
                        ' name.
                        DirectCast(Me.Controls.Find(controlName, True)(0), Label).Text = textValue
                    ElseIf controlName.ToLower.Contains("check") Then
                        DirectCast(Me.Controls.Find(controlName, True)(0), CheckBox).Text = textValue
                    ElseIf controlName.ToLower.Contains("btn") Then
                        DirectCast(Me.Controls.Find(controlName, True)(0), Button).Text = textValue
                    ElseIf controlName.ToLower.Contains("tabpage") Then
                        DirectCast(Me.Controls.Find(controlName, True)(0), TabPage).Text = textValue
                    ElseIf controlName.ToLower.Contains("tbox") Then
                        DirectCast(Me.Controls.Find(controlName, True)(0), TextBox).Text = textValue
                    End If
                    ' Dialog titles are not controls, so they use fixed keys; none of these keys
                    ' contains label, check, btn, tabpage or tbox, so they pass through the If
                    ' chain untouched.
                    Select Case controlName
                        Case "OpenCueDialogText"
                            OpenCueDialog.Title = textValue
                        Case "OpenImageDialogText"
                            OpenImageDialog.Title = textValue
                        Case "OpenConfigDialogText"
                            OpenConfigDialog.Title = textValue
                        Case "OpenTexDialogText"
                            OpenTexDialog.Title = textValue
                    End Select
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows a message box in the saved language, or the given English text when the language is
    ''' English or its file is missing. Keys match case-insensitively, "&lt;br&gt;" becomes a line
    ''' break in the message but not in the title, and an absent key shows "!missing_translation!".
    ''' The whole file is rescanned on every call, and the worker thread in createBtn_Click calls
    ''' this too.
    ''' </summary>
    Private Sub LocalizedMessageBox(msgKey As String, titleKey As String, defaultMessage As String, defaultTitle As String, buttons As MessageBoxButtons, boxIcon As MessageBoxIcon)
        If My.Settings.guiLanguage <> "English" And File.Exists("stuff/lng/" & My.Settings.guiLanguage & ".lng") Then
            Dim msg As String = "!missing_translation!"
            Dim ttl As String = "!missing_translation!"
            For Each line In File.ReadLines("stuff/lng/" & My.Settings.guiLanguage & ".lng")
                If line.Length > 0 Then
                    If line.Substring(0, 1) <> "#" Then
                        Dim splitline As String() = line.Split("=")
                        Dim controlName As String = splitline(0).Replace(" ", "")
                        Dim textValue As String = splitline(1)
                        If controlName.ToLower = msgKey.ToLower Then
                            ' Same leading-character rule as LoadLang. If msgKey and titleKey are
                            ' the same text, only the message branch is taken, so the title keeps
                            ' the placeholder.
                            msg = textValue.Remove(0, 1).Replace("<br>", vbCrLf)
                        ElseIf controlName.ToLower = titleKey.ToLower Then
                            ttl = textValue.Remove(0, 1)
                        End If
                    End If
                End If
            Next
            MessageBox.Show(msg, ttl, buttons, boxIcon)
        Else
            MessageBox.Show(defaultMessage, defaultTitle, buttons, boxIcon)
        End If
    End Sub

    ''' <summary>
    ''' Same cleanup as at load. Delete errors are swallowed, so locked files stay until the next
    ''' start clears them.
    ''' </summary>
    Private Sub Form2_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        'Cleans temporal directory.
        If Directory.Exists(tempDir) Then
            Try
                Directory.Delete(tempDir, True)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' The picture box is only a preview; createBtn_Click opens the path in IconTBox again and
    ''' resizes the image to 512x512 itself.
    ''' </summary>
    Private Sub iconBtn_Click(sender As Object, e As EventArgs) Handles iconBtn.Click
        If OpenImageDialog.ShowDialog = DialogResult.OK Then
            Using stream As New FileStream(OpenImageDialog.FileName, FileMode.Open, FileAccess.Read)
                iconBox.Image = Image.FromStream(stream)
            End Using
            IconTBox.Text = OpenImageDialog.FileName
            ' Putting the caret at the end keeps the file name, rather than the drive, in view in
            ' a narrow box.
            IconTBox.SelectionStart = IconTBox.Text.Length
        End If
    End Sub

    Private Sub iconBox_Click(sender As Object, e As EventArgs) Handles iconBox.Click
        iconBtn.PerformClick()
    End Sub

    ''' <summary>
    ''' Right-click resets to "Default". Unless a file with that name exists, createBtn_Click's
    ''' File.Exists test fails and the built-in icon0 resource is used.
    ''' </summary>
    Private Sub IconTBox_MouseDown(sender As Object, e As MouseEventArgs) Handles IconTBox.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            IconTBox.Text = "Default"
            iconBox.Image = My.Resources.icon0
        End If
    End Sub

    ''' <summary>
    ''' Only the path is kept, with no preview; the splash is resized to 1920x1080 at build time.
    ''' </summary>
    Private Sub bgBtn_Click(sender As Object, e As EventArgs) Handles bgBtn.Click
        If OpenImageDialog.ShowDialog = DialogResult.OK Then

            splashTBox.Text = OpenImageDialog.FileName
            splashTBox.SelectionStart = splashTBox.Text.Length
        End If
    End Sub

    Private Sub splashTBox_MouseDown(sender As Object, e As MouseEventArgs) Handles splashTBox.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            splashTBox.Text = "Default"
        End If
    End Sub
    Private Sub HideOptionsCheck_CheckedChanged(sender As Object, e As EventArgs) Handles HideOptionsCheck.CheckedChanged
        ' Saved at once so the next start restores the option.
        My.Settings.HideOptions = HideOptionsCheck.Checked
        My.Settings.Save()
    End Sub

    Private Sub RandomIDBtn_Click(sender As Object, e As EventArgs) Handles RandomIDBtn.Click
        ' The result is accepted by createBtn_Click only if it is four capitals followed by five
        ' digits, nine characters in all.
        npTitleTBox.Text = "ST" + RandomLetters() + RandomDigits()
    End Sub


    ''' <summary>
    ''' Validates a cue sheet and derives the title, ID and region from its first track. firstBin
    ''' comes from the first FILE "..." BINARY match in the whole text, then every FILE line is
    ''' checked in order. An .iso or a missing bin aborts before any box or areaCode changes, while
    ''' a header mismatch only warns.
    ''' </summary>
    Private Sub SelDiscBtn_Click(sender As Object, e As EventArgs) Handles SelDiscBtn.Click

        If OpenCueDialog.ShowDialog = DialogResult.OK Then
            '"FILE "AEO_v1.001__CD1_of_2_.bin" BINARY"
            Dim allText As String = File.ReadAllText(OpenCueDialog.FileName)
            ' Path.GetFileName drops any folder written in the cue, so tracks are always looked
            ' for beside the cue file itself.
            Dim firstBin As String = Path.GetDirectoryName(OpenCueDialog.FileName) & "\" & Path.GetFileName(FindStringBetweenTwoStrings(allText, "FILE """, """ BINARY"))
            If Not File.Exists(firstBin) Then
                MessageBox.Show("Can't find " & vbCrLf & firstBin & vbCrLf & "Make sure all binary files specified in the cue file exists!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else

                ' Lines without a FILE "..." BINARY pair give no name and are skipped.
                For Each line In File.ReadLines(OpenCueDialog.FileName)
                    Dim binName As String = Path.GetFileName(FindStringBetweenTwoStrings(line, "FILE """, """ BINARY"))
                    If binName <> "" Then
                        Dim binPath As String = Path.GetDirectoryName(OpenCueDialog.FileName) & "\" & binName
                        ' An .iso extension is rejected whatever its case.
                        If Path.GetExtension(binPath.ToLower) = ".iso" Then
                            LocalizedMessageBox("isoDetectedError", "errorTitle", "Games MUST be in cue/bin format only! ISOs won't work.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        Else
                            If Not File.Exists(binPath) Then
                                LocalizedMessageBox("binInCueNotFoundError", "errorTitle", "Can't find " & binPath & vbCrLf & "Make sure all binary files specified in the cue file exists!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Sub
                            Else
                                ' The first 16 bytes of the first track are compared, as hex, with
                                ' a fixed expected header. A mismatch only warns and selection
                                ' continues. This runs once per FILE entry and always reads
                                ' firstBin.
                                If BytesToHexString(ReadRomData(firstBin, 0, &H10)) <> "00FFFFFFFFFFFFFFFFFFFF0000020001" Then
                                    LocalizedMessageBox("improperBinDetectedError", "errorTitle", "The selected game image is probably not a real .bin file, and there's a high chance that it won't work!" & vbCrLf & "It's recommended that you use another game image/dump!", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            End If
                        End If
                    End If
                Next

                ' One ASCII byte at offset &H50 of the first track selects the area code; any
                ' unmatched letter gives "4", the same as "U".
                Dim gameRegion As String = ASCIIBytesToString(ReadRomData(firstBin, &H50, 1))

                Select Case gameRegion
                    Case "J"
                        areaCode = "1" 'Japan
                    Case "T"
                        areaCode = "2" 'Asia
                    Case "U"
                        areaCode = "4" 'USA/Canada?
                    Case "E"
                        areaCode = "c" 'Europe?
                    Case Else
                        areaCode = "4" 'USA/Canada?
                End Select


                ' Parenthesised groups are removed non-greedily, each on its own, so "Game (USA)
                ' (Disc 1)" becomes "Game" followed by two spaces.
                titleTBox.Text = System.Text.RegularExpressions.Regex.Replace(Path.GetFileNameWithoutExtension(firstBin), "\((.*?)\)", "")
                ' Runs of two or more spaces are deleted, not collapsed, so that text becomes
                ' "Game". "Game (USA)" keeps one trailing space, and "A  B" becomes "AB".
                titleTBox.Text = System.Text.RegularExpressions.Regex.Replace(titleTBox.Text, " {2,}", "")
                ' The cue path kept here is what createBtn_Click checks, adds to saturn.gp4 and
                ' reads again for its bin list.
                DiscTBox.Text = OpenCueDialog.FileName
                DiscTBox.SelectionStart = DiscTBox.Text.Length

                'Fills the npTitle box
                Dim productId As String = ASCIIBytesToString(ReadRomData(firstBin, &H30, &H10))

                ' The 16 bytes at &H30 of the first track, the product number and version, are read
                ' as ASCII and checksummed. "D5" zero-pads to five digits, so 404 becomes STRN00404.
                ' The 16-bit checksum never passes 65535, so the ID always has nine characters.
                Dim checker As New CRC16CCITT(CRC16CCITT.InitialCRCValue.NonZero1)
                Dim inputBuffer As Byte() = System.Text.Encoding.ASCII.GetBytes(productId)
                npTitleTBox.Text = "STRN" & checker.ComputeCheckSum(inputBuffer).ToString("D5")

            End If
        End If
    End Sub


    Private Sub SelConfigBtn_Click(sender As Object, e As EventArgs) Handles SelConfigBtn.Click
        If OpenConfigDialog.ShowDialog = DialogResult.OK Then
            configTBox.Text = OpenConfigDialog.FileName
            configTBox.SelectionStart = configTBox.Text.Length
        End If
    End Sub

    Private Sub configTBox_MouseDown(sender As Object, e As MouseEventArgs) Handles configTBox.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            configTBox.Text = "Default"
        End If
    End Sub

    ''' <summary>
    ''' Validates the inputs, then builds the package tree in tempSAT on the UI thread: emulator
    ''' files, optional backport files, textures, info.txt, icon, splash, INI edits and param.sfo.
    ''' It then runs gengp4.exe, patches saturn.gp4 and hands pkg.exe to a worker thread. Controls
    ''' are disabled once an output folder is chosen and enabled again only on the drive-root exit
    ''' or when the worker finishes.
    ''' </summary>
    Private Sub createBtn_Click(sender As Object, e As EventArgs) Handles createBtn.Click

        Dim re As New Text.RegularExpressions.Regex("[A-Z][A-Z][A-Z][A-Z][0-9][0-9][0-9][0-9][0-9]")

        ' The pattern is not anchored, so it also succeeds when nine such characters appear inside
        ' longer text.
        If re.Match(npTitleTBox.Text).Success = False Then
            LocalizedMessageBox("invalidNpError", "errorTitle", "Please enter a valid NP Title!" & vbCrLf &
            "It should be made of 4 capital letters and 5 digits, without spaces." & vbCrLf &
            "Examples of good npTitles: STRN00404, STRN94194, WEED42069 etc.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Catches what the unanchored pattern lets through: "XSTRN00404" matches but has 10
        ' characters and is rejected here.
        If npTitleTBox.Text.Length <> 9 Then
            MessageBox.Show("Enter a valid npTitle!" & vbCrLf & "Aborted!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        If titleTBox.Text.Length = 0 Then
            LocalizedMessageBox("noTitleError", "errorTitle", "Enter a game title!" & vbCrLf & "Aborted!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub
        End If


        ' Only the cue file's existence is checked here; its FILE entries were checked when
        ' SelDiscBtn_Click filled this box.
        If Not File.Exists(DiscTBox.Text) Then
            LocalizedMessageBox("noDiscError", "errorTitle", "Select a disc image!" & vbCrLf & "Aborted!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If SelectPKGDir.ShowDialog() = DialogResult.OK Then
            TabControl1.Enabled = False
            GroupBox1.Enabled = False
            ' This runs after the controls were disabled, so this exit has to enable them again
            ' itself.
            If IsLogicalDrive(SelectPKGDir.SelectedPath) Then
                LocalizedMessageBox("driveRootError", "errorTitle", "Package creation will fail if you select the root of a drive as a output directory!" & vbCrLf & "Please select a different folder!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                TabControl1.Enabled = True
                GroupBox1.Enabled = True
                Exit Sub
            End If
            ' Starts from an empty tempDir. If the delete fails, CreateDirectory just reuses the
            ' existing folder.
            If Directory.Exists(tempDir) Then
                Try
                    Directory.Delete(tempDir, True)
                Catch ex As Exception

                End Try
            End If
            Directory.CreateDirectory(tempDir)
            ' tempSAT is cleared on its own because it can survive when the tempDir delete above
            ' failed. Unlike that delete, this one is not wrapped, so its errors propagate.
            If Directory.Exists(tempSAT) Then
                Directory.Delete(tempSAT, True)
            End If

            'Decompress or debug embedded build-in emu
            If DebugExternalEmuCheck.Checked Then
                'If $emu$ directory exists use it instead of embedded emulator files
                If Directory.Exists("emu") Then
                    ' Overwrites into tempSAT from the emu folder in the working directory, in
                    ' place of the bundled archive.
                    My.Computer.FileSystem.CopyDirectory("emu", tempSAT, True)
                Else
                    MessageBox.Show("Can't find ""/emu"", using default build-in emulator instead!", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' The embedded archive is written to disk for 7za.exe, which is looked for
                    ' next to the executable. WaitForExit blocks the UI thread until extraction
                    ' ends.
                    File.WriteAllBytes(tempDir & "\emus.7z", My.Resources.emus)
                    Dim extractProcess As New Process
                    With extractProcess.StartInfo
                        .FileName = Path.GetDirectoryName(Application.ExecutablePath) & "\7za.exe"
                        .WorkingDirectory = tempDir
                        .Arguments = "x -y emus.7z"
                        .CreateNoWindow = True
                        .WindowStyle = ProcessWindowStyle.Hidden
                    End With
                    extractProcess.Start()
                    extractProcess.WaitForExit()
                    File.Delete(tempDir & "\emus.7z")

                    ' Move needs the SaturnEmu folder that the archive unpacks into tempDir, and
                    ' renames it to tempSAT.
                    Directory.Move(tempDir & "\SaturnEmu", tempSAT)
                End If
            Else

                'Extract default embedded emulator files
                File.WriteAllBytes(tempDir & "\emus.7z", My.Resources.emus)
                Dim extractProcess As New Process
                With extractProcess.StartInfo
                    .FileName = Path.GetDirectoryName(Application.ExecutablePath) & "\7za.exe"
                    .WorkingDirectory = tempDir
                    .Arguments = "x -y emus.7z"
                    .CreateNoWindow = True
                    .WindowStyle = ProcessWindowStyle.Hidden
                End With
                extractProcess.Start()
                extractProcess.WaitForExit()
                File.Delete(tempDir & "\emus.7z")

                Directory.Move(tempDir & "\SaturnEmu", tempSAT)
            End If
            If BackportCheck.Checked = True Then
                File.WriteAllBytes(tempDir & "\emus_backport.7z", My.Resources.saturn_backport_files)
                Dim extractProcess As New Process
                With extractProcess.StartInfo
                    .FileName = Path.GetDirectoryName(Application.ExecutablePath) & "\7za.exe"
                    .WorkingDirectory = tempDir
                    ' -o extracts straight into tempSAT and -y answers yes to overwrites, so
                    ' backport files replace emulator files of the same name.
                    .Arguments = "x -y emus_backport.7z -o" & ControlChars.Quote & tempSAT & ControlChars.Quote
                    .CreateNoWindow = True
                    .WindowStyle = ProcessWindowStyle.Hidden
                End With
                extractProcess.Start()
                extractProcess.WaitForExit()
                File.Delete(tempDir & "\emus_backport.7z")
            End If
            If HideOptionsCheck.Checked = True Then
                ' Replaces the emulator's Texture.tex with the resource variant, after any
                ' backport files, so this file wins.
                File.WriteAllBytes(tempSAT & "\Texture.tex", My.Resources.Texture_nooptions)
            End If
            If File.Exists(Border1TBox.Text) Then
                ' A .tex in any case is copied as it is, and any other extension goes through
                ' SaveToTex. Borders 1 to 4 become WP_GF_001 to WP_GF_004.
                If Path.GetExtension(Border1TBox.Text.ToLower) = ".tex" Then
                    File.Copy(Border1TBox.Text, tempSAT & "\Wallpaper\WP_GF_001.tex", True)
                Else
                    ' Every border conversion gets the same temp_border.png path as SaveToTex's
                    ' third argument, so these calls depend on running one after another.
                    SaveToTex(Border1TBox.Text, tempSAT & "\Wallpaper\WP_GF_001.tex", tempDir & "\temp_border.png")
                End If
            End If


            If File.Exists(Border2TBox.Text) Then
                If Path.GetExtension(Border2TBox.Text.ToLower) = ".tex" Then
                    File.Copy(Border2TBox.Text, tempSAT & "\Wallpaper\WP_GF_002.tex", True)
                Else
                    SaveToTex(Border2TBox.Text, tempSAT & "\Wallpaper\WP_GF_002.tex", tempDir & "\temp_border.png")
                End If
            End If


            If File.Exists(Border3TBox.Text) Then
                If Path.GetExtension(Border3TBox.Text.ToLower) = ".tex" Then
                    File.Copy(Border3TBox.Text, tempSAT & "\Wallpaper\WP_GF_003.tex", True)
                Else
                    SaveToTex(Border3TBox.Text, tempSAT & "\Wallpaper\WP_GF_003.tex", tempDir & "\temp_border.png")
                End If
            End If

            If File.Exists(Border4TBox.Text) Then
                If Path.GetExtension(Border4TBox.Text.ToLower) = ".tex" Then
                    File.Copy(Border4TBox.Text, tempSAT & "\Wallpaper\WP_GF_004.tex", True)
                Else
                    SaveToTex(Border4TBox.Text, tempSAT & "\Wallpaper\WP_GF_004.tex", tempDir & "\temp_border.png")
                End If
            End If


            ' One guide image is written under all four language folders with the same name, so
            ' every language gets it; guides 1 to 3 become GF_00 to GF_02.
            If File.Exists(Guide1TBox.Text) Then
                If Path.GetExtension(Guide1TBox.Text.ToLower) = ".tex" Then
                    File.Copy(Guide1TBox.Text, tempSAT & "\PlayingGuide\English\GF_00.tex", True)
                    File.Copy(Guide1TBox.Text, tempSAT & "\PlayingGuide\Chinese\GF_00.tex", True)
                    File.Copy(Guide1TBox.Text, tempSAT & "\PlayingGuide\Japanese\GF_00.tex", True)
                    File.Copy(Guide1TBox.Text, tempSAT & "\PlayingGuide\Korean\GF_00.tex", True)
                Else
                    SaveToTex(Guide1TBox.Text, tempSAT & "\PlayingGuide\English\GF_00.tex", tempDir & "\temp_guide.png")
                    SaveToTex(Guide1TBox.Text, tempSAT & "\PlayingGuide\Chinese\GF_00.tex", tempDir & "\temp_guide.png")
                    SaveToTex(Guide1TBox.Text, tempSAT & "\PlayingGuide\Japanese\GF_00.tex", tempDir & "\temp_guide.png")
                    SaveToTex(Guide1TBox.Text, tempSAT & "\PlayingGuide\Korean\GF_00.tex", tempDir & "\temp_guide.png")
                End If
            End If


            If File.Exists(Guide2TBox.Text) Then
                If Path.GetExtension(Guide2TBox.Text.ToLower) = ".tex" Then
                    File.Copy(Guide2TBox.Text, tempSAT & "\PlayingGuide\English\GF_01.tex", True)
                    File.Copy(Guide2TBox.Text, tempSAT & "\PlayingGuide\Chinese\GF_01.tex", True)
                    File.Copy(Guide2TBox.Text, tempSAT & "\PlayingGuide\Japanese\GF_01.tex", True)
                    File.Copy(Guide2TBox.Text, tempSAT & "\PlayingGuide\Korean\GF_01.tex", True)
                Else
                    SaveToTex(Guide2TBox.Text, tempSAT & "\PlayingGuide\English\GF_01.tex", tempDir & "\temp_guide.png")
                    SaveToTex(Guide2TBox.Text, tempSAT & "\PlayingGuide\Chinese\GF_01.tex", tempDir & "\temp_guide.png")
                    SaveToTex(Guide2TBox.Text, tempSAT & "\PlayingGuide\Japanese\GF_01.tex", tempDir & "\temp_guide.png")
                    SaveToTex(Guide2TBox.Text, tempSAT & "\PlayingGuide\Korean\GF_01.tex", tempDir & "\temp_guide.png")
                End If
            End If


            If File.Exists(Guide3TBox.Text) Then
                If Path.GetExtension(Guide3TBox.Text.ToLower) = ".tex" Then
                    File.Copy(Guide3TBox.Text, tempSAT & "\PlayingGuide\English\GF_02.tex", True)
                    File.Copy(Guide3TBox.Text, tempSAT & "\PlayingGuide\Chinese\GF_02.tex", True)
                    File.Copy(Guide3TBox.Text, tempSAT & "\PlayingGuide\Japanese\GF_02.tex", True)
                    File.Copy(Guide3TBox.Text, tempSAT & "\PlayingGuide\Korean\GF_02.tex", True)
                Else
                    SaveToTex(Guide3TBox.Text, tempSAT & "\PlayingGuide\English\GF_02.tex", tempDir & "\temp_guide.png")
                    SaveToTex(Guide3TBox.Text, tempSAT & "\PlayingGuide\Chinese\GF_02.tex", tempDir & "\temp_guide.png")
                    SaveToTex(Guide3TBox.Text, tempSAT & "\PlayingGuide\Japanese\GF_02.tex", tempDir & "\temp_guide.png")
                    SaveToTex(Guide3TBox.Text, tempSAT & "\PlayingGuide\Korean\GF_02.tex", tempDir & "\temp_guide.png")
                End If
            End If
            ' Overwrites any info.txt the archive contained.
            File.WriteAllText(tempSAT & "\info.txt", "Game converted using SATURN-FPKG v" & ver & " by Norvaren")

            'Icon

            If File.Exists(tempSAT & "\sce_sys\icon0.png") Then File.Delete(tempSAT & "\sce_sys\icon0.png")
            ' A custom icon is resized to 512x512 and converted to 24 bpp before saving; otherwise
            ' the icon0 resource is saved as it is.
            If File.Exists(IconTBox.Text) Then
                Using stream As New FileStream(IconTBox.Text, FileMode.Open, FileAccess.Read)
                    Dim iconImage As Image = Image.FromStream(stream)
                    iconImage = ConvertTo24bpp(ResizeImage(iconImage, 512, 512))
                    SavePng(iconImage, tempSAT & "\sce_sys\icon0.png")
                End Using
            Else
                SavePng(My.Resources.icon0, tempSAT & "\sce_sys\icon0.png")
            End If

            'Splash
            If File.Exists(tempSAT & "\sce_sys\pic1.png") Then File.Delete(tempSAT & "\sce_sys\pic1.png")

            ' Same steps as the icon, at 1920x1080, with the pic1 resource as the fallback.
            If File.Exists(splashTBox.Text) Then
                Using stream As New FileStream(splashTBox.Text, FileMode.Open, FileAccess.Read)
                    Dim splashImage As Image = Image.FromStream(stream)
                    splashImage = ConvertTo24bpp(ResizeImage(splashImage, 1920, 1080))
                    SavePng(splashImage, tempSAT & "\sce_sys\pic1.png")
                End Using
            Else
                SavePng(My.Resources.pic1, tempSAT & "\sce_sys\pic1.png")
            End If


            'Config(INI) file

            'If defined config file replace default INI)
            If File.Exists(configTBox.Text) Then
                ' A user INI replaces the default completely, so none of the region, cartridge,
                ' widescreen, scanline or translucency options below is applied to it.
                File.Copy(configTBox.Text, tempSAT & "\GuardianForce_PS4.ini", True)
            Else
                ' A non-zero index forces the region and ignores areaCode read from the disc.
                If DebugRegionComboBox.SelectedIndex <> 0 Then '0 = disabled
                    Select Case DebugRegionComboBox.SelectedIndex

                        Case 1
                            ' Each edit replaces one literal key="value" pair from the default
                            ' INI. If that exact text is absent, the file is rewritten unchanged.
                            ' Index 1 writes back the same "1", index 3 maps to "4" and index 4 to "c",
                            ' the codes SelDiscBtn_Click gives the U and E regions.
                            File.WriteAllText(tempSAT & "\GuardianForce_PS4.ini", File.ReadAllText(tempSAT & "\GuardianForce_PS4.ini").Replace("Areacode=""" & "1" & """", "Areacode=""" & "1" & """"))
                        Case 2
                            File.WriteAllText(tempSAT & "\GuardianForce_PS4.ini", File.ReadAllText(tempSAT & "\GuardianForce_PS4.ini").Replace("Areacode=""" & "1" & """", "Areacode=""" & "2" & """"))
                        Case 3
                            File.WriteAllText(tempSAT & "\GuardianForce_PS4.ini", File.ReadAllText(tempSAT & "\GuardianForce_PS4.ini").Replace("Areacode=""" & "1" & """", "Areacode=""" & "4" & """"))
                        Case 4
                            File.WriteAllText(tempSAT & "\GuardianForce_PS4.ini", File.ReadAllText(tempSAT & "\GuardianForce_PS4.ini").Replace("Areacode=""" & "1" & """", "Areacode=""" & "c" & """"))
                    End Select
                Else
                    ' For example, a first track with "E" at &H50 sets areaCode to "c", turning
                    ' Areacode="1" into Areacode="c".
                    File.WriteAllText(tempSAT & "\GuardianForce_PS4.ini", File.ReadAllText(tempSAT & "\GuardianForce_PS4.ini").Replace("Areacode=""" & "1" & """", "Areacode=""" & areaCode & """"))
                End If
                ' Each edit rewrites the whole INI again. Index 2 has no case, so the default
                ' CartridgeID="5a" stays.
                Select Case CartComboBox.SelectedIndex '0 = none, 1 = backup, 2 = 1MB, 3 = 4MB
                    Case 0
                        File.WriteAllText(tempSAT & "\GuardianForce_PS4.ini", File.ReadAllText(tempSAT & "\GuardianForce_PS4.ini").Replace("CartridgeID=""5a""", "CartridgeID=""00"""))
                    Case 1

                        File.WriteAllText(tempSAT & "\GuardianForce_PS4.ini", File.ReadAllText(tempSAT & "\GuardianForce_PS4.ini").Replace("CartridgeID=""5a""", "CartridgeID=""21"""))
                    Case 3
                        File.WriteAllText(tempSAT & "\GuardianForce_PS4.ini", File.ReadAllText(tempSAT & "\GuardianForce_PS4.ini").Replace("CartridgeID=""5a""", "CartridgeID=""5c"""))

                End Select


                ' Each option changes one literal "0" value to "1"; as with the region, nothing
                ' changes if the default INI lacks that exact text.
                If EnableWidescreenCheck.Checked = True Then
                    File.WriteAllText(tempSAT & "\GuardianForce_PS4.ini", File.ReadAllText(tempSAT & "\GuardianForce_PS4.ini").Replace("WideScreen=""0""", "WideScreen=""1"""))
                End If
                If EnableScanlinesCheck.Checked = True Then
                    File.WriteAllText(tempSAT & "\GuardianForce_PS4.ini", File.ReadAllText(tempSAT & "\GuardianForce_PS4.ini").Replace("Scanline=""0""", "Scanline=""1"""))
                End If

                If TrueTranspCheck.Checked = True Then
                    File.WriteAllText(tempSAT & "\GuardianForce_PS4.ini", File.ReadAllText(tempSAT & "\GuardianForce_PS4.ini").Replace("MeshTranslucent=""0""", "MeshTranslucent=""1"""))
                End If
            End If

            '_____________SFO______________
            Dim sfoData As New ParamSfo
            'Set property
            sfoData.SetValue("APP_TYPE", SfoEntryType.Integer, "1", 4)
            sfoData.SetValue("APP_VER", SfoEntryType.Utf8, "01.00", 8)
            sfoData.SetValue("ATTRIBUTE", SfoEntryType.Integer, "0", 4)
            sfoData.SetValue("CATEGORY", SfoEntryType.Utf8, "gd", 4)
            ' For STRN00404 this gives "EP9000-STRN00404_00-STRN004040SATURN", 36 characters
            ' against the 48 passed as its size.
            sfoData.SetValue("CONTENT_ID", SfoEntryType.Utf8, "EP9000-" + npTitleTBox.Text + "_00-" + npTitleTBox.Text + "0SATURN", 48)
            sfoData.SetValue("DOWNLOAD_DATA_SIZE", SfoEntryType.Integer, "0", 4)
            sfoData.SetValue("FORMAT", SfoEntryType.Utf8, "obs", 4)
            sfoData.SetValue("PARENTAL_LEVEL", SfoEntryType.Integer, "5", 4)
            sfoData.SetValue("SYSTEM_VER", SfoEntryType.Integer, "0", 4)
            sfoData.SetValue("TITLE", SfoEntryType.Utf8, titleTBox.Text, 128)
            sfoData.SetValue("TITLE_ID", SfoEntryType.Utf8, npTitleTBox.Text, 12)
            sfoData.SetValue("VERSION", SfoEntryType.Utf8, "01.00", 8)

            'Save SFO file
            File.WriteAllBytes(tempSAT & "\sce_sys\param.sfo", sfoData.Serialize())

            ' gengp4.exe gets only the quoted tempSAT path, and the next lines expect saturn.gp4
            ' in tempDir. The UI thread waits for it to exit.
            Dim gengp4Process As New Process
            With gengp4Process.StartInfo
                .FileName = "stuff\gengp4.exe"
                .Arguments = ControlChars.Quote & tempSAT & ControlChars.Quote
                .WindowStyle = ProcessWindowStyle.Hidden
            End With
            gengp4Process.Start()
            gengp4Process.WaitForExit()

            ' Both patches are plain text replacements: the XML declaration goes from version 1.1
            ' to 1.0 and the default scenario id from 1 to 0. Each changes nothing unless its
            ' exact text is present.
            File.WriteAllText(tempDir & "\saturn.gp4", File.ReadAllText(tempDir & "\saturn.gp4").Replace("<?xml version=""1.1""", "<?xml version=""1.0"""))
            File.WriteAllText(tempDir & "\saturn.gp4", File.ReadAllText(tempDir & "\saturn.gp4").Replace("<scenarios default_id=""1"">", "<scenarios default_id=""0"">"))

            ' The setting chosen here applies to the cue and bin entries added below, not to what
            ' gengp4.exe listed.
            Dim pfs_compression As String = "enable"

            If DebugDontCompressCheck.Checked = True Then
                pfs_compression = "disable"
            End If

            ' The cue is packed under the fixed name GuardianForce.cue whatever its real name.
            ' SecurityElement.Escape stops characters such as &, < or quotes in the path from
            ' breaking the XML attribute.
            Dim cueEntry As String = vbCrLf & "    <file targ_path=""GuardianForce.cue"" orig_path=""" & Security.SecurityElement.Escape(DiscTBox.Text) & """ pfs_compression=""" & pfs_compression & """/>"
            ' Entries are inserted just before the closing </files>, so they follow whatever
            ' gengp4.exe listed.
            File.WriteAllText(tempDir & "\saturn.gp4", File.ReadAllText(tempDir & "\saturn.gp4").Replace("</files>", cueEntry & vbCrLf & "</files>"))
            ' Each FILE line adds one bin in cue order, because every insert lands before </files>
            ' and so after the previous one. targ_path is the bare file name, placing each bin
            ' beside GuardianForce.cue in the package root.
            For Each line In File.ReadLines(DiscTBox.Text)
                Dim binName As String = Path.GetFileName(FindStringBetweenTwoStrings(line, "FILE """, """ BINARY"))

                If binName <> "" Then

                    ' Bin paths are resolved beside the chosen cue, the same rule SelDiscBtn_Click
                    ' used when validating them.
                    Dim binPath As String = Path.GetDirectoryName(DiscTBox.Text) & "\" & binName

                    Dim binEntry As String = vbCrLf & "    <file targ_path=""" & Security.SecurityElement.Escape(binName) & """ orig_path=""" & Security.SecurityElement.Escape(binPath) & """ pfs_compression=""" & pfs_compression & """/>"
                    File.WriteAllText(tempDir & "\saturn.gp4", File.ReadAllText(tempDir & "\saturn.gp4").Replace("</files>", binEntry & "</files>"))
                End If
            Next

            ' Opens tempDir in the shell and holds the build on a modal box, so edits to tempSAT
            ' or saturn.gp4 made before pressing OK are packed.
            If DebugPauseCheck.Checked = True Then
                OpenWithShell(tempDir)
                MessageBox.Show("Do your changes to the project and press the OK button to continue.")
            End If


            '_____________PKG______________
            Dim pkgProcess As New Process

            ' A relative path, resolved against the working directory like stuff\gengp4.exe.
            ' UseShellExecute is off so standard output can be redirected and inspected.
            pkgProcess.StartInfo.FileName = "stuff/pkg.exe"
            pkgProcess.StartInfo.Arguments = "img_create --oformat pkg --skip_digest --no_progress_bar " & ControlChars.Quote & tempDir & "\saturn.gp4" & ControlChars.Quote & " " & ControlChars.Quote & SelectPKGDir.SelectedPath & ControlChars.Quote
            pkgProcess.StartInfo.UseShellExecute = False
            pkgProcess.StartInfo.RedirectStandardOutput = True
            pkgProcess.StartInfo.CreateNoWindow = True
            pleaseWaitLabel.Visible = True
            ' The worker keeps the window responsive while pkg.exe runs. Control changes go
            ' through Invoke because controls belong to the UI thread, while the message boxes are
            ' shown from the worker.
            Dim pkgThread As New System.Threading.Thread(
                Sub()
                    pkgProcess.Start()

                    Dim output As String

                    ' The output is read before waiting, so a tool that fills the pipe can't block.
                    Using procReader As StreamReader = pkgProcess.StandardOutput
                        output = procReader.ReadToEnd
                    End Using
                    pkgProcess.WaitForExit()
                    ' Success is judged only by this prefix appearing in the tool's output; any
                    ' other output is shown in full as the error. Both paths enable the controls
                    ' and hide the wait label.
                    If output.Contains("Create image Process finished with warnin") Then
                        LocalizedMessageBox("pkgCreatedMessage", "allDoneMessage", "PKG Created!", "All done!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Invoke(Sub() TabControl1.Enabled = True)
                        Invoke(Sub() GroupBox1.Enabled = True)
                        Invoke(Sub() pleaseWaitLabel.Visible = False)

                    Else
                        MessageBox.Show(output, "Something went wrong!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Invoke(Sub() TabControl1.Enabled = True)
                        Invoke(Sub() GroupBox1.Enabled = True)
                        Invoke(Sub() pleaseWaitLabel.Visible = False)
                    End If
                End Sub)
            pkgThread.Start()
        End If


    End Sub

    Private Sub DebugPauseCheck_CheckedChanged(sender As Object, e As EventArgs) Handles DebugPauseCheck.CheckedChanged
        ' Saved at once; Form2_Load restores it only when the debug tab is kept.
        My.Settings.DebugPause = DebugPauseCheck.Checked
        My.Settings.Save()
    End Sub

    Private Sub DebugExternalEmuCheck_CheckedChanged(sender As Object, e As EventArgs) Handles DebugExternalEmuCheck.CheckedChanged
        My.Settings.DebugExtEmu = DebugExternalEmuCheck.Checked
        My.Settings.Save()
    End Sub

    Private Sub DebugDontCompressCheck_CheckedChanged(sender As Object, e As EventArgs) Handles DebugDontCompressCheck.CheckedChanged
        My.Settings.DebugDontCompress = DebugDontCompressCheck.Checked
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' One handler serves all four border buttons, and the sender's Name picks which box gets the
    ''' path.
    ''' </summary>
    Private Sub SelBorder4Btn_Click(sender As Object, e As EventArgs) Handles SelBorder4Btn.Click, SelBorder3Btn.Click, SelBorder2Btn.Click, SelBorder1Btn.Click
        If OpenTexDialog.ShowDialog = DialogResult.OK Then
            Select Case DirectCast(sender, Button).Name
                Case SelBorder1Btn.Name
                    Border1TBox.Text = OpenTexDialog.FileName
                    Border1TBox.SelectionStart = Border1TBox.Text.Length
                Case SelBorder2Btn.Name
                    Border2TBox.Text = OpenTexDialog.FileName
                    Border2TBox.SelectionStart = Border2TBox.Text.Length
                Case SelBorder3Btn.Name
                    Border3TBox.Text = OpenTexDialog.FileName
                    Border3TBox.SelectionStart = Border3TBox.Text.Length
                Case SelBorder4Btn.Name
                    Border4TBox.Text = OpenTexDialog.FileName
                    Border4TBox.SelectionStart = Border4TBox.Text.Length
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Shared by the four border boxes. "Default" makes the File.Exists test in createBtn_Click
    ''' fail, unless such a file exists, so the emulator's own wallpaper stays.
    ''' </summary>
    Private Sub Border1TBox_MouseDown(sender As Object, e As MouseEventArgs) Handles Border1TBox.MouseDown, Border2TBox.MouseDown, Border3TBox.MouseDown, Border4TBox.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            DirectCast(sender, TextBox).Text = "Default"
        End If
    End Sub

    ''' <summary>
    ''' The sender's Name picks which of the three guide boxes gets the path.
    ''' </summary>
    Private Sub SelGuide1Btn_Click(sender As Object, e As EventArgs) Handles SelGuide1Btn.Click, SelGuide2Btn.Click, SelGuide3Btn.Click
        If OpenTexDialog.ShowDialog = DialogResult.OK Then
            Select Case DirectCast(sender, Button).Name
                Case SelGuide1Btn.Name
                    Guide1TBox.Text = OpenTexDialog.FileName
                    Guide1TBox.SelectionStart = Guide1TBox.Text.Length
                Case SelGuide2Btn.Name
                    Guide2TBox.Text = OpenTexDialog.FileName
                    Guide2TBox.SelectionStart = Guide2TBox.Text.Length
                Case SelGuide3Btn.Name
                    Guide3TBox.Text = OpenTexDialog.FileName
                    Guide3TBox.SelectionStart = Guide3TBox.Text.Length
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Same "Default" reset as the border boxes, so the emulator's own guide textures stay.
    ''' </summary>
    Private Sub Guide3TBox_MouseDown(sender As Object, e As MouseEventArgs) Handles Guide1TBox.MouseDown, Guide2TBox.MouseDown, Guide3TBox.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            DirectCast(sender, TextBox).Text = "Default"
        End If
    End Sub

    ''' <summary>
    ''' Runs the same cue checks as SelDiscBtn_Click, but with fixed English messages, and stores
    ''' only the path. Each pick enables the next slot, 2 then 3 then 4. createBtn_Click never reads
    ''' these boxes.
    ''' </summary>
    Private Sub SelDisc2Btn_Click(sender As Object, e As EventArgs) Handles SelDisc2Btn.Click, SelDisc3Btn.Click, SelDisc4Btn.Click
        If OpenCueDialog.ShowDialog = DialogResult.OK Then
            '"FILE "AEO_v1.001__CD1_of_2_.bin" BINARY"
            Dim allText As String = File.ReadAllText(OpenCueDialog.FileName)
            Dim firstBin As String = Path.GetDirectoryName(OpenCueDialog.FileName) & "\" & Path.GetFileName(FindStringBetweenTwoStrings(allText, "FILE """, """ BINARY"))
            If Not File.Exists(firstBin) Then
                MessageBox.Show("Can't find " & vbCrLf & firstBin & vbCrLf & "Make sure all binary files specified in the cue file exists!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else

                For Each line In File.ReadLines(OpenCueDialog.FileName)
                    Dim binName As String = Path.GetFileName(FindStringBetweenTwoStrings(line, "FILE """, """ BINARY"))
                    If binName <> "" Then
                        Dim binPath As String = Path.GetDirectoryName(OpenCueDialog.FileName) & "\" & binName
                        If Path.GetExtension(binPath.ToLower) = ".iso" Then
                            MessageBox.Show("Games MUST be in cue/bin format only! ISOs won't work.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        Else
                            If Not File.Exists(binPath) Then
                                MessageBox.Show("Can't find " & binPath & vbCrLf & "Make sure all binary files specified in the cue file exists!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Sub
                            Else
                                If BytesToHexString(ReadRomData(firstBin, 0, &H10)) <> "00FFFFFFFFFFFFFFFFFFFF0000020001" Then
                                    MessageBox.Show("The selected game image is probably not a real .bin file, and there's a high chance that it won't work!" & vbCrLf & "It's recommended that you use another game image/dump!", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            End If
                        End If
                    End If
                Next
                Select Case DirectCast(sender, Button).Name
                    Case SelDisc2Btn.Name
                        Disc2TBox.Text = OpenCueDialog.FileName
                        Disc2TBox.SelectionStart = Disc2TBox.Text.Length
                        SelDisc3Btn.Enabled = True
                        Disc3TBox.Enabled = True
                    Case SelDisc3Btn.Name
                        Disc3TBox.Text = OpenCueDialog.FileName
                        Disc3TBox.SelectionStart = Disc3TBox.Text.Length
                        SelDisc4Btn.Enabled = True
                        Disc4TBox.Enabled = True
                    Case SelDisc4Btn.Name
                        Disc4TBox.Text = OpenCueDialog.FileName
                        Disc4TBox.SelectionStart = Disc4TBox.Text.Length
                End Select
            End If

        End If
    End Sub

    ''' <summary>
    ''' Resetting a slot restores its placeholder text and disables every later slot, so slots stay
    ''' filled in order; resetting disc 2, for example, locks 3 and 4 but leaves slot 2 enabled.
    ''' </summary>
    Private Sub Disc2TBox_MouseDown(sender As Object, e As MouseEventArgs) Handles Disc2TBox.MouseDown, Disc3TBox.MouseDown, Disc4TBox.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            Select Case DirectCast(sender, TextBox).Name
                Case Disc2TBox.Name
                    Disc2TBox.Text = "Select a disc to enable multi-disc support!"
                    Disc3TBox.Text = "Works fine with games that don't require hotswapping!"
                    Disc3TBox.Enabled = False
                    SelDisc3Btn.Enabled = False
                    Disc4TBox.Text = "You can reset the textboxes by right-clicking!"
                    Disc4TBox.Enabled = False
                    SelDisc4Btn.Enabled = False
                Case Disc3TBox.Name
                    Disc3TBox.Text = "Works fine with games that don't require hotswapping!"
                    Disc4TBox.Text = "You can reset the textboxes by right-clicking!"
                    Disc4TBox.Enabled = False
                    SelDisc4Btn.Enabled = False
                Case Disc4TBox.Name
                    Disc4TBox.Text = "You can reset the textboxes by right-clicking!"
            End Select
        End If
    End Sub

    Private Sub BackportCheck_CheckedChanged(sender As Object, e As EventArgs) Handles BackportCheck.CheckedChanged
        ' Saved at once so the check box is restored at the next start.
        My.Settings.UseBackport = BackportCheck.Checked
        My.Settings.Save()

    End Sub

    Private Sub KofiBtn_Click(sender As Object, e As EventArgs) Handles KofiBtn.Click
        ' OpenWithShell passes the address to the shell's default handler.
        OpenWithShell("https://ko-fi.com/example")
    End Sub

    ''' <summary>
    ''' Saves the choice and applies a translated file at once. Switching to English only asks for a
    ''' restart, because no English file exists to reload and the translated text would otherwise
    ''' stay on screen.
    ''' </summary>
    Private Sub LangComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LangComboBox.SelectedIndexChanged
        If LangComboBox.Text <> My.Settings.guiLanguage Then
            My.Settings.guiLanguage = LangComboBox.Text
            My.Settings.Save()
            If LangComboBox.Text = "English" Then
                MessageBox.Show("If you want to revert to english, please restart the app now!")
            Else
                LoadLang("stuff/lng/" & My.Settings.guiLanguage & ".lng")
            End If
        End If

    End Sub
End Class
