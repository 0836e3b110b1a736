''' <summary>
''' Checks that picking Polish in the language box retranslates the main form's captions and dialog
''' titles at once, is in the stored settings after the program closes, and comes back at the next
''' start. On that second start it checks a Polish validation error, and that choosing English again
''' is stored but only brings a message asking for a restart.
''' </summary>
Public Class LanguageTests
    <Fact>
    Public Sub ChoosingPolishTranslatesIsStoredAndAppliedAtTheNextStart()
        ProgramDriver.ResetSettings()
        Using program As New ProgramDriver()
            Assert.Equal({"English", "Polish"}, program.Form.LangComboBox.Items.Cast(Of String))
            program.Form.LangComboBox.SelectedItem = "Polish"
            Assert.Equal("Utwórz fPKG", program.Form.createBtn.Text)
            Assert.Equal("Ogólne", program.Form.TabPage1.Text)
            Assert.Equal("Wybierz plik CUE obrazu płyty", program.Form.OpenCueDialog.Title)
        End Using
        Assert.Equal("Polish", SATURN_FPKG.My.Settings.guiLanguage)

        Using program As New ProgramDriver()
            Assert.Equal("Polish", program.Form.LangComboBox.Text)
            Assert.Equal("Utwórz fPKG", program.Form.createBtn.Text)
            program.Form.npTitleTBox.Text = "bad"
            program.Form.createBtn.PerformClick()
            ' Messages holds each message box as caption, bar, then text; "bad" fails the rule of
            ' four capital letters and five digits.
            Assert.Equal({"Błąd|Wpisz poprawny tytuł NP!" & vbCrLf & "Składa się z 4 wielkich liter i 5 cyfr, bez spacji." & vbCrLf & "Przykłady poprawnych tytułów NP: STRN00404, STRN94194, WEED42069 itd."}, program.Messages)
            program.Form.LangComboBox.SelectedItem = "English"
            Assert.Equal("|If you want to revert to english, please restart the app now!", program.Messages.Last())
        End Using
        Assert.Equal("English", SATURN_FPKG.My.Settings.guiLanguage)
    End Sub
End Class
