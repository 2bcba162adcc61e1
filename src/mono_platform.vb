Imports System.Runtime.InteropServices

' What the program needs to run on Mono.
Partial Class UI
    <DllImport("libdl.so.2")>
    Private Shared Function dlopen(file_name As String, flags As Integer) As IntPtr
    End Function

    Public Sub New()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ' Mono opens native libraries into the global scope, where the GLib and Fontconfig built into Magick.NET's
        ' native library clash with the system's that Windows Forms (libgdiplus) has loaded: the first image would
        ' abort the program. Opened beforehand with RTLD_DEEPBIND, the native library keeps to its own copies.
        Dim native_library As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ImageMagick.MagickImage).Assembly.Location), "libMagick.Native-Q8-" & RuntimeInformation.ProcessArchitecture.ToString.ToLower & ".dll.so")
        If Environment.OSVersion.Platform = PlatformID.Unix AndAlso IO.File.Exists(native_library) Then dlopen(native_library, 2 Or 8) ' RTLD_NOW Or RTLD_DEEPBIND
    End Sub

    ' Mono's Process.Start hands no web address to the browser: xdg-open does.
    Private Sub open_in_browser(url As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", url)
        Else
            Process.Start(url)
        End If
    End Sub
End Class
