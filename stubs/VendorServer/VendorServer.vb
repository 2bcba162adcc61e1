' Stand-in for the update and licence servers that Bzzt! asks, which can't be reached here.
' Usage: VendorServer.exe <port> <folder>. Listens on 127.0.0.1 at the port; serves the files of the folder by
' their URL path (/updates/bzzt/bzztversion.tag is <folder>/updates/bzzt/bzztversion.tag) and answers
' /license.php always with a refusal: the licence check stays in force.
Imports System.IO
Imports System.Net

Module VendorServer
    Sub Main(args As String())
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Serving " & Path.GetFullPath(args(1)) & " at http://127.0.0.1:" & args(0) & "/")
        While True
            Dim context As HttpListenerContext = listener.GetContext()
            Dim request_path As String = context.Request.Url.AbsolutePath
            Dim file_path As String = Path.Combine(Path.GetFullPath(args(1)), Uri.UnescapeDataString(request_path).TrimStart("/"c))
            Dim answer As Byte() = {}
            If request_path = "/license.php" Then
                answer = Text.Encoding.ASCII.GetBytes("inactive")
            ElseIf File.Exists(file_path) Then
                answer = File.ReadAllBytes(file_path)
            Else
                context.Response.StatusCode = 404
            End If
            Console.WriteLine(context.Response.StatusCode & " " & request_path)
            context.Response.OutputStream.Write(answer, 0, answer.Length)
            context.Response.Close()
        End While
    End Sub
End Module
