Imports System.Net
Imports System.Text

''' <summary>
''' Stand-in for the activation (licence) server, which cannot be had here. It listens on this
''' machine and refuses every request: 403 with the body REFUSED. It activates nothing.
''' Usage: mono LicenceServer.exe [prefix], the prefix being http://localhost:8731/ unless given.
''' </summary>
Module Program

    Sub Main(ByVal args() As String)
        Dim listener As New HttpListener()
        listener.Prefixes.Add(If(args.Length > 0, args(0), "http://localhost:8731/"))
        listener.Start()
        Console.WriteLine("Licence server stand-in refusing every request on " & listener.Prefixes.First())
        While True
            Dim context As HttpListenerContext = listener.GetContext()
            Dim body() As Byte = Encoding.UTF8.GetBytes("REFUSED")
            context.Response.StatusCode = 403
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        End While
    End Sub

End Module
