' Stand-in for the reservation server: accounts, registrations and the data sets in memory.
' Passwort (from Account) holds the plain text, as it is after decrypting.
Public Class Konto
    Inherits Account

    Public Property Email As String
    ''' <summary>True once the confirmation link has been opened.</summary>
    Public Property Bestaetigt As Boolean
    ''' <summary>False while it is only a registration; True after AccountErstellen.</summary>
    Public Property Erstellt As Boolean
End Class

Public Class Datenbestand
    Public Property WebsiteData As New WebsiteData()
    Public Property Tische As New List(Of Tische)
    Public Property Oeffnungszeiten As New List(Of Oeffnungszeiten)
    Public Property Kontaktdaten As Kontaktdaten
    Public Property Reservierungen As New List(Of Reservierungen)
End Class

Public Module Daten
    Public Basis As String
    Public ReadOnly Konten As New List(Of Konto)
    ''' <summary>One data set per account, named like the database SqlSettings derives from the subdomain.</summary>
    Public ReadOnly Bestaende As New Dictionary(Of String, Datenbestand)

    Public Function Gleich(a As String, b As String) As Boolean
        Return String.Equals(a, b, StringComparison.OrdinalIgnoreCase)
    End Function

    Public Function DatenbankName(subdomain As String) As String
        Dim einstellungen As New SqlSettings With {
            .Benutzer = SqlSettings.BenutzerArt.Windows,
            .Subdomain = subdomain.ToLowerInvariant()
        }
        Return einstellungen.Datenbank
    End Function

    Public Function Bestand(k As Konto) As Datenbestand
        Dim name = DatenbankName(k.Subdomain)
        If Not Bestaende.ContainsKey(name) Then
            Bestaende(name) = New Datenbestand()
            Console.WriteLine($"Datenbank {name} angelegt")
        End If
        Return Bestaende(name)
    End Function

    ''' <summary>
    ''' Reads the data file. Each reservation carries "Tag" (0 = today, 1 = tomorrow) and "VonUhrzeit"/"BisUhrzeit".
    ''' </summary>
    Public Sub Laden(datei As String)
        Dim wurzel = JObject.Parse(File.ReadAllText(datei, Encoding.UTF8))
        Dim heute = Date.Today
        For Each eintrag As JObject In wurzel("Konten")
            Dim k As New Konto With {
                .Email = eintrag.Value(Of String)("Email"),
                .Subdomain = eintrag.Value(Of String)("Subdomain"),
                .Passwort = eintrag.Value(Of String)("Passwort"),
                .GUID = If(eintrag.Value(Of String)("GUID"), Guid.NewGuid().ToString()),
                .Bestaetigt = True,
                .Erstellt = True
            }
            Konten.Add(k)
            Dim b = Bestand(k)
            If eintrag("WebsiteData") IsNot Nothing Then b.WebsiteData = eintrag("WebsiteData").ToObject(Of WebsiteData)()
            If eintrag("Tische") IsNot Nothing Then b.Tische = eintrag("Tische").ToObject(Of List(Of Tische))()
            If eintrag("Oeffnungszeiten") IsNot Nothing Then b.Oeffnungszeiten = eintrag("Oeffnungszeiten").ToObject(Of List(Of Oeffnungszeiten))()
            If eintrag("Kontaktdaten") IsNot Nothing Then b.Kontaktdaten = eintrag("Kontaktdaten").ToObject(Of Kontaktdaten)()
            If eintrag("Reservierungen") IsNot Nothing Then
                For Each r As JObject In eintrag("Reservierungen")
                    Dim tag = heute.AddDays(r.Value(Of Integer)("Tag"))
                    Dim reservierung = r.ToObject(Of Reservierungen)()
                    reservierung.Von = tag.Add(TimeSpan.Parse(r.Value(Of String)("VonUhrzeit")))
                    reservierung.Bis = tag.Add(TimeSpan.Parse(r.Value(Of String)("BisUhrzeit")))
                    b.Reservierungen.Add(reservierung)
                Next
            End If
        Next
    End Sub
End Module
