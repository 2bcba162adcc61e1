Imports System.Drawing
Imports System.IO
Imports System.Reflection

' Opens the program's window as the program does, with its settings and files kept in a folder of the test's own.
Module TestWindow
    ''' <summary>
    ''' A new GUID for each run keeps one run's settings and files apart from another's.
    ''' </summary>
    Friend ReadOnly test_home As String = Path.Combine(Path.GetTempPath(), "bzzt-tests-" & Guid.NewGuid().ToString("N"))

    Friend Function settings_path() As String
        ' The file open_window writes into, under the folder it sets as XDG_CONFIG_HOME.
        Return Path.Combine(test_home, "CalleMex", "Bzzt", "bzzt_settings.conf")
    End Function

    ' Nothing for settings keeps the settings file that the last window saved.
    Friend Function open_window(ParamArray settings As String()) As bzzt.UI
        ' Both variables point into test_home, so the window's settings and desktop folder stay
        ' inside the test folder.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", test_home)
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Path.Combine(test_home, "Desktop"))
        Directory.CreateDirectory(Path.GetDirectoryName(settings_path()))
        ' Each written file gets a CheckForUpdate:False line added at its end.
        If settings IsNot Nothing Then File.WriteAllLines(settings_path(), settings.Concat({"CheckForUpdate:False"}))
        ' Work that the window posts back to this thread then runs whenever DoEvents pumps
        ' messages.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        ' The program reads the test's own bzzt.Tests.dll.config: Mono's ConfigurationManager has read the test host's.
        CType(GetType(AppDomain).GetProperty("SetupInformationNoCopy", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(AppDomain.CurrentDomain), AppDomainSetup).ConfigurationFile = GetType(TestWindow).Assembly.Location & ".config"
        ' Clearing the cached cfg field makes ConfigurationManager load its configuration again,
        ' this time from the path set above.
        Dim config_system = GetType(System.Configuration.ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        config_system.GetType().GetField("cfg", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(config_system, Nothing)
        Dim window As New bzzt.UI
        window.ApplicationDirectory = Path.GetDirectoryName(GetType(TestWindow).Assembly.Location)
        window.Show()
        ' Pending startup messages are handled before the test starts asserting on the window.
        Application.DoEvents()
        Return window
    End Function

    ' Raises a control's event through its protected On... method, as Windows Forms does.
    Friend Sub raise(target As Control, method_name As String, e As EventArgs)
        ' Protected On... methods inherited from Control are found through the runtime type, and
        ' invoking one runs every handler attached to the event.
        target.GetType().GetMethod(method_name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Friend Sub click(target As Control)
        raise(target, "OnClick", EventArgs.Empty)
    End Sub

    Friend Function call_private(window As bzzt.UI, method_name As String, ParamArray args As Object()) As Object
        ' Any exception thrown by the invoked method comes back wrapped in
        ' TargetInvocationException.
        Return GetType(bzzt.UI).GetMethod(method_name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(window, args)
    End Function

    Friend Sub wait_for(condition As Func(Of Boolean))
        ' Polls every 20 ms, pumping messages between checks, and fails the test after 60 seconds.
        Dim deadline = DateTime.Now.AddSeconds(60)
        While Not condition()
            Assert.True(DateTime.Now < deadline, "timed out")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ' Answers each message box shown while the action runs and returns their texts.
    Friend Function answer_message_boxes(answer As DialogResult, action As Action) As List(Of String)
        Dim texts As New List(Of String)
        ' Mono shows a message box as a private form type, so the box is found and its text is
        ' read through reflection.
        Dim box_type = GetType(Form).Assembly.GetType("System.Windows.Forms.MessageBox+MessageBoxForm")
        ' The timer can tick again before a box closes, so each box is recorded here and answered
        ' only once.
        Dim answered As New HashSet(Of Form)
        ' The modal box runs its own message loop, so the timer keeps ticking while action is
        ' blocked showing it.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(f) box_type.IsInstanceOfType(f) AndAlso Not answered.Contains(f)).ToList()
                                           answered.Add(box)
                                           texts.Add(box_type.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                           ' Setting DialogResult through BeginInvoke closes the
                                           ' box from its own loop after the tick has returned.
                                           box.BeginInvoke(Sub() box.DialogResult = answer)
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return texts
    End Function

    Friend Function new_folder() As String
        Dim folder = Path.Combine(test_home, Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ' Writes a picture whose left half is one colour and right half another.
    Friend Function make_image(file_path As String, width As Integer, height As Integer, left As Color, right As Color) As String
        Using picture As New Bitmap(width, height)
            Using canvas = Graphics.FromImage(picture)
                canvas.Clear(left)
                Using brush As New SolidBrush(right)
                    ' Integer division gives the left colour the smaller share on odd widths: with
                    ' width 5, columns 0–1 keep the left colour and columns 2–4 get the right.
                    canvas.FillRectangle(brush, width \ 2, 0, width - width \ 2, height)
                End Using
            End Using
            ' Any path not ending in .png is saved as JPEG, whose compression can shift colours
            ' slightly.
            picture.Save(file_path, If(file_path.EndsWith(".png"), Imaging.ImageFormat.Png, Imaging.ImageFormat.Jpeg))
        End Using
        Return file_path
    End Function

    Friend Function read_image(file_path As String) As Bitmap
        Using file_stream As New FileStream(file_path, FileMode.Open, FileAccess.Read)
            Return New Bitmap(file_stream)
        End Using
    End Function
End Module
