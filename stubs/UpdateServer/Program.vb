' Stand-in for TankMate's update site (http://updates.example/files/...), which can't be had here.
' It serves the files of the folder named on its command line over HTTP: the request for
' /files/NAME/download is answered with the file NAME of that folder, and with 404 where there is
' none. The program reaches it through the http_proxy setting, pointed at this server's port.
' Usage: mono UpdateServer.exe FOLDER [PORT]   (the port is 8765 when none is given)
Imports System.Net

Module Program
    Sub Main(args As String())
        Dim folder As String = args(0)
        Dim port As String = If(args.Length > 1, args(1), "8765")
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://*:" & port & "/")
        listener.Start()
        Console.WriteLine("Serving " & folder & " on port " & port)
        Do
            Dim context = listener.GetContext()
            Dim name = Uri.UnescapeDataString(context.Request.Url.AbsolutePath)
            If name.StartsWith("/files/") Then name = name.Substring("/files/".Length)
            If name.EndsWith("/download") Then name = name.Substring(0, name.Length - "/download".Length)
            Dim file = IO.Path.Combine(folder, name)
            If IO.File.Exists(file) Then
                Dim data = IO.File.ReadAllBytes(file)
                context.Response.ContentLength64 = data.Length
                context.Response.OutputStream.Write(data, 0, data.Length)
            Else
                context.Response.StatusCode = 404
            End If
            context.Response.Close()
        Loop
    End Sub
End Module
