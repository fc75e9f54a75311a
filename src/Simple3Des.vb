Imports System.Security.Cryptography
Imports System.Text
Imports System.IO

Public NotInheritable Class Simple3Des

    Private TripleDes As New TripleDESCryptoServiceProvider

    Sub New(ByVal key As String)

        ' SHA1 yields 20 bytes, and KeySize \ 8 is 24 for the default 192-bit key, so TruncateHash
        ' pads the last 4 key bytes with zeros.
        TripleDes.Key = TruncateHash(key, TripleDes.KeySize \ 8)
        ' The IV comes from a constant input, so any instance built with the same key string can
        ' decrypt another instance's output.
        TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)

    End Sub

    Private Function TruncateHash(ByVal key As String, ByVal length As Integer) As Byte()

        Dim hash() As Byte = New SHA1CryptoServiceProvider().ComputeHash(Encoding.Unicode.GetBytes(key))
        ReDim Preserve hash(length - 1)
        Return hash

    End Function

    Public Function EncryptData(ByVal plaintext As String) As String

        ' For example, "s3cret" is 12 UTF-16 bytes, which padding brings to two 8-byte blocks, so
        ' the Base64 text has 24 characters.
        Return Convert.ToBase64String(Transform(Encoding.Unicode.GetBytes(plaintext), TripleDes.CreateEncryptor()))

    End Function

    Public Function DecryptData(ByVal encryptedtext As String) As String

        Return Encoding.Unicode.GetString(Transform(Convert.FromBase64String(encryptedtext), TripleDes.CreateDecryptor()))

    End Function

    Private Function Transform(ByVal bytes() As Byte, ByVal transformer As ICryptoTransform) As Byte()

        Dim ms As New MemoryStream
        Dim cs As New CryptoStream(ms, transformer, CryptoStreamMode.Write)
        cs.Write(bytes, 0, bytes.Length)
        ' Writes the padded last block; without it, the final partial block would never reach ms.
        cs.FlushFinalBlock()
        Return ms.ToArray

    End Function

End Class
