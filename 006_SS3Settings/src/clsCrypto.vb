Imports System.Security.Cryptography

''' <summary>
''' AES-128 for the settings the kiosk stores: the key is the MD5 hash of the pass phrase, a random
''' IV goes before the cipher text, and the whole is Base64 text.
''' </summary>
Public Class clsCrypto

    Public Function EncryptString128Bit(ByVal sPlainText As String, ByVal sKey As String) As String
        Using oAes As Aes = MakeAes(sKey)
            oAes.GenerateIV()
            Dim bPlain() As Byte = System.Text.Encoding.UTF8.GetBytes(sPlainText)
            Dim bCipher() As Byte = oAes.CreateEncryptor().TransformFinalBlock(bPlain, 0, bPlain.Length)
            Return Convert.ToBase64String(oAes.IV.Concat(bCipher).ToArray())
        End Using
    End Function

    ''' <summary>Text that is not cipher text of this key gives "#ERROR" and the reason.</summary>
    Public Function DecryptString128Bit(ByVal sCipherText As String, ByVal sKey As String) As String
        Try
            Dim bAll() As Byte = Convert.FromBase64String(sCipherText)
            Using oAes As Aes = MakeAes(sKey)
                oAes.IV = bAll.Take(16).ToArray()
                Return System.Text.Encoding.UTF8.GetString(oAes.CreateDecryptor().TransformFinalBlock(bAll, 16, bAll.Length - 16))
            End Using
        Catch ex As Exception
            Return "#ERROR " & ex.Message
        End Try
    End Function

    Private Function MakeAes(ByVal sKey As String) As Aes
        Dim oAes As Aes = Aes.Create()
        oAes.KeySize = 128
        Using oHash As MD5 = MD5.Create()
            oAes.Key = oHash.ComputeHash(System.Text.Encoding.UTF8.GetBytes(sKey))
        End Using
        Return oAes
    End Function
End Class
