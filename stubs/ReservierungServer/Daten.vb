' Stand-in für den Reservierungsserver: Konten, Registrierungen und die Datenbestände im Speicher.
Public Class Konto
    Private _email As String
    Private _subdomain As String
    Private _passwort As String
    Private _guid As String
    Private _bestaetigt As Boolean
    Private _erstellt As Boolean

    Public Property Email As String
        Get
            Return _email
        End Get
        Set(value As String)
            _email = value
        End Set
    End Property

    Public Property Subdomain As String
        Get
            Return _subdomain
        End Get
        Set(value As String)
            _subdomain = value
        End Set
    End Property

    ''' <summary>Das Passwort im Klartext, wie es nach dem Entschlüsseln ankommt.</summary>
    Public Property Passwort As String
        Get
            Return _passwort
        End Get
        Set(value As String)
            _passwort = value
        End Set
    End Property

    Public Property GUID As String
        Get
            Return _guid
        End Get
        Set(value As String)
            _guid = value
        End Set
    End Property

    ''' <summary>True, sobald der Bestätigungslink aufgerufen wurde.</summary>
    Public Property Bestaetigt As Boolean
        Get
            Return _bestaetigt
        End Get
        Set(value As Boolean)
            _bestaetigt = value
        End Set
    End Property

    ''' <summary>False, solange es nur eine Registrierung ist; True nach AccountErstellen.</summary>
    Public Property Erstellt As Boolean
        Get
            Return _erstellt
        End Get
        Set(value As Boolean)
            _erstellt = value
        End Set
    End Property
End Class

Public Class Datenbestand
    Private _websiteData As New WebsiteData()
    Private _tische As New List(Of Tische)
    Private _oeffnungszeiten As New List(Of Oeffnungszeiten)
    Private _kontaktdaten As Kontaktdaten
    Private _reservierungen As New List(Of Reservierungen)

    Public Property WebsiteData As WebsiteData
        Get
            Return _websiteData
        End Get
        Set(value As WebsiteData)
            _websiteData = value
        End Set
    End Property

    Public Property Tische As List(Of Tische)
        Get
            Return _tische
        End Get
        Set(value As List(Of Tische))
            _tische = value
        End Set
    End Property

    Public Property Oeffnungszeiten As List(Of Oeffnungszeiten)
        Get
            Return _oeffnungszeiten
        End Get
        Set(value As List(Of Oeffnungszeiten))
            _oeffnungszeiten = value
        End Set
    End Property

    Public Property Kontaktdaten As Kontaktdaten
        Get
            Return _kontaktdaten
        End Get
        Set(value As Kontaktdaten)
            _kontaktdaten = value
        End Set
    End Property

    Public Property Reservierungen As List(Of Reservierungen)
        Get
            Return _reservierungen
        End Get
        Set(value As List(Of Reservierungen))
            _reservierungen = value
        End Set
    End Property
End Class

Public Module Daten
    Public Basis As String
    Public ReadOnly Konten As New List(Of Konto)
    ''' <summary>Ein Bestand je Konto, benannt wie die Datenbank, die SqlSettings aus der Subdomain ableitet.</summary>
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
    ''' Liest die Datendatei. Jede Reservierung trägt "Tag" (0 = heute, 1 = morgen) und "VonUhrzeit"/"BisUhrzeit".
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
