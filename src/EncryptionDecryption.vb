Imports System
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography


Public NotInheritable Class EncryptionDecryption
    '*****************************************************************
    '*
    '* Class Members
    '*
    '*****************************************************************
    Dim TripleDes As New TripleDESCryptoServiceProvider

    '*****************************************************************
    '*
    '* Methods
    '*
    '*****************************************************************
    Public Sub New()

        Try

            TripleDes.Key = TruncateHash("ENCRYPTION_KEY_PLACEHOLDER", TripleDes.KeySize \ 8)
            TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)

        Catch ex As System.Exception
            Throw ex
        End Try

    End Sub

    Private Function TruncateHash( _
        ByVal key As String, _
        ByVal length As Integer) As Byte()

        Try

            Dim sha1 As New SHA1CryptoServiceProvider

            ' Hash the key. 
            Dim keyBytes() As Byte = Encoding.Unicode.GetBytes(key)
            Dim hash() As Byte = sha1.ComputeHash(keyBytes)

            ' Truncate or pad the hash. 
            ReDim Preserve hash(length - 1)
            Return hash

        Catch ex As System.Exception
            Throw ex
        End Try

    End Function

    Public Function EncryptData( _
        ByVal plaintext As String) As String

        Try

            ' Convert the plaintext string to a byte array.  
            Dim plaintextBytes() As Byte = Encoding.Unicode.GetBytes(plaintext)

            ' Create the stream. 
            Dim ms As New System.IO.MemoryStream
            ' Create the encoder to write to the stream. 
            Dim encStream As New CryptoStream(ms, _
                TripleDes.CreateEncryptor(), _
                System.Security.Cryptography.CryptoStreamMode.Write)

            ' Use the crypto stream to write the byte array to the stream.
            encStream.Write(plaintextBytes, 0, plaintextBytes.Length)
            encStream.FlushFinalBlock()

            ' Convert the encrypted stream to a printable string. 
            Return Convert.ToBase64String(ms.ToArray)
        Catch ex As System.Exception
            Throw ex
        End Try

    End Function

    Public Function DecryptData(ByVal encryptedtext As String) As String

        Try
            Dim encryptedBytes() As Byte = _
                Convert.FromBase64String(encryptedtext)

            ' Create the stream. 
            Dim ms As New System.IO.MemoryStream
            ' Create the decoder to write to the stream. 
            Dim decStream As New CryptoStream(ms, _
                TripleDes.CreateDecryptor(), _
                System.Security.Cryptography.CryptoStreamMode.Write)

            ' Use the crypto stream to write the byte array to the stream.
            decStream.Write(encryptedBytes, 0, encryptedBytes.Length)
            decStream.FlushFinalBlock()

            ' Convert the plaintext stream to a string. 
            Return Encoding.Unicode.GetString(ms.ToArray)
        Catch ex As System.Exception
            Throw ex
        End Try
    End Function

End Class
