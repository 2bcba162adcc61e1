Imports System.IO
Imports System.Net
Imports System.ComponentModel
Imports System.Reflection
Imports System.Threading
Imports ImageMagick

Public Class UI
    ''' <summary>
    ''' Quality remembered for JPEG output. Only the slider's Scroll handler and the settings loader
    ''' change it, so switching to PNG and back restores the last JPEG choice. The save routine
    ''' writes it only when it differs from 95, so a missing CustomJPEGQuality line means 95.
    ''' </summary>
    Dim jpeg_quality As Integer = 95
    ''' <summary>
    ''' Set when a language change needs a restart. FormClosing then forces language to English,
    ''' which skips the untranslated-string log, and FormClosed starts the executable again.
    ''' </summary>
    Friend reboot As Boolean = False
    ''' <summary>
    ''' check_for_update compares this with the downloaded tag only when both strings have the same
    ''' length. It then compares them as integers, so leading zeros do not affect the result.
    ''' </summary>
    Private Const version_number As String = "010300"
    ''' <summary>
    ''' Gates the watermark tab, the subscriber panel, the title suffix and watermark drawing. When
    ''' False, an update prompt only offers to open the download page.
    ''' </summary>
    Dim pro_version As Boolean = False
    ''' <summary>
    ''' Folder of the entry executable. The localizations folder, with its locale files, marker file
    ''' and error logs, is resolved under it.
    ''' </summary>
    Friend ApplicationDirectory As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly().Location)
    ''' <summary>
    ''' When False, write_error discards every exception it is given.
    ''' </summary>
    Friend debug_mode As Boolean
    ''' <summary>
    ''' Filled from the settings file or by a successful license check. download_latest_pro_version
    ''' sends it to the license server.
    ''' </summary>
    Friend subscription_email_address As String = ""
    ''' <summary>
    ''' Restores saved settings into the controls, fills the language list, applies the language,
    ''' optionally starts the update check, and applies the pro-only layout. Any exception jumps to
    ''' the final Catch and skips every step after it.
    ''' </summary>
    Private Sub UI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Collapsed height. pnlSettingButton_Click toggles between 310 and 620.
        Me.Height = 310
        Try
            ' Load settings
            Dim settings_path As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\CalleMex\Bzzt\bzzt_settings.conf"
            ' Without a settings file, every control keeps its designer default and only the
            ' language is detected.
            If File.Exists(settings_path) Then
                Dim file_reader As New System.IO.StreamReader(settings_path)

                ' Each line is a "Key:value" pair matched independently, so line order in the file
                ' does not matter to which settings apply. Only non-default values are ever
                ' written, and a missing key leaves the control's default.
                While file_reader.Peek > -1
                    Dim current_line_text As String = file_reader.ReadLine()
                    If current_line_text.StartsWith("Language:") Then
                        language = current_line_text.Replace("Language:", "")
                    End If
                    If current_line_text.StartsWith("CustomWidth:") Then
                        ' The text is converted implicitly to Integer, so a non-numeric value
                        ' throws and jumps to the outer Catch. Assigning txtWidth.Text then runs
                        ' txtWidth_TextChanged, which resets values outside 1–5000 to 1024 and
                        ' re-stores image_width.
                        image_width = current_line_text.Replace("CustomWidth:", "")
                        txtWidth.Text = image_width.ToString
                    End If
                    If current_line_text.StartsWith("CustomHeight:") Then
                        ' Same path as width. Out-of-range or non-numeric text falls back to 768
                        ' through txtHeight_TextChanged.
                        image_height = current_line_text.Replace("CustomHeight:", "")
                        txtHeight.Text = image_height.ToString
                    End If
                    If current_line_text = "IgnoreAspectRatio:True" Then
                        boxAspectRatio.Checked = False
                    End If
                    If current_line_text.StartsWith("CustomJPEGQuality:") Then
                        ' The save routine writes this line before OutputFormat:PNG. So on load
                        ' the slider first shows the quality, and then switchFormat_ValueChanged
                        ' pins it to 100 for PNG while jpeg_quality keeps the saved value.
                        jpeg_quality = current_line_text.Replace("CustomJPEGQuality:", "")
                        jpegCompression.Value = jpeg_quality
                        txtCompressionWithPercentage.Text = jpeg_quality.ToString & "%"
                    End If
                    If current_line_text = "OutputFormat:PNG" Then
                        ' False on the switch means PNG output (see get_output_format). Changing
                        ' the value raises switchFormat_ValueChanged.
                        switchFormat.Value = False
                    End If
                    If current_line_text = "Compression:Lossless" Then
                        rdoLossless.Checked = True
                    End If
                    ' The save routine can write either OutputLocation line. If both were present,
                    ' each checks its own radio button, so the later line wins.
                    If current_line_text = "OutputLocation:SameFolder" Then
                        rdoRename.Checked = True
                    ElseIf current_line_text = "OutputLocation:Custom" Then
                        rdoBrowseOutput.Checked = True
                    End If
                    If current_line_text.StartsWith("CustomOutputLocation:") Then
                        Dim custom_path As String = current_line_text.Replace("CustomOutputLocation:", "")
                        ' A saved folder that no longer exists is replaced by the desktop path
                        ' rather than left blank.
                        If IO.Directory.Exists(custom_path) Then
                            txtOutputPath.Text = custom_path
                        Else
                            txtOutputPath.Text = My.Computer.FileSystem.SpecialDirectories.Desktop
                        End If
                    End If

                    If current_line_text = "EnableFormTopMost:False" Then
                        boxTopmost.Checked = False
                    End If
                    If current_line_text = "CheckForUpdate:False" Then
                        boxUpdate.Checked = False
                    End If
                    If current_line_text = "ExtentImage:True" Then
                        boxExtent.Checked = True
                    End If
                    If current_line_text = "ResizeImages:False" Then
                        boxEnableResize.Checked = False
                    End If
                    If current_line_text = "ResizeGreater:False" Then
                        boxGreaterThan.Checked = False
                    End If
                    If current_line_text.StartsWith("SubscriberEmail:") Then
                        ' Kept in two places: the text box for display and the field for the
                        ' license download.
                        txtEmailAddress.Text = current_line_text.Replace("SubscriberEmail:", "")
                        subscription_email_address = current_line_text.Replace("SubscriberEmail:", "")
                    End If
                    If current_line_text.StartsWith("RenameString:") Then
                        txtPattern.Text = current_line_text.Replace("RenameString:", "")
                        rename_string = current_line_text.Replace("RenameString:", "")
                    End If
                End While
                ' The reader is closed only after the whole file has been read. An exception
                ' inside the loop bypasses this Close.
                file_reader.Close()
            Else
                ' With no settings file, the language comes from get_system_language instead.
                language = get_system_language()
            End If
            Try
                ' Load all available languages into selection list
                If Directory.Exists(ApplicationDirectory & "\localizations") Then
                    ' Only files named "lang.<name>.locale" become entries. For example,
                    ' "lang.German.locale" adds "German".
                    For Each D In My.Computer.FileSystem.GetFiles(ApplicationDirectory & "\localizations")
                        If Path.GetExtension(D) = ".locale" Then
                            Dim locale_name As String = Path.GetFileNameWithoutExtension(D)
                            If locale_name.StartsWith("lang.") Then
                                cboLanguage.Items.Add(locale_name.Replace("lang.", ""))
                            End If
                        End If
                    Next
                End If
            Catch ex As Exception
                write_error(ex)
            End Try
            ' When no language was read or detected, the UI stays in English and translate_strings
            ' is not called.
            If language = Nothing Then
                cboLanguage.Text = "English"
                language = "English"
            Else
                cboLanguage.Text = language
                translate_strings()
            End If
            ' Runs on a background thread so the network request never blocks the form.
            ' IsBackground lets the process exit even while the request is pending.
            If boxUpdate.Checked = True Then
                Dim thread_update_check As New Thread(AddressOf check_for_update)
                thread_update_check.IsBackground = True
                thread_update_check.Start()
            End If
            If pro_version = True Then
                tabWatermark.Visible = True
                Me.Text = Me.Text.Replace("Editor", "Editor Pro")
                pnlProClubSettings.Visible = True
            Else
                tabWatermark.Visible = False
            End If
            ' Setting txtPattern, txtEmailAddress and cboLanguage above fires their change
            ' handlers, which enable these buttons. They are disabled last so that loading does
            ' not look like an unsaved edit.
            btnSaveRenamePattern.Enabled = False
            btnSaveLanguage.Enabled = False
            btnCheckEmail.Enabled = False
        Catch ex As Exception
            write_error(ex)
        End Try
    End Sub

    Private Sub pnlSettingButton_Click(sender As Object, e As EventArgs) Handles pnlSettingButton.Click
        ' The expanded/collapsed state is tracked only through the label's translated text. If the
        ' text matches neither string, clicking does nothing.
        If lblSettings.Text = get_string("Show output settings") Then
            Me.Height = 620
            lblSettings.Text = get_string("Hide output settings")
        ElseIf lblSettings.Text = get_string("Hide output settings") Then
            Me.Height = 310
            lblSettings.Text = get_string("Show output settings")
        End If
    End Sub

    Private Sub rdoBrowseOutput_CheckedChanged(sender As Object, e As EventArgs) Handles rdoBrowseOutput.CheckedChanged
        If rdoBrowseOutput.Checked = True Then
            btnBrowseOutputFolder.Enabled = True
        Else
            btnBrowseOutputFolder.Enabled = False
        End If
    End Sub

    Private Sub switchFormat_ValueChanged(sender As Object, e As EventArgs) Handles switchFormat.ValueChanged
        ' PNG is lossless here, so the slider is pinned to 100 and locked. jpeg_quality is left
        ' untouched so that JPEG can restore it.
        If get_output_format() = "png" Then
            jpegCompression.Value = 100
            txtCompressionWithPercentage.Text = jpegCompression.Value & "%"
            jpegCompression.Enabled = False
        Else
            ' Restores the last JPEG quality, because only the Scroll handler changes
            ' jpeg_quality.
            jpegCompression.Value = jpeg_quality
            txtCompressionWithPercentage.Text = jpegCompression.Value & "%"
            jpegCompression.Enabled = True
        End If
    End Sub

    Private Sub jpegCompression_Scroll(sender As Object, e As EventArgs) Handles jpegCompression.Scroll
        txtCompressionWithPercentage.Text = jpegCompression.Value & "%"
        ' This is the only place where a user edit updates jpeg_quality. process_image reads it
        ' for every image.
        jpeg_quality = jpegCompression.Value
    End Sub
    Private Sub pnlDragDrop_Leave(sender As Object, e As EventArgs) Handles pnlDragDrop.Leave
        ' Leave, MouseEnter and LostFocus all restore the idle drop-zone image set by DragEnter.
        pnlDragDrop.BackgroundImage = My.Resources.dragdropUI
    End Sub

    Private Sub UI_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        pnlDragDrop.BackgroundImage = My.Resources.dragdropUI
    End Sub

    Private Sub UI_LostFocus(sender As Object, e As EventArgs) Handles MyBase.LostFocus
        pnlDragDrop.BackgroundImage = My.Resources.dragdropUI
    End Sub
    ''' <summary>
    ''' Rewrites the settings file with only non-default values, then optionally appends
    ''' untranslated strings to a per-language log. Errors are logged and never stop the form from
    ''' closing.
    ''' </summary>
    Private Sub UI_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        Try

            ' Save settings
            If Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\CalleMex\Bzzt\") = False Then
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\CalleMex\Bzzt\")
            End If
            Dim settings_path As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\CalleMex\Bzzt\bzzt_settings.conf"
            ' Deleting first and then calling AppendText amounts to a full rewrite. Settings
            ' cleared since the last run disappear from the file.
            If File.Exists(settings_path) Then
                My.Computer.FileSystem.DeleteFile(settings_path)
            End If
            Dim sWriter As IO.TextWriter = IO.File.AppendText(settings_path)
            ' Each comparison value matches the field's initializer, so a default value produces
            ' no line and loads back as the default.
            If image_width <> 1024 Then
                sWriter.WriteLine("CustomWidth:" & image_width.ToString)
            End If
            If image_height <> 768 Then
                sWriter.WriteLine("CustomHeight:" & image_height.ToString)
            End If
            If jpeg_quality <> 95 Then
                sWriter.WriteLine("CustomJPEGQuality:" & jpeg_quality.ToString)
            End If
            If switchFormat.Value = False Then
                sWriter.WriteLine("OutputFormat:PNG")
            End If
            If rdoRename.Checked = True Then
                sWriter.WriteLine("OutputLocation:SameFolder")
            End If
            If rdoLossless.Checked = True Then
                sWriter.WriteLine("Compression:Lossless")
            End If
            If rdoBrowseOutput.Checked = True Then
                sWriter.WriteLine("OutputLocation:Custom")
            End If
            If boxExtent.Checked = True Then
                sWriter.WriteLine("ExtentImage:True")
            End If
            ' A path of one character or less is not saved. On load, a missing or vanished path
            ' then falls back to the desktop only if a line exists.
            If txtOutputPath.Text.Length > 1 Then
                sWriter.WriteLine("CustomOutputLocation:" & txtOutputPath.Text)
            End If
            If boxAspectRatio.Checked = False Then
                sWriter.WriteLine("IgnoreAspectRatio:True")
            End If
            If boxTopmost.Checked = False Then
                sWriter.WriteLine("EnableFormTopMost:False")
            End If
            If boxUpdate.Checked = False Then
                sWriter.WriteLine("CheckForUpdate:False")
            End If
            If boxEnableResize.Checked = False Then
                sWriter.WriteLine("ResizeImages:False")
            End If
            If boxGreaterThan.Checked = False Then
                sWriter.WriteLine("ResizeGreater:False")
            End If
            If rename_string <> "{original_filename}_bzzt" Then
                sWriter.WriteLine("RenameString:" & rename_string)
            End If
            ' Forcing English here makes the localization log block below skip its work. The
            ' language line below uses cboLanguage.Text, so the newly chosen language is still
            ' saved.
            If reboot = True Then
                language = "English"
            End If

            If cboLanguage.Text <> "English" Then
                sWriter.WriteLine("Language:" & cboLanguage.Text)
            End If
            ' The address is saved whenever it contains "@", whether or not the license check
            ' succeeded.
            If txtEmailAddress.Text.Contains("@") Then
                sWriter.WriteLine("SubscriberEmail:" & txtEmailAddress.Text)
            End If
            sWriter.Close()
            ' Logging runs only when the marker file exists in the localizations folder. Each
            ' string is appended and the file closed separately, so one failed write does not stop
            ' the rest.
            If File.Exists(ApplicationDirectory & "\localizations\output_strings.true") And language <> "English" Then
                For Each error_string In untranslated_strings
                    Try
                        ' The log name uses the upper-cased language, so "German" writes to
                        ' locale-errors.GERMAN.log.
                        Dim localization_error_log As IO.StreamWriter = File.AppendText(ApplicationDirectory & "\localizations\locale-errors." & language.ToUpper & ".log")
                        localization_error_log.WriteLine(error_string)
                        localization_error_log.Close()
                    Catch ex As Exception
                        write_error(ex)
                    End Try
                Next
            End If

        Catch ex As Exception
            write_error(ex)
        End Try
    End Sub
    Private Sub btnBrowseOutputFolder_Click(sender As Object, e As EventArgs) Handles btnBrowseOutputFolder.Click
        Dim folder_browse As New FolderBrowserDialog
        If folder_browse.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtOutputPath.Text = folder_browse.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' Target resize width. The save routine omits it when it equals 1024.
    ''' </summary>
    Dim image_width As Integer = 1024
    ''' <summary>
    ''' Keeps image_width within 1–5000. For example, "6000" or "abc" is replaced by "1024". That
    ''' assignment re-raises TextChanged, which then parses 1024 and stores it.
    ''' </summary>
    Private Sub txtWidth_TextChanged(sender As Object, e As EventArgs) Handles txtWidth.TextChanged
        Dim value As Integer
        If Int32.TryParse(txtWidth.Text, value) Then
            If value > 5000 Or value < 1 Then
                txtWidth.Text = "1024"
            End If
        Else
            txtWidth.Text = "1024"
        End If
        image_width = txtWidth.Text
    End Sub
    Dim image_height As Integer = 768
    ''' <summary>
    ''' Same rules as width, with 768 as the fallback and default.
    ''' </summary>
    Private Sub txtHeight_TextChanged(sender As Object, e As EventArgs) Handles txtHeight.TextChanged
        Dim value As Integer
        If Int32.TryParse(txtHeight.Text, value) Then
            If value > 5000 Or value < 1 Then
                txtHeight.Text = "768"
            End If
        Else
            txtHeight.Text = "768"
        End If
        image_height = txtHeight.Text
    End Sub
    ''' <summary>
    ''' Processes one chosen file off the UI thread through call_process_image, using {num} = "0".
    ''' </summary>
    Private Sub btnOpenFile_Click(sender As Object, e As EventArgs) Handles btnOpenFile.Click
        Try
            Dim file_dialog As New OpenFileDialog
            file_dialog.Filter = get_string("All files (*.*)|*.*|PNG Image (*.png)|*.png|JPG Image (*.jpg)|*.jpg|JPEG Image (*.jpeg)|*.jpeg|Bitmap Image (*.bmp)|*.bmp|GIF Image (*.gif)|*.gif|JPEG XL Image (*.jxl)|*.jxl")
            If file_dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                call_process_image(file_dialog.FileName)
            End If
        Catch ex As Exception
            write_error(ex)
        End Try
    End Sub

    Private Sub pnlDragDrop_DragEnter(sender As Object, e As DragEventArgs) Handles pnlDragDrop.DragEnter
        ' A copy effect is offered only for file drops. The hover image is shown for any drag.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy ' Mode
        End If
        pnlDragDrop.BackgroundImage = My.Resources.dragdropUIhover
    End Sub
    ''' <summary>
    ''' Converts one file using the current control settings. It picks the output folder and name,
    ''' resizes, sets the format, strips metadata, rotates, watermarks, pads, writes, and then
    ''' optionally recompresses. The work is synchronous and always returns a completed task, so
    ''' callers wrap it in Task.Run. Errors are logged and swallowed, which lets a batch continue.
    ''' </summary>
    Private Function process_image(image_path As String, Optional iteration_num As String = "0") As Task
        Try
            ' The extension check is case-insensitive. Any other file is skipped without a
            ' message.
            If image_path.ToLower.EndsWith(".jpg") Or image_path.ToLower.EndsWith(".jpeg") Or image_path.ToLower.EndsWith(".gif") Or image_path.ToLower.EndsWith(".png") Or image_path.ToLower.EndsWith(".bmp") Or image_path.ToLower.EndsWith(".jxl") Or image_path.ToLower.EndsWith(".webp") Or image_path.ToLower.EndsWith(".svg") Or image_path.ToLower.EndsWith(".eps") Or image_path.ToLower.EndsWith(".ai") Then
                Dim parent_directory As String = ""
                ' An output folder that no longer exists aborts this one file with a message. A
                ' batch continues with the next file, which hits the same check.
                If rdoBrowseOutput.Checked = True Then
                    If IO.Directory.Exists(txtOutputPath.Text) Then
                        parent_directory = txtOutputPath.Text
                    Else
                        MessageBox.Show(get_string("The path") & " '" & txtOutputPath.Text & "' " & get_string("does not exist."))
                        Return Task.CompletedTask
                    End If
                Else
                    parent_directory = IO.Path.GetDirectoryName(image_path)
                End If
                ' Ensures a trailing separator so that the name can be appended directly.
                If parent_directory.EndsWith(Path.DirectorySeparatorChar) = False Then
                    parent_directory = parent_directory & Path.DirectorySeparatorChar
                End If
                Dim new_file_name As String = "image.png"
                ' Example: the pattern "{original_filename}_bzzt" with "C:\pics\cat.jpeg" and JPEG
                ' output gives "cat_bzzt.jpg". {num} becomes iteration_num, which is the
                ' zero-based batch index or "0" for a single file.
                If rdoRename.Checked = True Then
                    Dim old_name As String = Path.GetFileNameWithoutExtension(image_path)
                    new_file_name = rename_string.Replace("{original_filename}", old_name) & "." & get_output_format()
                    new_file_name = new_file_name.Replace("{num}", iteration_num)
                Else
                    new_file_name = Path.GetFileNameWithoutExtension(image_path) & "." & get_output_format()
                End If
                Dim new_file_path As String = parent_directory & new_file_name
                ' Magick.NET is pointed at the user's temp folder for its intermediate files
                ' before any image is read.
                MagickNET.SetTempDirectory(My.Computer.FileSystem.SpecialDirectories.Temp)
                Using image As New MagickImage(image_path)
                    Dim base_geometry = New MagickGeometry(CUInt(image_width), CUInt(image_height))
                    ' Keeping the aspect ratio fits the image inside the target box. For example,
                    ' 3000×4000 into 1024×768 scales by min(0.341, 0.192) to 576×768. Ignoring the
                    ' ratio stretches it to exactly 1024×768.
                    If boxAspectRatio.Checked = True Or boxExtent.Checked = True Then
                        base_geometry.IgnoreAspectRatio = False
                    Else
                        base_geometry.IgnoreAspectRatio = True
                    End If
                    If boxEnableResize.Checked Then
                        ' Resizes only when both target dimensions are at most the image's. For
                        ' example, a 2000×500 image with a 1024×768 target is not resized, because
                        ' 768 > 500.
                        If boxGreaterThan.Checked Then
                            If Not (base_geometry.Width > image.Width Or base_geometry.Height > image.Height) Then
                                image.Resize(base_geometry)
                            End If
                        Else
                            image.Resize(base_geometry)
                        End If
                    End If

                    ' The quality is set for both formats. For PNG it is whatever jpeg_quality
                    ' holds, not the pinned slider value of 100.
                    image.Quality = jpeg_quality


                    ' JPEG cannot store transparency, so the alpha channel is removed. PNG keeps
                    ' it.
                    If get_output_format() = "jpg" Then
                        image.Format = MagickFormat.Jpeg
                        image.Alpha(AlphaOption.Remove)
                    Else
                        image.Format = MagickFormat.Png
                        image.VirtualPixelMethod = VirtualPixelMethod.Transparent
                    End If
                    ' Removes embedded profiles and metadata before saving.
                    image.Strip()
                    ' The rotation checks are independent. boxRotate_CheckedChanged clears all
                    ' three when rotation is turned off.
                    If rdo180.Checked = True Then
                        image.Rotate(180)
                    End If
                    If rdo90Clockwise.Checked = True Then
                        image.Rotate(90)
                    End If
                    If rdo90Counterclockwise.Checked = True Then
                        image.Rotate(-90)
                    End If
                    ' The watermark path must be longer than 3 characters and exist, otherwise no
                    ' watermark is drawn.
                    If pro_version = True And txtWatermarkPath.Text.Length > 3 Then
                        Dim watermark_filepath As String = txtWatermarkPath.Text
                        If File.Exists(watermark_filepath) Then
                            Using watermark_image As New MagickImage(watermark_filepath)
                                ' Divides the watermark's alpha by (100 − opacity) / 2. For
                                ' example, opacity 60 divides the alpha by 20, and opacity 98
                                ' divides it by 1, leaving it unchanged.
                                watermark_image.Evaluate(Channels.Alpha, EvaluateOperator.Divide, (100 - sliderOpacity.Value) / 2)
                                ' Every checked position composites another copy, so several
                                ' positions can be watermarked in one image.
                                If boxNorthWest.Checked = True Then
                                    image.Composite(watermark_image, Gravity.Northwest, CompositeOperator.Over)
                                End If
                                If boxNorth.Checked = True Then
                                    image.Composite(watermark_image, Gravity.North, CompositeOperator.Over)
                                End If
                                If boxNorthEast.Checked = True Then
                                    image.Composite(watermark_image, Gravity.Northeast, CompositeOperator.Over)
                                End If
                                If boxWest.Checked = True Then
                                    image.Composite(watermark_image, Gravity.West, CompositeOperator.Over)
                                End If
                                If boxCenter.Checked = True Then
                                    image.Composite(watermark_image, Gravity.Center, CompositeOperator.Over)
                                End If
                                If boxEast.Checked = True Then
                                    image.Composite(watermark_image, Gravity.East, CompositeOperator.Over)
                                End If
                                If boxSouthWest.Checked = True Then
                                    image.Composite(watermark_image, Gravity.Southwest, CompositeOperator.Over)
                                End If
                                If boxSouth.Checked = True Then
                                    image.Composite(watermark_image, Gravity.South, CompositeOperator.Over)
                                End If
                                If boxSouthEast.Checked = True Then
                                    image.Composite(watermark_image, Gravity.Southeast, CompositeOperator.Over)
                                End If
                            End Using
                        End If
                    End If

                    ' Pads the image to a centered square. Its side is the target width when the
                    ' image is wider than tall, otherwise the target height. For example, with
                    ' 1024×768, a landscape image becomes 1024×1024 and a portrait one 768×768.
                    If boxExtent.Checked = True Then
                        If image.BaseWidth > image.BaseHeight Then
                            image.Extent(base_geometry.Width, base_geometry.Width, Gravity.Center)
                        Else
                            image.Extent(base_geometry.Height, base_geometry.Height, Gravity.Center)
                        End If
                    End If

                    ' ImageOptimizer works on the written file in place. When neither compression
                    ' radio button is checked, the file stays as Magick wrote it.
                    image.Write(new_file_path)
                    Dim compressor As New ImageOptimizer
                    If rdoLossy.Checked = True Then
                        compressor.Compress(new_file_path)
                    ElseIf rdoLossless.Checked = True Then
                        compressor.LosslessCompress(new_file_path)
                    End If
                End Using
            End If
        Catch ex As Exception
            write_error(ex)
        End Try
        Return Task.CompletedTask
    End Function
    ''' <summary>
    ''' True on the switch means JPEG. This string is used both as the file extension and to choose
    ''' the Magick format.
    ''' </summary>
    Private Function get_output_format() As String
        If switchFormat.Value = True Then
            Return "jpg"
        Else
            Return "png"
        End If
    End Function
    ''' <summary>
    ''' Rename pattern with {original_filename} and {num} placeholders. It changes only through the
    ''' settings file or a validated save in btnSaveRenamePattern_Click.
    ''' </summary>
    Dim rename_string As String = "{original_filename}_bzzt"
    ''' <summary>
    ''' Lets the background update check marshal the prompt onto the UI thread.
    ''' </summary>
    Public Delegate Sub ShowNotification(data As Boolean)
    ''' <summary>
    ''' Runs on the UI thread through show_threaded_dialog. In the pro branch it downloads and
    ''' launches an installer. Otherwise it offers the download page in a browser.
    ''' </summary>
    Sub UI_Thread_Show_Notification(data As Boolean)
        If pro_version = True Then
            If MessageBox.Show(get_string("A new version of Bzzt! Image Editor is available! Would you like to download and install it?"), get_string("New update available"), MessageBoxButtons.YesNo) = DialogResult.Yes Then
                If File.Exists(My.Computer.FileSystem.SpecialDirectories.Temp & "\setup-bzzt.exe") Then
                    ' An old installer is deleted first, so the wait loop below reacts only to a
                    ' fresh download.
                    File.Delete(My.Computer.FileSystem.SpecialDirectories.Temp & "\setup-bzzt.exe")
                End If
                Dim download_from_store As New Thread(AddressOf download_latest_pro_version)
                download_from_store.Start()
                ' Polls every 250 ms while keeping the form responsive. It stops when the download
                ' thread ends or the final installer name appears.
                While download_from_store.IsAlive AndAlso Not File.Exists(My.Computer.FileSystem.SpecialDirectories.Temp & "\setup-bzzt.exe")
                    System.Threading.Thread.Sleep(250)
                    Application.DoEvents()
                End While
                ' If no installer arrived, the form opens the download page and closes instead of
                ' launching setup.
                If File.Exists(My.Computer.FileSystem.SpecialDirectories.Temp & "\setup-bzzt.exe") Then
                    Process.Start(My.Computer.FileSystem.SpecialDirectories.Temp & "\setup-bzzt.exe")
                Else
                    open_in_browser("https://www.vendor.example/club/download-hub/")
                    Me.Close()
                End If
            End If
        Else
            If MessageBox.Show(get_string("A new version of Bzzt! Image Editor is available! Visit download page?"), get_string("New update available"), MessageBoxButtons.YesNo) = DialogResult.Yes Then
                open_in_browser("https://www.vendor.example/software/bzzt-image-editor/")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs on a worker thread. It downloads the installer only when the license server answers
    ''' exactly "active" for the stored address.
    ''' </summary>
    Sub download_latest_pro_version()
        Try
            Dim webclient_license As New System.Net.WebClient
            ' The server base comes from the "license_server" app setting, and the email is
            ' URL-escaped into the query string.
            Dim license_info As StreamReader = New StreamReader(webclient_license.OpenRead(ConfigurationManager.AppSettings("license_server") & "/license.php?email=" & Uri.EscapeDataString(subscription_email_address)))
            Dim license_status As String = license_info.ReadToEnd()
            If license_status = "active" Then
                Dim webclient As New System.Net.WebClient()
                Dim auth_string As String = Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes("DOWNLOAD_USER:DOWNLOAD_PASSWORD"))
                ' Standard HTTP Basic authorization: "Basic " followed by Base64 of
                ' "user:password".
                webclient.Headers(HttpRequestHeader.Authorization) =
                String.Format("Basic {0}", auth_string)
                ' The file is downloaded under a different name and renamed only when complete.
                ' This is why the polling loop can treat the final name's existence as "finished".
                webclient.DownloadFile("https://pro.vendor.example/bzzt-image-editor/setup-pro.exe", My.Computer.FileSystem.SpecialDirectories.Temp & "\setup-bzzt-pro.exe")
                Rename(My.Computer.FileSystem.SpecialDirectories.Temp & "\setup-bzzt-pro.exe", My.Computer.FileSystem.SpecialDirectories.Temp & "\setup-bzzt.exe")
            End If
        Catch ex As Exception
            write_error(ex)
        End Try
    End Sub
    Sub show_threaded_dialog()
        ' check_for_update runs on a background thread, so the prompt is queued onto the UI
        ' thread. BeginInvoke returns without waiting for the user's answer.
        pnlDragDrop.BeginInvoke(New ShowNotification(AddressOf UI_Thread_Show_Notification), New Object() {False})
    End Sub
    ''' <summary>
    ''' Downloads the version tag to the temp folder, then compares each line with version_number.
    ''' Any failure ends the check quietly, without calling write_error.
    ''' </summary>
    Sub check_for_update()
        Try
            Dim v_request, v_temp, v_update_available As String
            v_request = ConfigurationManager.AppSettings("update_server") & "/updates/bzzt/bzztversion.tag"
            v_temp = My.Computer.FileSystem.SpecialDirectories.Temp & "\bzztversion.tag"
            ' The tag URL is built from the "update_server" app setting, and the response is
            ' copied in chunks of up to 4096 bytes.
            Dim v_reader As Stream = WebRequest.Create(v_request).GetResponse().GetResponseStream()
            Dim v_writer As New BinaryWriter(New FileStream(v_temp, FileMode.Create))
            Dim v_buffer() As Byte
            ReDim v_buffer(0 To 4096)
            Dim v_size As Integer
            v_size = v_reader.Read(v_buffer, 0, 4096)
            While (v_size > 0)
                v_writer.Write(v_buffer, 0, v_size)
                v_size = v_reader.Read(v_buffer, 0, 4096)
            End While
            v_reader.Close()
            v_writer.Close()
            If File.Exists(v_temp) Then
                Using file_reader As New System.IO.StreamReader(v_temp)
                While file_reader.Peek > -1
                    v_update_available = file_reader.ReadLine()
                    ' A line whose length differs from version_number stops the whole check,
                    ' including any later lines.
                    If v_update_available.Length <> version_number.Length Then
                        Exit Sub
                    Else
                        ' Example: a tag that is numerically larger than version_number triggers
                        ' the prompt. Each qualifying line queues another prompt.
                        If CInt(v_update_available) > CInt(version_number) Then
                            show_threaded_dialog()
                        End If
                    End If
                End While
                End Using
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub UI_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Restart path for a language change. It launches the executable module after the form has
        ' fully closed.
        If reboot = True Then
            Process.Start(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)
        End If
    End Sub

    ''' <summary>
    ''' Turning rotation off also unchecks all three options, so process_image applies no rotation.
    ''' </summary>
    Private Sub boxRotate_CheckedChanged(sender As Object, e As EventArgs) Handles boxRotate.CheckedChanged
        If boxRotate.Checked = True Then
            rdo180.Enabled = True
            rdo90Clockwise.Enabled = True
            rdo90Counterclockwise.Enabled = True
        Else
            rdo180.Enabled = False
            rdo90Clockwise.Enabled = False
            rdo90Counterclockwise.Enabled = False
            rdo180.Checked = False
            rdo90Clockwise.Checked = False
            rdo90Counterclockwise.Checked = False
        End If
    End Sub

    Private Sub boxEnableResize_CheckedChanged(sender As Object, e As EventArgs) Handles boxEnableResize.CheckedChanged
        ' Disabling only affects the controls. process_image reads boxEnableResize.Checked itself.
        If boxEnableResize.Checked = True Then
            pnlResizeControls.Enabled = True
            boxGreaterThan.Enabled = True
        Else
            pnlResizeControls.Enabled = False
            boxGreaterThan.Enabled = False
        End If
    End Sub

    Private Sub btnOpenWatermark_Click(sender As Object, e As EventArgs) Handles btnOpenWatermark.Click
        Try
            Dim file_dialog As New OpenFileDialog
            file_dialog.Filter = get_string("All files (*.*)|*.*|PNG Image (*.png)|*.png|JPG Image (*.jpg)|*.jpg|JPEG Image (*.jpeg)|*.jpeg|Bitmap Image (*.bmp)|*.bmp|GIF Image (*.gif)|*.gif")
            If file_dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The preview is loaded first, so a file that cannot be read as an image throws
                ' before the path is stored.
                picWatermarkPreview.Image = Image.FromFile(file_dialog.FileName)
                txtWatermarkPath.Text = file_dialog.FileName
                pnlWatermarkLocation.Visible = True
                pnlWatermarkLocation.Enabled = True
            End If
        Catch ex As Exception
            write_error(ex)
        End Try
    End Sub

    Private Sub boxEnableWatermark_CheckedChanged(sender As Object, e As EventArgs) Handles boxEnableWatermark.CheckedChanged
        ' These controls only affect the UI. process_image checks pro_version and the path text,
        ' not this box.
        If boxEnableWatermark.Checked = True Then
            btnOpenWatermark.Enabled = True
            pnlWatermarkLocation.Enabled = True
        Else
            btnOpenWatermark.Enabled = False
            pnlWatermarkLocation.Enabled = False
        End If
    End Sub

    Private Sub boxTopmost_CheckedChanged(sender As Object, e As EventArgs) Handles boxTopmost.CheckedChanged
        If boxTopmost.Checked = True Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
    End Sub
    ''' <summary>
    ''' A change away from English is translated in place. Any other change shows a notice, sets
    ''' reboot and closes, and the new language is applied on restart.
    ''' </summary>
    Private Sub btnSaveLanguage_Click(sender As Object, e As EventArgs) Handles btnSaveLanguage.Click
        Dim old_language As String = language
        language = cboLanguage.Text
        If old_language <> language Then
            If old_language = "English" Then
                translate_strings()
            Else
                MessageBox.Show(get_string("Your changes will take effect when Bzzt! Image Editor is restarted."))
                reboot = True
                Me.Close()
            End If
        End If
    End Sub
    Private Sub sliderOpacity_Scroll(sender As Object, e As EventArgs) Handles sliderOpacity.Scroll
        lblOpacityValue.Text = sliderOpacity.Value.ToString & "%"
    End Sub
    ''' <summary>
    ''' Writes only in debug mode, appending to a per-day log on the desktop. Any failure while
    ''' logging is swallowed, so it never throws to its caller.
    ''' </summary>
    Public Sub write_error(error_object As Exception)
        If debug_mode Then
            Try
                Dim module_name As String = System.Reflection.Assembly.GetCallingAssembly().GetName().Name
                Dim error_message As String = error_object.Message
                Dim error_stack As String = error_object.StackTrace
                Dim sWriter As IO.TextWriter = IO.File.AppendText(My.Computer.FileSystem.SpecialDirectories.Desktop & "\debug-errors-" & sanitize_date(System.DateTime.Today) & ".log")
                sWriter.WriteLine("Exception encountered in module [" & module_name & "]" & Environment.NewLine & "Message: " & error_message & Environment.NewLine & error_stack & Environment.NewLine)
                sWriter.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Makes the date usable in a file name. Spaces, colons and dots are removed, and both slash
    ''' types become dashes. DateTime.Today has no time part, so all errors from one day share a
    ''' single file.
    ''' </summary>
    Public Function sanitize_date(the_date As Date) As String
        Return CStr(the_date).Replace(" ", "").Replace("/", "-").Replace("\", "-").Replace(":", "").Replace(".", "")
    End Function

    Private Sub btnCheckEmail_Click(sender As Object, e As EventArgs) Handles btnCheckEmail.Click
        If txtEmailAddress.Text.Contains("@") = False Or txtEmailAddress.Text.Length < 6 Then
            lblConfirm.ForeColor = Color.Red
            lblConfirm.Visible = True
            lblConfirm.Text = get_string("Invalid email address")
        Else
            btnCheckEmail.Enabled = False
            Dim webclient_license As New System.Net.WebClient
            ' Same license query as download_latest_pro_version, but run on the UI thread. Only
            ' the exact answer "active" counts as valid.
            Dim license_info As StreamReader = New StreamReader(webclient_license.OpenRead(ConfigurationManager.AppSettings("license_server") & "/license.php?email=" & Uri.EscapeDataString(txtEmailAddress.Text)))
            Dim license_status As String = license_info.ReadToEnd()
            If license_status = "active" Then
                lblConfirm.ForeColor = Color.Green
                lblConfirm.Visible = True
                lblConfirm.Text = get_string("✓")
                ' On success the button stays disabled until the address text changes again. On
                ' failure it is re-enabled for a retry.
                subscription_email_address = txtEmailAddress.Text
            Else
                lblConfirm.ForeColor = Color.Red
                lblConfirm.Visible = True
                lblConfirm.Text = get_string("X")
                btnCheckEmail.Enabled = True
            End If
        End If
    End Sub

    Private Sub btnSaveRenamePattern_Click(sender As Object, e As EventArgs) Handles btnSaveRenamePattern.Click
        ' Only spaces are trimmed. The pattern is validated with ".jpg" appended, so it is checked
        ' as a complete file name.
        Dim supplied_rename_string = txtPattern.Text.Trim(" "c)
        ' Check if filename is safe
        If FilenameIsOK(supplied_rename_string & ".jpg") Then
            rename_string = supplied_rename_string
            ' Without either placeholder, every output in a batch gets the same name.
            If supplied_rename_string.Contains("{original_filename}") = False And supplied_rename_string.Contains("{num}") = False Then
                MessageBox.Show(get_string("Warning: This rename pattern will not support batch file processing. You should include either {original_filename} or {num} to ensure unique file names."))
            End If
        Else
            MessageBox.Show(get_string("The file name contains invalid characters. Please enter a different file name."))
            ' Reverting the text fires TextChanged, which re-enables the button. That is why the
            ' disable on the last line must run after this.
            txtPattern.Text = rename_string
        End If
        btnSaveRenamePattern.Enabled = False
    End Sub
    ''' <summary>
    ''' Rejects any character that is invalid in a file name, and any invalid path character in the
    ''' directory part. An exception while checking counts as invalid.
    ''' </summary>
    Shared Function FilenameIsOK(ByVal fileName As String) As Boolean
        Try

            ' Invalid file-name characters include both directory separators, so a pattern
            ' containing a folder path is rejected.
            Return (Not fileName.Intersect(Path.GetInvalidFileNameChars()).Any AndAlso Not Path.GetDirectoryName(fileName).Intersect(Path.GetInvalidPathChars()).Any)

        Catch
            Return False
        End Try
    End Function

    Private Sub txtPattern_TextChanged(sender As Object, e As EventArgs) Handles txtPattern.TextChanged
        ' Any edit marks the pattern as unsaved. Saving or loading disables the button again.
        btnSaveRenamePattern.Enabled = True
    End Sub

    Private Sub txtEmailAddress_TextChanged(sender As Object, e As EventArgs) Handles txtEmailAddress.TextChanged
        btnCheckEmail.Enabled = True
    End Sub

    Private Sub cboLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLanguage.SelectedIndexChanged
        btnSaveLanguage.Enabled = True
    End Sub

    ''' <summary>
    ''' Expands dropped folders one level (their immediate files only) and processes everything in
    ''' sequence. The UI is restored after the await, back on the UI thread.
    ''' </summary>
    Private Async Sub pnlDragDrop_DragDrop(sender As Object, e As DragEventArgs) Handles pnlDragDrop.DragDrop
        pnlDragDrop.BackgroundImage = My.Resources.dragdropUIWorking
        btnOpenFile.Enabled = False
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dropped_files As String() = e.Data.GetData(DataFormats.FileDrop)
            Dim files_to_process As New List(Of String)
            For Each F In dropped_files
                If IO.Directory.Exists(F) Then
                    Dim sub_files As String() = IO.Directory.GetFiles(F)
                    For Each SF In sub_files
                        files_to_process.Add(SF)
                    Next
                Else
                    files_to_process.Add(F)
                End If
            Next
            ' If this throws, the Catch logs the error and the busy cursor and hidden button state
            ' remain.
            Await process_multiple_images(files_to_process)
            Me.Cursor = Cursors.Default
            pnlDragDrop.BackgroundImage = My.Resources.dragdropUI
            ProgressBar1.Visible = False
            btnOpenFile.Enabled = True
        Catch ex As Exception
            write_error(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Processes the files one at a time. Each file is awaited before the next, and the progress
    ''' bar updates after each entry.
    ''' </summary>
    Private Async Function process_multiple_images(files As List(Of String)) As Task
        Dim file_iteration_total As Integer = files.Count
        Dim file_iteration As Integer = 0
        For Each F In files
            Try
                If File.Exists(F) = True Then
                    ' The zero-based index becomes {num}. Skipped, missing entries still advance
                    ' it, so with three files where the second is missing, the outputs get 0 and
                    ' 2.
                    Await Task.Run(Function() process_image(F, file_iteration.ToString))
                End If
            Catch ex As Exception
                write_error(ex)
            End Try
            file_iteration = file_iteration + 1
            ' Progress is a percentage of all entries. For example, after 1 of 3 it is 33.3, which
            ' is rounded when stored in the Integer Value.
            ProgressBar1.Value = file_iteration / file_iteration_total * 100
        Next
    End Function
    ''' <summary>
    ''' Single-file entry point. It runs process_image on the thread pool with the default {num} of
    ''' "0".
    ''' </summary>
    Private Async Sub call_process_image(path As String)
        Try
            Await Task.Run(Function() process_image(path))
        Catch ex As Exception
            write_error(ex)
        End Try
    End Sub
End Class
