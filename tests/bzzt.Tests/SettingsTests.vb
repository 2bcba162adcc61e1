Imports System.IO

Public Class SettingsTests
    <Fact>
    Public Sub Option_panels_follow_their_controls()
        Using window = open_window()
            ' The folder button follows the custom-folder radio button.
            window.rdoBrowseOutput.Checked = True
            Assert.True(window.btnBrowseOutputFolder.Enabled)
            window.rdoRename.Checked = True
            Assert.False(window.btnBrowseOutputFolder.Enabled)
            window.boxRotate.Checked = True
            Assert.True(window.rdo180.Enabled AndAlso window.rdo90Clockwise.Enabled AndAlso window.rdo90Counterclockwise.Enabled)
            window.rdo90Clockwise.Checked = True
            ' Turning rotation off disables its three choices and also unchecks the one that was
            ' chosen.
            window.boxRotate.Checked = False
            Assert.False(window.rdo90Clockwise.Enabled OrElse window.rdo90Clockwise.Checked)
            window.boxEnableResize.Checked = False
            ' Turning resize off disables the size panel and the only-if-larger box with it.
            Assert.False(window.pnlResizeControls.Enabled OrElse window.boxGreaterThan.Enabled)
            window.boxEnableResize.Checked = True
            Assert.True(window.pnlResizeControls.Enabled AndAlso window.boxGreaterThan.Enabled)
            ' The window opens topmost, and the box changes that at once.
            Assert.True(window.TopMost)
            window.boxTopmost.Checked = False
            Assert.False(window.TopMost)
        End Using
    End Sub

    <Fact>
    Public Sub Format_switch_sets_the_quality_slider()
        Using window = open_window()
            window.jpegCompression.Value = 80
            ' The test raises OnScroll itself after setting Value, as a drag would, so that the
            ' percentage text updates.
            raise(window.jpegCompression, "OnScroll", EventArgs.Empty)
            Assert.Equal("80%", window.txtCompressionWithPercentage.Text)
            ' The first click switches to the lossless format: the quality is pinned at 100 and
            ' the slider is locked.
            click(window.switchFormat)
            Assert.Equal(100, window.jpegCompression.Value)
            Assert.False(window.jpegCompression.Enabled)
            Assert.Equal("100%", window.txtCompressionWithPercentage.Text)
            click(window.switchFormat)
            ' Back on JPEG, the 80 chosen before returns, so the earlier value is kept while the
            ' slider is locked.
            Assert.Equal(80, window.jpegCompression.Value)
            Assert.True(window.jpegCompression.Enabled)
            Assert.Equal("80%", window.txtCompressionWithPercentage.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Width_and_height_accept_1_to_5000()
        Using window = open_window()
            ' 1 and 5000 are kept; 5001, 0 and text are replaced by the default 1024, not by the
            ' value before them, as 5001 right after 1 shows.
            For Each pair In {({"5000", "5000"}), ({"1", "1"}), ({"5001", "1024"}), ({"0", "1024"}), ({"wide", "1024"})}
                window.txtWidth.Text = pair(0)
                Assert.Equal(pair(1), window.txtWidth.Text)
            Next
            ' Height falls back the same way, to its default of 768.
            window.txtHeight.Text = "-3"
            Assert.Equal("768", window.txtHeight.Text)
            window.txtHeight.Text = "600"
            Assert.Equal("600", window.txtHeight.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Rename_pattern_is_saved_with_its_messages()
        Using window = open_window("OutputLocation:SameFolder")
            ' Saves a pattern and returns the message box texts; the save button turns on with the
            ' edit and off after the save.
            Dim save = Function(pattern As String) As List(Of String)
                           window.txtPattern.Text = pattern
                           Assert.True(window.btnSaveRenamePattern.Enabled)
                           Dim messages = answer_message_boxes(DialogResult.OK, Sub() window.btnSaveRenamePattern.PerformClick())
                           Assert.False(window.btnSaveRenamePattern.Enabled)
                           Return messages
                       End Function
            ' A pattern with {num} saves without any message.
            Assert.Empty(save("{num}_{original_filename}"))
            ' A name holding a NUL character is rejected.
            Assert.False(bzzt.UI.FilenameIsOK("bad" & ChrW(0) & "name.jpg"))
            ' A pattern without {num} draws exactly one warning.
            Assert.StartsWith("Warning: This rename pattern will not support batch", save("fixed name").Single())
            Dim source = make_image(Path.Combine(new_folder(), "pic.png"), 10, 10, Drawing.Color.Red, Drawing.Color.Red)
            call_private(window, "process_image", source, "0")
            ' The pattern is still saved and used, so the picture is written as fixed name.jpg.
            Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(source), "fixed name.jpg")))
        End Using
    End Sub

    <Fact>
    Public Sub Settings_saved_at_closing_are_read_at_the_next_start()
        Dim custom = new_folder()
        ' Changes many settings and closes the window; the next window must show them all.
        Using window = open_window()
            window.txtWidth.Text = "800"
            window.txtHeight.Text = "600"
            window.boxAspectRatio.Checked = False
            window.jpegCompression.Value = 70
            ' 70 is set while JPEG is on, and the format is then switched to lossless, so the
            ' restart must keep 70 for when JPEG returns.
            raise(window.jpegCompression, "OnScroll", EventArgs.Empty)
            window.switchFormat.Value = False
            window.rdoLossless.Checked = True
            window.rdoBrowseOutput.Checked = True
            window.txtOutputPath.Text = custom
            window.boxTopmost.Checked = False
            window.boxExtent.Checked = True
            window.boxEnableResize.Checked = False
            window.boxGreaterThan.Checked = False
            window.txtEmailAddress.Text = "someone@example.com"
            window.txtPattern.Text = "{num}_small"
            answer_message_boxes(DialogResult.OK, Sub() window.btnSaveRenamePattern.PerformClick())
            ' The language is only chosen in the combo box and never saved with its button, yet
            ' the next start is in German, so closing saves it too.
            window.cboLanguage.Text = "German"
            window.Close()
        End Using
        Using window = open_window(Nothing)
            Assert.Equal("800", window.txtWidth.Text)
            Assert.Equal("600", window.txtHeight.Text)
            Assert.False(window.boxAspectRatio.Checked)
            Assert.False(window.switchFormat.Value)
            Assert.True(window.rdoLossless.Checked)
            Assert.True(window.rdoBrowseOutput.Checked)
            Assert.Equal(custom, window.txtOutputPath.Text)
            Assert.False(window.TopMost)
            Assert.True(window.boxExtent.Checked)
            Assert.False(window.boxEnableResize.Checked)
            Assert.False(window.boxGreaterThan.Checked)
            Assert.Equal("someone@example.com", window.txtEmailAddress.Text)
            Assert.Equal("{num}_small", window.txtPattern.Text)
            Assert.Equal("German", window.language)
            ' Speichern on the save button shows that the restarted window is translated.
            Assert.Equal("Speichern", window.btnSaveLanguage.Text)
            window.switchFormat.Value = True
            Assert.Equal(70, window.jpegCompression.Value)
        End Using
    End Sub

    <Fact>
    Public Sub Language_saved_from_English_translates_at_once_and_logs_what_the_locale_lacks()
        Using window = open_window()
            ' The list offers English and German.
            Assert.Equal({"English", "German"}, window.cboLanguage.Items.Cast(Of String)())
            window.cboLanguage.SelectedItem = "German"
            Assert.True(window.btnSaveLanguage.Enabled)
            ' Saving translates the open window at once.
            window.btnSaveLanguage.PerformClick()
            Assert.Equal("Ausgabeeinstellungen anzeigen", window.lblSettings.Text)
            Dim application_folder = new_folder()
            Directory.CreateDirectory(Path.Combine(application_folder, "localizations"))
            ' With output_strings.true in the localizations folder of ApplicationDirectory,
            ' closing writes the untranslated texts to locale-errors.GERMAN.log, one a line; only
            ' the text asked here appears, so all of the window's own texts were found.
            File.WriteAllText(Path.Combine(application_folder, "localizations", "output_strings.true"), "")
            window.ApplicationDirectory = application_folder
            window.get_string("A text without translation")
            window.Close()
            Assert.Equal({"A text without translation"}, File.ReadAllLines(Path.Combine(application_folder, "localizations", "locale-errors.GERMAN.log")))
        End Using
    End Sub

    <Fact>
    Public Sub First_start_takes_the_system_language()
        File.Delete(settings_path())
        Dim user_culture = Threading.Thread.CurrentThread.CurrentUICulture
        ' de-DE reaches German through its neutral parent de; Finally puts the culture back for
        ' the other tests.
        Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("de-DE")
        Try
            Using window = open_window(Nothing)
                Assert.Equal("German", window.language)
                Assert.Equal("Durchsuchen...", window.btnOpenFile.Text)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentUICulture = user_culture
        End Try
    End Sub

    <Fact>
    Public Sub Debug_mode_logs_caught_errors_to_the_desktop()
        Using window = open_window()
            ' In debug mode, the error caught while reading a file that is no picture is written
            ' to a debug-errors-*.log on the desktop, with the module name and the stack.
            window.debug_mode = True
            Dim desktop = Path.Combine(test_home, "Desktop")
            Directory.CreateDirectory(desktop)
            Dim broken = Path.Combine(new_folder(), "broken.jpg")
            File.WriteAllText(broken, "not a picture")
            call_private(window, "process_image", broken, "0")
            Dim log = File.ReadAllText(Directory.GetFiles(desktop, "debug-errors-*.log").Single())
            Assert.Contains("Exception encountered in module [bzzt]", log)
            Assert.Contains("at bzzt.UI.process_image", log)
            ' A log that can't be written is given up.
            Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Path.Combine(test_home, "missing"))
            ' The test fails if an exception leaves this call.
            call_private(window, "process_image", broken, "0")
        End Using
    End Sub
End Class
