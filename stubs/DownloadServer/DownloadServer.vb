' Stand-in for the download site www.studys-downloads.example, which can't be reached from here.
' Serves under /uploads/ the files of the folder given as first argument, on the port given as
' second argument, and answers 404 for a file that folder lacks. The installer reaches it through
' the proxy setting http_proxy=http://127.0.0.1:<port>, so its requests keep the site's address.
Public Module DownloadServer

    Public Sub Main(args As String())
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://*:" + args(1) + "/")
        listener.Start()
        Console.WriteLine("Serving " + args(0) + " under /uploads/ on port " + args(1))
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim chemin As String = context.Request.Url.AbsolutePath
            Dim fichier As String = Path.Combine(args(0), Path.GetFileName(chemin))
            If chemin.StartsWith("/uploads/") AndAlso File.Exists(fichier) Then
                Dim contenu As Byte() = File.ReadAllBytes(fichier)
                context.Response.ContentLength64 = contenu.Length
                context.Response.OutputStream.Write(contenu, 0, contenu.Length)
            Else
                context.Response.StatusCode = 404
            End If
            context.Response.Close()
        Loop
    End Sub
End Module
