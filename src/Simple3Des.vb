Imports System.Security.Cryptography

''' <summary>
''' Triple DES encryption of the stored passwords. The key and the IV are taken from the SHA1
''' hash of the key text, and the cipher text is kept as Base64.
''' </summary>
Public NotInheritable Class Simple3Des
    Private ReadOnly TripleDes As New TripleDESCryptoServiceProvider

    Public Sub New(key As String)
        TripleDes.Key = TruncateHash(key, TripleDes.KeySize \ 8)
        TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)
    End Sub

    Private Shared Function TruncateHash(key As String, length As Integer) As Byte()
        Dim hash() As Byte = New SHA1CryptoServiceProvider().ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
        ReDim Preserve hash(length - 1)
        Return hash
    End Function

    Public Function EncryptData(plaintext As String) As String
        Dim plaintextBytes() As Byte = System.Text.Encoding.Unicode.GetBytes(plaintext)
        Return Convert.ToBase64String(TripleDes.CreateEncryptor().TransformFinalBlock(plaintextBytes, 0, plaintextBytes.Length))
    End Function

    ''' <summary>
    ''' A value that is not Base64, or was not encrypted with this key, throws
    ''' CryptographicException.
    ''' </summary>
    Public Function DecryptData(encryptedtext As String) As String
        Dim encryptedBytes() As Byte
        Try
            encryptedBytes = Convert.FromBase64String(encryptedtext)
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentNullException
            Throw New CryptographicException("The stored value is not an encrypted password.", ex)
        End Try
        Return System.Text.Encoding.Unicode.GetString(TripleDes.CreateDecryptor().TransformFinalBlock(encryptedBytes, 0, encryptedBytes.Length))
    End Function
End Class
