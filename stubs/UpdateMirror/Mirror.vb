' Stand-in for the update mirrors that Updater asks (www.mirror.example, www.updates.example),
' which cannot be reached from here. A small HTTP server that serves the files of one folder by
' name: /download/Auto_Monitor.txt answers with that folder's Auto_Monitor.txt. Point the two
' mirror names at 127.0.0.1 (host entries) for a run; see the README.
Imports System.IO
Imports System.Net
Imports System.Threading

Public Module Mirror

    ''' <summary>mono UpdateMirror.exe FOLDER [PREFIX]; the prefix defaults to http://+:80/.</summary>
    Sub Main(ByVal args() As String)
        Dim listener As HttpListener = Start(args(0), If(args.Length > 1, args(1), "http://+:80/"))
        Console.WriteLine("Serving " & Path.GetFullPath(args(0)) & " at " & String.Join(" ", listener.Prefixes))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Starts serving the folder in the background and returns the listener.</summary>
    Public Function Start(ByVal folder As String, ByVal prefix As String) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add(prefix)
        listener.Start()
        Dim worker As New Thread(Sub() Serve(listener, folder))
        worker.IsBackground = True
        worker.Start()
        Return listener
    End Function

    Private Sub Serve(ByVal listener As HttpListener, ByVal folder As String)
        Do While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            Dim file As String = Path.Combine(folder, Path.GetFileName(Uri.UnescapeDataString(context.Request.Url.AbsolutePath)))
            With context.Response
                If IO.File.Exists(file) Then
                    Dim data() As Byte = IO.File.ReadAllBytes(file)
                    .ContentLength64 = data.Length
                    .OutputStream.Write(data, 0, data.Length)
                Else
                    .StatusCode = 404
                End If
                .Close()
            End With
        Loop
    End Sub

End Module
