Imports System.Drawing
Imports System.IO

Public Class ProcessingTests
    <Fact>
    Public Sub Browse_writes_the_chosen_image_with_the_output_settings()
        Using window = open_window()
            Dim folder = new_folder()
            ' Feeds a 1600 by 1200 PNG through call_process_image; with the settings a plain
            ' open_window gives, the result is a JPEG of the same name beside it.
            call_private(window, "call_process_image", make_image(Path.Combine(folder, "photo.png"), 1600, 1200, Color.Red, Color.Blue))
            Dim output = Path.Combine(folder, "photo.jpg")
            Dim size As Size
            ' Polls because the output may not exist yet, or may be only partly written when first
            ' read; the catch turns a failed read into another try.
            wait_for(Function()
                         Try
                             Using picture = read_image(output)
                                 size = picture.Size
                                 Return picture.RawFormat.Equals(Imaging.ImageFormat.Jpeg)
                             End Using
                         Catch
                             Return False
                         End Try
                     End Function)
            ' 1600 by 1200 is 4:3, so a width of 1024 keeps a height of 768.
            Assert.Equal(New Size(1024, 768), size)
        End Using
    End Sub

    <Fact>
    Public Sub Dropped_files_and_folders_are_all_processed_and_numbered()
        Using window = open_window("OutputLocation:SameFolder", "RenameString:{original_filename}_{num}")
            Dim folder = new_folder()
            make_image(Path.Combine(folder, "a.png"), 200, 100, Color.Red, Color.Blue)
            make_image(Path.Combine(folder, "b.jpg"), 200, 100, Color.Red, Color.Blue)
            ' The text file must be skipped: an output from it would be notes_N.jpg and raise the
            ' count of numbered files below to three.
            File.WriteAllText(Path.Combine(folder, "notes.txt"), "not an image")
            Dim single_file = make_image(Path.Combine(new_folder(), "c.png"), 200, 100, Color.Red, Color.Blue)
            Dim data As New DataObject(DataFormats.FileDrop, New String() {folder, single_file})
            ' Drag-enter arrives with Effect None; the panel must set Copy for a file drop.
            Dim drag_enter As New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
            raise(window.pnlDragDrop, "OnDragEnter", drag_enter)
            Assert.Equal(DragDropEffects.Copy, drag_enter.Effect)
            raise(window.pnlDragDrop, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            ' Right after the drop, the open button is disabled and the progress bar is shown, so
            ' the batch is still running; the test then waits for the button to return.
            Assert.False(window.btnOpenFile.Enabled)
            Assert.True(window.ProgressBar1.Visible)
            wait_for(Function() window.btnOpenFile.Enabled)
            Assert.False(window.ProgressBar1.Visible)
            Assert.Equal(100, window.ProgressBar1.Value)
            ' c.png, dropped after the folder, gets number 3: the folder's two images take 1 and 2
            ' in either order, which the checks below accept.
            Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(single_file), "c_3.jpg")))
            Dim numbered = Directory.GetFiles(folder, "*_*.jpg").Select(Function(f) Path.GetFileNameWithoutExtension(f)).OrderBy(Function(f) f).ToList()
            Assert.Equal(2, numbered.Count)
            Assert.StartsWith("a_", numbered(0))
            Assert.StartsWith("b_", numbered(1))
            ' Substring(2) drops the a_ and b_ prefixes, so only the two numbers are compared.
            Assert.NotEqual(numbered(0).Substring(2), numbered(1).Substring(2))
        End Using
    End Sub

    <Fact>
    Public Sub Watermark_stays_off_in_the_free_edition()
        Using window = open_window("ResizeImages:False", "OutputFormat:PNG")
            Dim folder = new_folder()
            window.boxEnableWatermark.Checked = True
            Assert.True(window.btnOpenWatermark.Enabled)
            Assert.True(window.pnlWatermarkLocation.Enabled)
            window.sliderOpacity.Value = 40
            ' The test raises OnScroll itself after setting Value, as a user's drag would.
            raise(window.sliderOpacity, "OnScroll", EventArgs.Empty)
            Assert.Equal("40%", window.lblOpacityValue.Text)
            window.txtWatermarkPath.Text = make_image(Path.Combine(folder, "mark.png"), 20, 20, Color.Red, Color.Red)
            window.boxCenter.Checked = True
            ' The output is read on the very next line, so process_image finishes before it
            ' returns; the second argument is the text that fills {num}.
            call_private(window, "process_image", make_image(Path.Combine(folder, "white.jpg"), 100, 100, Color.White, Color.White), "0")
            Using picture = read_image(Path.Combine(folder, "white.png"))
                ' Had the 40% red mark been drawn at the centre, green there would be about 0.6 x
                ' 255 = 153; a value above 200 shows that the free edition left the mark off.
                Assert.True(picture.GetPixel(50, 50).G > 200)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Resize_keeps_to_only_if_larger_aspect_ratio_and_extent()
        Using window = open_window()
            Dim folder = new_folder()
            Dim small = make_image(Path.Combine(folder, "small.png"), 400, 300, Color.Red, Color.Blue)
            Dim wide = make_image(Path.Combine(folder, "wide.png"), 1600, 800, Color.Red, Color.Blue)
            ' Each call rewrites the .jpg beside the source and returns its size.
            Dim output_size = Function(source As String) As Size
                                  call_private(window, "process_image", source, "0")
                                  Using picture = read_image(Path.ChangeExtension(source, ".jpg"))
                                      Return picture.Size
                                  End Using
                              End Function
            ' With only-if-larger on, 400 by 300 stays as it is, while 1600 by 800 (2:1) fits
            ' width 1024 at a height of 512.
            Assert.Equal(New Size(400, 300), output_size(small))
            Assert.Equal(New Size(1024, 512), output_size(wide))
            window.boxGreaterThan.Checked = False
            ' Without only-if-larger, 400 by 300 (4:3) is enlarged to exactly 1024 by 768.
            Assert.Equal(New Size(1024, 768), output_size(small))
            window.boxAspectRatio.Checked = False
            ' Without the aspect ratio, the 2:1 picture is stretched to the full 1024 by 768.
            Assert.Equal(New Size(1024, 768), output_size(wide))
            window.boxExtent.Checked = True
            ' With extent on, the wide picture comes out 1024 square.
            Assert.Equal(New Size(1024, 1024), output_size(wide))
        End Using
    End Sub

    <Fact>
    Public Sub Rotation_turns_the_picture()
        Using window = open_window("ResizeImages:False", "OutputFormat:PNG")
            ' The checks below need make_image to put its first colour on the left half and its
            ' second on the right: red left, blue right.
            Dim source = make_image(Path.Combine(new_folder(), "turn.jpg"), 200, 100, Color.Red, Color.Blue)
            Dim output = Path.ChangeExtension(source, ".png")
            window.boxRotate.Checked = True
            window.rdo180.Checked = True
            call_private(window, "process_image", source, "0")
            Using picture = read_image(output)
                ' 180 degrees keeps 200 by 100 and brings the blue half to the left.
                Assert.Equal(New Size(200, 100), picture.Size)
                Assert.True(picture.GetPixel(10, 50).B > 200)
            End Using
            window.rdo90Clockwise.Checked = True
            call_private(window, "process_image", source, "0")
            Using picture = read_image(output)
                Assert.Equal(New Size(100, 200), picture.Size)
                ' 90 clockwise swaps the size to 100 by 200 and turns the red left edge to the
                ' top.
                Assert.True(picture.GetPixel(50, 10).R > 200)
            End Using
            window.rdo90Counterclockwise.Checked = True
            call_private(window, "process_image", source, "0")
            Using picture = read_image(output)
                ' Counterclockwise brings the blue right edge to the top.
                Assert.True(picture.GetPixel(50, 10).B > 200)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Png_keeps_the_alpha_channel_and_jpg_drops_it()
        Using window = open_window("ResizeImages:False", "OutputFormat:PNG")
            Dim source = make_image(Path.Combine(new_folder(), "clear.png"), 100, 100, Color.FromArgb(0, Color.Red), Color.Blue)
            ' With PNG output the result is written to clear.png itself, replacing the source, so
            ' the next run starts from that file.
            call_private(window, "process_image", source, "0")
            Using picture = read_image(source)
                Assert.True(picture.RawFormat.Equals(Imaging.ImageFormat.Png))
                ' The transparent left half keeps alpha 0 in PNG; JPEG has no alpha, so the same
                ' pixel reads fully opaque.
                Assert.Equal(0, picture.GetPixel(10, 50).A)
            End Using
            ' True on switchFormat selects JPEG.
            window.switchFormat.Value = True
            call_private(window, "process_image", source, "0")
            Using picture = read_image(Path.ChangeExtension(source, ".jpg"))
                Assert.True(picture.RawFormat.Equals(Imaging.ImageFormat.Jpeg))
                Assert.Equal(255, picture.GetPixel(10, 50).A)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Output_goes_to_the_renamed_file_or_the_custom_folder()
        Using window = open_window("OutputLocation:SameFolder", "RenameString:{num}-{original_filename}-small")
            Dim source = make_image(Path.Combine(new_folder(), "pic.png"), 100, 100, Color.Red, Color.Blue)
            ' "7" fills {num}, giving 7-pic-small.jpg.
            call_private(window, "process_image", source, "7")
            Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(source), "7-pic-small.jpg")))
            Dim custom = new_folder()
            ' With a custom folder, the output keeps the source name, pic.jpg, and not the rename
            ' pattern.
            window.rdoBrowseOutput.Checked = True
            window.txtOutputPath.Text = custom
            call_private(window, "process_image", source, "0")
            Assert.True(File.Exists(Path.Combine(custom, "pic.jpg")))
            Directory.Delete(custom, True)
            ' With the folder gone, one message names it, and no file is written to the root of
            ' its drive instead.
            Dim messages = answer_message_boxes(DialogResult.OK, Sub() call_private(window, "process_image", source, "0"))
            Assert.Equal({"The path '" & custom & "' does not exist."}, messages)
            Assert.False(File.Exists(Path.Combine(Path.GetPathRoot(custom), "pic.jpg")))
        End Using
    End Sub
End Class
