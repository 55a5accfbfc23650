' Encrypts a string with Rijndael in its default mode, keyed by a hash of a fixed passphrase and a
' fresh random IV per call, and returns the IV followed by the ciphertext as Base64.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Class Crypto
    Private Shared Passwort As String = "<ENCRYPTION_PASSPHRASE>"

    Public Shared Function Verschlüsseln(ByVal text As String) As String
        Dim str_result As String
        Using crypto As RijndaelManaged = New RijndaelManaged()
            Using hash As MD5CryptoServiceProvider = New MD5CryptoServiceProvider()
                ' MD5 yields 16 bytes, so the key is 128 bits.
                Dim md5 As Byte() = hash.ComputeHash(Encoding.UTF8.GetBytes(Passwort))
                hash.Clear()
                crypto.Key = md5
                crypto.GenerateIV()
                Dim IV As Byte() = crypto.IV
                Dim toEncrypt As Byte() = Encoding.UTF8.GetBytes(text)

                Using stream = New MemoryStream()
                    ' The IV is written first, unencrypted: a 5-byte text gives 16 IV bytes plus
                    ' one padded 16-byte block, 44 Base64 characters.
                    stream.Write(IV, 0, IV.Length)

                    Using cs As CryptoStream = New CryptoStream(stream, crypto.CreateEncryptor(), CryptoStreamMode.Write)
                        cs.Write(toEncrypt, 0, toEncrypt.Length)
                        cs.FlushFinalBlock()
                    End Using

                    str_result = Convert.ToBase64String(stream.ToArray())
                End Using
            End Using
        End Using
        Return str_result
    End Function
End Class
