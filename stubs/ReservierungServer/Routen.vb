' Stand-in for the reservation server: the routes under /api/ and the confirmation link.
Public Module Routen
    Private ReadOnly ClientTokens As New HashSet(Of String)
    Private ReadOnly KontoTokens As New Dictionary(Of String, Konto)
    Private Const TextTyp = "text/plain; charset=utf-8"

    Public Sub Bearbeiten(ctx As HttpListenerContext)
        Dim body As String
        Using leser As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
            body = leser.ReadToEnd()
        End Using
        Dim teile = ctx.Request.Url.AbsolutePath.Trim("/"c).Split("/"c).Select(Function(t) Uri.UnescapeDataString(t)).ToArray()
        Dim token = ctx.Request.Headers("Authorization")
        If token IsNot Nothing AndAlso token.StartsWith("Bearer ", StringComparison.OrdinalIgnoreCase) Then
            token = token.Substring(7).Trim()
        Else
            token = Nothing
        End If
        Dim a = Verteilen(ctx.Request.HttpMethod.ToUpperInvariant(), teile, body, token)
        Console.WriteLine($"{ctx.Request.HttpMethod} {ctx.Request.Url.AbsolutePath} -> {a.Item1}")
        Dim bytes = Encoding.UTF8.GetBytes(If(a.Item2, ""))
        ctx.Response.StatusCode = a.Item1
        ctx.Response.ContentType = a.Item3
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.Close()
    End Sub

    Private Function Verteilen(methode As String, t As String(), body As String, token As String) As Tuple(Of Integer, String, String)
        If methode = "GET" AndAlso t.Length = 2 AndAlso Gleich(t(0), "bestaetigen") Then Return Bestaetigen(t(1))
        If t.Length = 2 AndAlso Gleich(t(0), "api") AndAlso Gleich(t(1), "auth") AndAlso methode = "POST" Then Return Auth(body)
        If t.Length < 3 OrElse Not Gleich(t(0), "api") OrElse Not Gleich(t(1), "windows") Then Return Text(404, "Unbekannte Adresse.")
        Dim route = methode & " " & t(2).ToLowerInvariant()
        Dim rest = t.Skip(3).ToArray()
        Select Case route
            Case "POST login"
                Return Login(body)
            Case "POST resetpassword"
                Return PasswortZuruecksetzen(body)
            Case "GET verfuegbar", "POST unbestaetigtenaccountloeschen", "POST neueraccount"
                If token Is Nothing OrElse Not ClientTokens.Contains(token) Then Return Verweigert()
                Return ClientRoute(route, rest, body)
            Case "POST accounterstellen", "POST tische", "POST oeffnungszeiten", "POST websitedata", "GET websitedata",
                 "POST kontaktdaten", "POST changepassword", "GET geturl", "POST reservierungenheute",
                 "POST vorortbestaetigen", "POST datenerscheinenkorrekt", "POST reservierungloeschen"
                Dim k As Konto = Nothing
                If token Is Nothing OrElse Not KontoTokens.TryGetValue(token, k) OrElse Not Konten.Contains(k) Then Return Verweigert()
                If route = "POST accounterstellen" Then Return AccountErstellen(k, body)
                If Not k.Erstellt Then Return Verweigert()
                Return KontoRoute(route, k, rest, body)
        End Select
        Return Text(404, "Unbekannte Adresse.")
    End Function

    Private Function Auth(body As String) As Tuple(Of Integer, String, String)
        Dim m = Lesen(Of AuthModel)(body)
        Dim passwort = Entschluesseln(m.Passwort)
        If passwort Is Nothing Then Return Verweigert()
        Dim token = Guid.NewGuid().ToString("N")
        If m.Type = AuthModel.LoginType.Windows Then
            If m.Name = Einstellung("ClientBenutzer") AndAlso passwort = Einstellung("ClientPasswort") Then
                ClientTokens.Add(token)
                Return TokenAntwort(token)
            End If
        ElseIf m.Type = AuthModel.LoginType.Token Then
            Dim k = Konten.FirstOrDefault(Function(x) Gleich(x.Subdomain, m.Name) AndAlso x.Passwort = passwort)
            If k IsNot Nothing Then
                KontoTokens(token) = k
                Return TokenAntwort(token)
            End If
        End If
        Return Verweigert()
    End Function

    Private Function Login(body As String) As Tuple(Of Integer, String, String)
        Dim n = Lesen(Of NeueAnmeldung)(body)
        Dim passwort = Entschluesseln(n.PasswortHash)
        If passwort Is Nothing Then Return Verweigert()
        Dim k = Konten.FirstOrDefault(Function(x) x.Erstellt AndAlso Gleich(x.Email, n.Email) AndAlso Gleich(x.Subdomain, n.Subdomain) AndAlso x.Passwort = passwort)
        If k Is Nothing Then Return Verweigert()
        Dim token = Guid.NewGuid().ToString("N")
        KontoTokens(token) = k
        Return TokenAntwort(token)
    End Function

    Private Function PasswortZuruecksetzen(body As String) As Tuple(Of Integer, String, String)
        Dim n = Lesen(Of NeueAnmeldung)(body)
        Dim k = Konten.FirstOrDefault(Function(x) x.Erstellt AndAlso Gleich(x.Email, n.Email) AndAlso Gleich(x.Subdomain, n.Subdomain))
        If k Is Nothing Then Return Text(400, "E-Mail-Adresse und Subdomain gehören zu keinem gemeinsamen Konto.")
        k.Passwort = NeuesPasswort()
        Console.WriteLine($"MAIL an {k.Email}: Ihr neues Passwort: {k.Passwort}")
        Return Text(200, "Ein neues Passwort wurde per E-Mail verschickt.")
    End Function

    Private Function Bestaetigen(guid As String) As Tuple(Of Integer, String, String)
        Dim k = Konten.FirstOrDefault(Function(x) Gleich(x.GUID, guid))
        If k Is Nothing Then Return Text(404, "Dieser Bestätigungslink ist ungültig.")
        k.Bestaetigt = True
        Return Text(200, $"Die E-Mail-Adresse {k.Email} ist bestätigt. Sie können die Einrichtung im Programm abschließen.")
    End Function

    Private Function ClientRoute(route As String, rest As String(), body As String) As Tuple(Of Integer, String, String)
        Select Case route
            Case "GET verfuegbar"
                If rest.Length <> 2 Then Return Text(404, "Unbekannte Adresse.")
                Dim meldung = Vergeben(rest(0), rest(1))
                If meldung IsNot Nothing Then Return Text(409, meldung)
                Return Text(200, "E-Mail-Adresse und Subdomain sind frei.")
            Case "POST unbestaetigtenaccountloeschen"
                Dim a = Lesen(Of Account)(body)
                Dim k = Konten.FirstOrDefault(Function(x) Not x.Erstellt AndAlso Gleich(x.GUID, a.GUID))
                If k Is Nothing Then Return Text(404, "Keine unbestätigte Registrierung mit dieser GUID.")
                Konten.Remove(k)
                Return Text(200, "Registrierung gelöscht.")
            Case Else
                Dim n = Lesen(Of NeueAnmeldung)(body)
                Dim meldung = Vergeben(n.Email, n.Subdomain)
                If meldung IsNot Nothing Then Return Text(409, meldung)
                Dim k As New Konto With {.Email = n.Email, .Subdomain = n.Subdomain, .Passwort = Entschluesseln(n.PasswortHash), .GUID = Guid.NewGuid().ToString()}
                Konten.Add(k)
                Console.WriteLine($"MAIL an {k.Email}: Bitte bestätigen: {Basis}bestaetigen/{k.GUID}")
                Return Text(200, k.GUID)
        End Select
    End Function

    Private Function Vergeben(email As String, subdomain As String) As String
        Dim mail = Konten.Any(Function(x) Gleich(x.Email, email))
        Dim sub_ = Konten.Any(Function(x) Gleich(x.Subdomain, subdomain))
        If mail AndAlso sub_ Then Return $"Die E-Mail-Adresse '{email}' und die Subdomain '{subdomain}' sind bereits vergeben."
        If mail Then Return $"Die E-Mail-Adresse '{email}' ist bereits vergeben."
        If sub_ Then Return $"Die Subdomain '{subdomain}' ist bereits vergeben."
        Return Nothing
    End Function

    Private Function AccountErstellen(k As Konto, body As String) As Tuple(Of Integer, String, String)
        Dim a = Lesen(Of Account)(body)
        If Not Gleich(a.GUID, k.GUID) OrElse Not Gleich(a.Subdomain, k.Subdomain) Then Return Text(400, "GUID und Subdomain passen nicht zur Anmeldung.")
        If Not k.Bestaetigt Then Return Text(401, "Die E-Mail-Adresse ist noch nicht bestätigt.")
        If Not k.Erstellt Then
            k.Erstellt = True
            Bestand(k)
        End If
        Return Text(200, "Konto erstellt.")
    End Function

    Private Function KontoRoute(route As String, k As Konto, rest As String(), body As String) As Tuple(Of Integer, String, String)
        Dim b = Bestand(k)
        Select Case route
            Case "POST tische"
                b.Tische = Lesen(Of List(Of Tische))(body)
                Return Text(200, "Tische gespeichert.")
            Case "POST oeffnungszeiten"
                Dim liste = Lesen(Of List(Of Oeffnungszeiten))(body)
                b.Oeffnungszeiten.AddRange(liste)
                For Each z In liste
                    Console.WriteLine($"Öffnungszeit gespeichert: Tag {z.Tag} {z.Von:HH:mm}-{z.Bis:HH:mm} gültig ab {z.GueltigAb:yyyy-MM-dd}")
                Next
                Return Text(200, "Öffnungszeiten gespeichert.")
            Case "POST websitedata"
                b.WebsiteData = Lesen(Of WebsiteData)(body)
                Return Text(200, "Websitedaten gespeichert.")
            Case "GET websitedata"
                b.WebsiteData.Tische = b.Tische
                Return Json(b.WebsiteData)
            Case "POST kontaktdaten"
                If rest.Length <> 1 Then Return Text(404, "Unbekannte Adresse.")
                Dim ziel = Konten.FirstOrDefault(Function(x) Gleich(x.GUID, rest(0)))
                If ziel Is Nothing Then Return Text(404, "Kein Konto mit dieser GUID.")
                If ziel IsNot k Then Return Verweigert()
                b.Kontaktdaten = Lesen(Of Kontaktdaten)(body)
                Return Text(200, "Kontaktdaten gespeichert.")
            Case "POST changepassword"
                Dim c = Lesen(Of ChangePassword)(body)
                Dim alt = Entschluesseln(c.OldPassword)
                Dim neu = Entschluesseln(c.NewPassword)
                Dim neu2 = Entschluesseln(c.NewPassword2)
                If alt <> k.Passwort OrElse neu <> neu2 Then Return Text(400, "Das Passwort wurde nicht geändert.")
                k.Passwort = neu
                Return Text(200, "Das Passwort wurde geändert.")
            Case "GET geturl"
                Return Text(200, $"https://www.{k.Subdomain.ToLowerInvariant()}.tischbuchung.example")
            Case "POST reservierungenheute"
                Dim suche = Lesen(Of ReservierungSuche)(body)
                Return Json(b.Reservierungen.Where(Function(r) r.Von.Date = suche.Datum.Date).OrderBy(Function(r) r.Von).ToList())
            Case Else
                Dim r = Lesen(Of Reservierungen)(body)
                Dim ziel = b.Reservierungen.FirstOrDefault(Function(x) x.Id = r.Id)
                If ziel Is Nothing Then Return Text(404, "Reservierung nicht gefunden.")
                If route = "POST vorortbestaetigen" Then
                    ziel.VorOrtBestaetigt = True
                ElseIf route = "POST datenerscheinenkorrekt" Then
                    ziel.DatenErscheinenKorrekt = True
                Else
                    b.Reservierungen.Remove(ziel)
                    Return Text(200, "Reservierung gelöscht.")
                End If
                Return Text(200, "Reservierung aktualisiert.")
        End Select
    End Function

    Private Function Lesen(Of T As Class)(body As String) As T
        Return JsonConvert.DeserializeObject(Of T)(body)
    End Function

    Private Function Text(status As Integer, inhalt As String) As Tuple(Of Integer, String, String)
        Return Tuple.Create(status, inhalt, TextTyp)
    End Function

    Private Function Json(objekt As Object) As Tuple(Of Integer, String, String)
        Return Tuple.Create(200, JsonConvert.SerializeObject(objekt), "application/json; charset=utf-8")
    End Function

    Private Function Verweigert() As Tuple(Of Integer, String, String)
        Return Text(401, "Nicht berechtigt.")
    End Function

    Private Function TokenAntwort(token As String) As Tuple(Of Integer, String, String)
        Return Json(New JObject(New JProperty("token", token)))
    End Function
End Module
