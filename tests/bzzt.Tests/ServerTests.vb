Imports System.IO

' The update check and the Pro Club licence check, against stubs/VendorServer on the port that App.config names.
Public Class ServerTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own folder and server
    ''' process, killed in Dispose.
    ''' </summary>
    Private ReadOnly server_folder As String = new_folder()
    Private ReadOnly server As Process

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(server_folder, "updates", "bzzt"))
        ' Runs VendorServer.exe under mono on port 18431, serving server_folder.
        server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Path.GetDirectoryName(GetType(ServerTests).Assembly.Location), "VendorServer.exe") & """ 18431 """ & server_folder & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Blocks until the server prints its first line, which it does only after listener.Start,
        ' so no request can come before it listens.
        server.StandardOutput.ReadLine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
    End Sub

    Private Sub serve_version(version As String)
        File.WriteAllText(Path.Combine(server_folder, "updates", "bzzt", "bzztversion.tag"), version & vbLf)
    End Sub

    <Fact>
    Public Sub A_newer_version_brings_the_question_and_Yes_opens_the_download_page()
        ' 010400 is newer than 010300, which the next test serves as the same version.
        serve_version("010400")
        Dim opened = Path.Combine(server_folder, "opened.txt")
        ' A shell script set as BROWSER writes the address it is given to opened.txt, so the page
        ' that Yes opens can be read back.
        File.WriteAllText(Path.Combine(server_folder, "browser.sh"), "echo ""$1"" > """ & opened & """" & vbLf)
        Environment.SetEnvironmentVariable("BROWSER", "sh " & Path.Combine(server_folder, "browser.sh"))
        Dim messages = answer_message_boxes(DialogResult.Yes, Sub()
                                                                  File.Delete(settings_path())
                                                                  Using window = open_window(Nothing)
                                                                      wait_for(Function() File.Exists(opened))
                                                                  End Using
                                                              End Sub)
        Assert.Equal({"A new version of Bzzt! Image Editor is available! Visit download page?"}, messages)
        Assert.Equal("https://www.vendor.example/software/bzzt-image-editor/", File.ReadAllText(opened).Trim())
    End Sub

    <Fact>
    Public Sub The_same_or_an_older_version_or_a_tag_of_another_length_brings_nothing()
        Dim tag_path = Path.Combine(Path.GetTempPath(), "bzztversion.tag")
        ' 010300 is the same version, 010200 is older, and 10400 has five characters instead of
        ' six, so none of them may raise the question.
        For Each version In {"010300", "010200", "10400"}
            serve_version(version)
            Dim messages = answer_message_boxes(DialogResult.No, Sub()
                                                                     File.Delete(settings_path())
                                                                     Using window = open_window(Nothing)
                                                                         ' Waits until the served tag has been saved to the
                                                                         ' temp folder, then gives any question half a second
                                                                         ' and a DoEvents pass to appear before checking that
                                                                         ' none came.
                                                                         wait_for(Function() File.Exists(tag_path) AndAlso File.ReadAllText(tag_path).StartsWith(version & vbLf))
                                                                         Threading.Thread.Sleep(500)
                                                                         Application.DoEvents()
                                                                     End Using
                                                                 End Sub)
            Assert.Empty(messages)
        Next
    End Sub

    <Fact>
    Public Sub Confirm_checks_the_address_and_the_licence_server_refuses()
        Using window = open_window()
            window.txtEmailAddress.Text = "a@b"
            click(window.btnCheckEmail)
            Assert.Equal("Invalid email address", window.lblConfirm.Text)
            Assert.Equal(Drawing.Color.Red, window.lblConfirm.ForeColor)
            window.txtEmailAddress.Text = "someone@example.com"
            click(window.btnCheckEmail)
            ' A valid address goes to the licence server, which always answers inactive: the label
            ' shows a red X, the button stays usable and no address is kept.
            Assert.Equal("X", window.lblConfirm.Text)
            Assert.Equal(Drawing.Color.Red, window.lblConfirm.ForeColor)
            Assert.True(window.btnCheckEmail.Enabled)
            Assert.Equal("", window.subscription_email_address)
        End Using
    End Sub

    <Fact>
    Public Sub Pro_download_downloads_nothing_when_the_licence_is_refused()
        Using window = open_window("SubscriberEmail:someone@example.com")
            Dim desktop = new_folder()
            Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", desktop)
            ' Caught errors are logged to the desktop in debug mode, so the empty desktop also
            ' shows that no error was logged.
            window.debug_mode = True
            window.download_latest_pro_version()
            Assert.False(File.Exists(Path.Combine(Path.GetTempPath(), "setup-bzzt-pro.exe")))
            Assert.False(File.Exists(Path.Combine(Path.GetTempPath(), "setup-bzzt.exe")))
            Assert.Empty(Directory.GetFiles(desktop))
        End Using
    End Sub
End Class
