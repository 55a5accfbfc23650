' Stand-in for the reservation server: decrypts what Crypto.Verschlüsseln in the program produces, and reads the settings.
Public Module Verschluesselung

    Public Function Einstellung(name As String) As String
        Return ConfigurationManager.AppSettings(name)
    End Function

    ''' <summary>
    ''' Base64 of a 16-byte IV and the AES-CBC ciphertext, key = MD5 of the passphrase. Nothing if unreadable.
    ''' </summary>
    Public Function Entschluesseln(text As String) As String
        Try
            Dim roh = Convert.FromBase64String(text)
            If roh.Length < 32 Then Return Nothing
            Using aes As New RijndaelManaged(), md5 As New MD5CryptoServiceProvider()
                aes.Key = md5.ComputeHash(Encoding.UTF8.GetBytes(Einstellung("Passphrase")))
                aes.IV = roh.Take(16).ToArray()
                Using entschluessler = aes.CreateDecryptor()
                    Return Encoding.UTF8.GetString(entschluessler.TransformFinalBlock(roh, 16, roh.Length - 16))
                End Using
            End Using
        Catch
            Return Nothing
        End Try
    End Function

    Public Function NeuesPasswort() As String
        Const zeichen = "ABCDEFGHJKLMNPQRSTUVWXYZabcdefghijkmnpqrstuvwxyz23456789"
        Dim zufall(11) As Byte
        Using rng As New RNGCryptoServiceProvider()
            rng.GetBytes(zufall)
        End Using
        Return New String(zufall.Select(Function(b) zeichen(b Mod zeichen.Length)).ToArray())
    End Function

End Module
