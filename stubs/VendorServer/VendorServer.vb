' Stand-in for the vendor's web server, for running and testing PhotoMove on this machine.
' It serves the two requests PhotoMove makes of it outside the registration dialog: any GET is
' answered with the newest version number given at start (the update check), and the body of any
' POST (an error report) is appended to the file given at start.
' Usage: mono VendorServer.exe <port> <newest version> <error report file>
Imports System.IO
Imports System.Net

Module VendorServer

    Sub Main(args As String())
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Vendor server stand-in on http://127.0.0.1:" & args(0) & "/, newest version " & args(1))

        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim strReply As String = args(1)
            If context.Request.HttpMethod = "POST" Then
                Using reader As New StreamReader(context.Request.InputStream, Text.Encoding.UTF8)
                    File.AppendAllText(args(2), reader.ReadToEnd() & vbLf)
                End Using
                strReply = "OK"
            End If
            Dim abytReply As Byte() = Text.Encoding.UTF8.GetBytes(strReply)
            context.Response.OutputStream.Write(abytReply, 0, abytReply.Length)
            context.Response.Close()
        Loop
    End Sub

End Module
