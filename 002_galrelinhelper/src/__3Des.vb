''' <summary>
''' TripleDES string cipher: the key text is hashed with MD5 into a 16-byte key; text in, Base64 text out.
''' </summary>
Public Class __3Des
    Private ReadOnly _key As Byte()

    Public Sub New(key As String)
        Using md5 As New Security.Cryptography.MD5CryptoServiceProvider()
            _key = md5.ComputeHash(System.Text.Encoding.UTF8.GetBytes(key))
        End Using
    End Sub

    Private Function Provider() As Security.Cryptography.TripleDESCryptoServiceProvider
        Return New Security.Cryptography.TripleDESCryptoServiceProvider() With {.Key = _key, .Mode = Security.Cryptography.CipherMode.ECB, .Padding = Security.Cryptography.PaddingMode.PKCS7}
    End Function

    Public Function Encrypt(text As String) As String
        Dim data = System.Text.Encoding.UTF8.GetBytes(If(text, ""))
        Using des = Provider()
            Return Convert.ToBase64String(des.CreateEncryptor().TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function

    Public Function Decrypt(text As String) As String
        Dim data = Convert.FromBase64String(If(text, ""))
        Using des = Provider()
            Return System.Text.Encoding.UTF8.GetString(des.CreateDecryptor().TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function
End Class
