' Stand-in für den Reservierungsserver: Start, Laden der Datendatei und Annahme der Anfragen.
Public Module Programm

    Public Sub Main(args As String())
        Console.OutputEncoding = New UTF8Encoding(False)
        Dim port As Integer
        If args.Length < 2 OrElse Not Integer.TryParse(args(0), port) Then
            Console.Error.WriteLine("Aufruf: mono ReservierungServer.exe <port> <datendatei>")
            Environment.Exit(2)
        End If
        Daten.Basis = $"http://127.0.0.1:{port}/"
        Daten.Laden(args(1))

        Dim listener As New HttpListener()
        listener.Prefixes.Add(Daten.Basis)
        listener.Start()
        Console.WriteLine($"Bereit auf {Daten.Basis}")
        Do
            Dim ctx = listener.GetContext()
            Try
                Routen.Bearbeiten(ctx)
            Catch ex As Exception
                Console.Error.WriteLine(ex.ToString())
                Try
                    ctx.Response.StatusCode = 500
                    ctx.Response.Close()
                Catch
                End Try
            End Try
        Loop
    End Sub

End Module
