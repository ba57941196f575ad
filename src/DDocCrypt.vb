Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace DDocCrypt

    ''' <summary>
    ''' AES (256-bit key, CBC) over UTF-8 text with Base64 on the outside. Key and IV are derived
    ''' from the key text alone, so the same text and key always give the same Base64: lic.data and
    ''' the demo-logo check compare encrypted values.
    ''' </summary>
    Public Class AESCrypter

        Private Shared Function NewAes(key As String) As Aes
            Dim keyBytes As Byte() = Encoding.UTF8.GetBytes(If(key, ""))
            Dim engine As Aes = Aes.Create()
            Using sha As SHA256 = SHA256.Create()
                engine.Key = sha.ComputeHash(keyBytes)
            End Using
            Using md5Hash As MD5 = MD5.Create()
                engine.IV = md5Hash.ComputeHash(keyBytes)
            End Using
            Return engine
        End Function

        Public Shared Function AES_Encrypt(input As String, key As String) As String
            Using engine As Aes = NewAes(key), encryptor As ICryptoTransform = engine.CreateEncryptor()
                Dim plain As Byte() = Encoding.UTF8.GetBytes(If(input, ""))
                Return Convert.ToBase64String(encryptor.TransformFinalBlock(plain, 0, plain.Length))
            End Using
        End Function

        ''' <summary>
        ''' What cannot be decrypted (empty text, no Base64, a wrong key) gives the text of a new Guid,
        ''' a value that differs at every call, so that no typed text can match it.
        ''' </summary>
        Public Shared Function AES_Decrypt(input As String, key As String) As String
            Try
                Dim cipher As Byte() = Convert.FromBase64String(input)
                Using engine As Aes = NewAes(key), decryptor As ICryptoTransform = engine.CreateDecryptor()
                    Return Encoding.UTF8.GetString(decryptor.TransformFinalBlock(cipher, 0, cipher.Length))
                End Using
            Catch ex As Exception
                Return Guid.NewGuid.ToString
            End Try
        End Function

    End Class

End Namespace
