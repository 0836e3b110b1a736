''' <summary>
''' Welcome dialog that, on load, fills its title, credits and what's-new text using the version
''' value from Form2. On OK it closes, and first clears and saves the FirstRun setting when the
''' don't-show-again box is checked. Clicking the second picture opens a web page through
''' OpenWithShell.
''' </summary>
Public Class FirstRun

    Private Sub FirstRun_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Welcome to SATURN-FPKG v" & Form2.ver
        CreditsTextLabel.Text = "Here we go again!" & vbNewLine & "Big shoutouts to everyone who's using my app! You people rock!" & vbNewLine & vbNewLine & "Btw I have a kofi page now ;p"
        WhatsNewLabel.Text = "What's New in v" & Form2.ver
        WhatsNewRTBox.Text = "-Added Polish translation(WIP, change it in the About screen)" & vbNewLine & "-The emulator now works from fw5.05 and up(thx Helper42) " & vbNewLine & " Make sure you check the ""FW 5.05 Backport"" checkbox" & vbNewLine & "-It's now possible to import custom game guides" & vbNewLine & "-Improved TEX conversion(custom borders/guides bigger than" & vbNewLine & " ~1,19MB work fine now)" & vbNewLine & "-Some minor code changes"

    End Sub

    Private Sub OKBtn_Click(sender As Object, e As EventArgs) Handles OKBtn.Click
        ' An unchecked box leaves the stored FirstRun value untouched.
        If DontShowAgainCheck.Checked Then
            My.Settings.FirstRun = False
            ' Saving writes the cleared flag to disk; without it, the change would last only for
            ' the current session.
            My.Settings.Save()
        End If

        Me.Close()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        OpenWithShell("https://ko-fi.com/EXAMPLE0000")
    End Sub
End Class
