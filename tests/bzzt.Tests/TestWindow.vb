Imports System.IO

' Opens the program's window as the program does, with its settings and files kept in a folder of the test's own.
Module TestWindow
    Friend ReadOnly test_home As String = Path.Combine(Path.GetTempPath(), "bzzt-tests-" & Guid.NewGuid().ToString("N"))

    Friend Function settings_path() As String
        Return Path.Combine(test_home, "CalleMex", "Bzzt", "bzzt_settings.conf")
    End Function

    Friend Function open_window(ParamArray settings As String()) As bzzt.UI
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", test_home)
        Environment.SetEnvironmentVariable("HOME", test_home)
        Directory.CreateDirectory(Path.GetDirectoryName(settings_path()))
        File.WriteAllLines(settings_path(), settings.Concat({"CheckForUpdate:False"}))
        Dim window As New bzzt.UI
        window.ApplicationDirectory = Path.GetDirectoryName(GetType(TestWindow).Assembly.Location)
        window.Show()
        Application.DoEvents()
        Return window
    End Function

    Friend Sub click(target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub
End Module
