''' <summary>
''' Unit tests for library helpers. SqlSettings names the database "or_" plus the subdomain, so
''' "demo" gives "or_demo" and Nothing gives "or_". Datenexport raises PropertyChanged only for
''' Vorname once and for Bis, so setting "Anna" a second time and setting Reservierungsdatum to
''' Date.MinValue stay silent. JsonHelfer turns blank text into a non-null object and Nothing into
''' Nothing, and a Tische keeps its seat count through a round trip.
''' </summary>
Public Class BibliothekTests

    <Fact>
    Public Sub SubdomainErgibtDatenbank()
        Dim s As New SqlSettings With {.Benutzer = SqlSettings.BenutzerArt.Windows, .Subdomain = "demo"}
        Assert.Equal("or_demo", s.Datenbank)
        s.Subdomain = Nothing
        Assert.Equal("or_", s.Datenbank)
    End Sub

    <Fact>
    Public Sub DatenexportMeldetNurAenderungen()
        Dim d As New Datenexport
        Dim gemeldet As New List(Of String)
        AddHandler d.PropertyChanged, Sub(sender, e) gemeldet.Add(e.PropertyName)
        d.Vorname = "Anna"
        d.Vorname = "Anna"
        d.Reservierungsdatum = Date.MinValue
        d.Bis = New Date(2021, 3, 12, 18, 0, 0)
        Assert.Equal({"Vorname", "Bis"}, gemeldet)
    End Sub

    <Fact>
    Public Sub JsonHelferLeereEingabeUndNothing()
        Dim leer = JsonHelfer.ZuObjekt(Of Tische)("  ")
        Assert.NotNull(leer)
        Assert.Null(JsonHelfer.ZuString(Nothing))
        Dim t = JsonHelfer.ZuObjekt(Of Tische)(JsonHelfer.ZuString(New Tische With {.Bezeichnung = "Tisch 1", .Sitzplaetze = 4}))
        Assert.Equal(4, t.Sitzplaetze)
    End Sub

End Class
