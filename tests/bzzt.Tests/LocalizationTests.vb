''' <summary>
''' Opens the window with Language:German and checks that it shows the shipped German texts on
''' labels, buttons, check boxes, radio buttons and a settings tab, leaves the width 1024 alone and
''' records nothing as untranslated, and that a click turns the settings label to its German hide
''' text; a text the locale lacks must come back unchanged and be listed only once.
''' </summary>
Public Class LocalizationTests
    <Fact>
    Public Sub Window_is_translated_into_German_from_the_shipped_file()
        Using window = open_window("Language:German")
            Assert.Equal("Ausgabeeinstellungen anzeigen", window.lblSettings.Text)
            Assert.Equal("Durchsuchen...", window.btnOpenFile.Text)
            Assert.Equal("Nur verkleinern, wenn das Original größer ist", window.boxGreaterThan.Text)
            Assert.Equal("Verlustfrei (bessere Qualität)", window.rdoLossless.Text)
            Assert.Equal("Einstellungen", window.tabSettings.Text)
            Assert.Equal("1024", window.txtWidth.Text)
            Assert.Empty(window.untranslated_strings)
            click(window.pnlSettingButton)
            Assert.Equal("Ausgabeeinstellungen ausblenden", window.lblSettings.Text)
        End Using
    End Sub

    <Fact>
    Public Sub A_text_the_locale_lacks_comes_back_unchanged_and_is_recorded_once()
        Using window = open_window("Language:German")
            Assert.Equal("Not in the file", window.get_string("Not in the file"))
            Assert.Equal("Not in the file", window.get_string("Not in the file"))
            Assert.Equal({"Not in the file"}, window.untranslated_strings)
        End Using
    End Sub
End Class
