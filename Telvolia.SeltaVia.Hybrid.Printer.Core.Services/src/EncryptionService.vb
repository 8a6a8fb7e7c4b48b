Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encrypts text with AES. The key comes from the passphrase through PBKDF2 with a random salt
''' per call; salt, IV and cipher text travel together as one Base64 string.
''' </summary>
Public Class EncryptionService

    Private Const SALTSIZE As Integer = 16
    Private Const ITERATIONS As Integer = 10000

    Public Shared Function Encrypt(ByVal text As String, ByVal passphrase As String) As String
        Dim salt(SALTSIZE - 1) As Byte
        Using rng As RandomNumberGenerator = RandomNumberGenerator.Create()
            rng.GetBytes(salt)
        End Using

        Using cipher As Aes = CreateCipher(passphrase, salt)
            cipher.GenerateIV()
            Using ms As New MemoryStream()
                ms.Write(salt, 0, salt.Length)
                ms.Write(cipher.IV, 0, cipher.IV.Length)
                Using cs As New CryptoStream(ms, cipher.CreateEncryptor(), CryptoStreamMode.Write)
                    Dim data = Encoding.UTF8.GetBytes(text)
                    cs.Write(data, 0, data.Length)
                End Using
                Return Convert.ToBase64String(ms.ToArray())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' An empty text (a queue file just created) decrypts to itself. A wrong passphrase or
    ''' damaged text throws.
    ''' </summary>
    Public Shared Function Decrypt(ByVal text As String, ByVal passphrase As String) As String
        If String.IsNullOrEmpty(text) Then Return text

        Dim data = Convert.FromBase64String(text)
        Dim salt(SALTSIZE - 1) As Byte
        Array.Copy(data, salt, SALTSIZE)

        Using cipher As Aes = CreateCipher(passphrase, salt)
            Dim iv(cipher.BlockSize \ 8 - 1) As Byte
            Array.Copy(data, SALTSIZE, iv, 0, iv.Length)
            cipher.IV = iv
            Dim offset = SALTSIZE + iv.Length
            Using decryptor = cipher.CreateDecryptor()
                Dim plain = decryptor.TransformFinalBlock(data, offset, data.Length - offset)
                Return Encoding.UTF8.GetString(plain)
            End Using
        End Using
    End Function

    Private Shared Function CreateCipher(ByVal passphrase As String, ByVal salt As Byte()) As Aes
        Dim cipher = Aes.Create()
        Using keyBytes As New Rfc2898DeriveBytes(passphrase, salt, ITERATIONS)
            cipher.Key = keyBytes.GetBytes(32)
        End Using
        Return cipher
    End Function

End Class
