' Stand-in for the reservation server: start-up, loading the data file and accepting requests.
Public Module Programm

    Public Sub Main(args As String())
        Console.OutputEncoding = New UTF8Encoding(False)
        Daten.Basis = $"http://127.0.0.1:{args(0)}/"
        Daten.Laden(args(1))

        Dim listener As New HttpListener()
        listener.Prefixes.Add(Daten.Basis)
        listener.Start()
        Console.WriteLine($"Bereit auf {Daten.Basis}")
        Do
            Routen.Bearbeiten(listener.GetContext())
        Loop
    End Sub

End Module
