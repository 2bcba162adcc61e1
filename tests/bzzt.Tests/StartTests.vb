''' <summary>
''' Opens the window from a written settings file and checks what it shows: a width of 800, the
''' format switch off, the greater-than box cleared, the watermark tab hidden, the output tab shown,
''' English as the language and a height of 310. It then clicks the settings panel twice, which
''' grows the window to 620 and reveals the option tabs, then shrinks it back.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Start_reads_the_settings_file_and_hides_the_watermark_tab()
        Using window = open_window("CustomWidth:800", "OutputFormat:PNG", "ResizeGreater:False")
            Assert.Equal(310, window.Height)
            Assert.Equal("800", window.txtWidth.Text)
            Assert.False(window.switchFormat.Value)
            Assert.False(window.boxGreaterThan.Checked)
            Assert.False(window.tabWatermark.Visible)
            Assert.True(window.tabOutput.Visible)
            Assert.Equal("English", window.language)
        End Using
    End Sub

    <Fact>
    Public Sub Output_settings_are_shown_and_hidden()
        ' With no arguments, settings is an empty array, not Nothing, so a file holding only
        ' CheckForUpdate:False is written.
        Using window = open_window()
            click(window.pnlSettingButton)
            Assert.Equal(620, window.Height)
            Assert.Equal("Hide output settings", window.lblSettings.Text)
            Assert.True(window.OptionsTabsControl.Visible)
            click(window.pnlSettingButton)
            Assert.Equal(310, window.Height)
            Assert.Equal("Show output settings", window.lblSettings.Text)
        End Using
    End Sub
End Class
