Namespace Global.QUARITIX.Crypto
    ''' <summary>
    ''' Encrypts text with AES under a key derived from a pass, and writes the result as Base64, so
    ''' that it fits in the settings file: a random salt and IV lead the cipher text.
    ''' </summary>
    Public Class QUARITIXStringAndFileCrypto
        Private Const SaltSize As Integer = 16
        Private Const Iterations As Integer = 10000

        Public Shared Function Encrypt(ByVal text As String, ByVal pass As String) As String
            Using aes As Aes = Aes.Create()
                Dim salt(SaltSize - 1) As Byte
                Using random As RandomNumberGenerator = RandomNumberGenerator.Create()
                    random.GetBytes(salt)
                End Using
                aes.Key = New Rfc2898DeriveBytes(pass, salt, Iterations).GetBytes(32)
                aes.GenerateIV()
                Using output As New MemoryStream
                    output.Write(salt, 0, salt.Length)
                    output.Write(aes.IV, 0, aes.IV.Length)
                    Using crypto As New CryptoStream(output, aes.CreateEncryptor(), CryptoStreamMode.Write)
                        Dim plain As Byte() = Encoding.UTF8.GetBytes(text)
                        crypto.Write(plain, 0, plain.Length)
                    End Using
                    Return Convert.ToBase64String(output.ToArray())
                End Using
            End Using
        End Function

        ''' <summary>An empty stored text, as a new settings file has, is an empty password.</summary>
        Public Shared Function Decrypt(ByVal text As String, ByVal pass As String) As String
            If String.IsNullOrEmpty(text) Then Return ""
            Dim data As Byte() = Convert.FromBase64String(text)
            Using aes As Aes = Aes.Create()
                Dim salt(SaltSize - 1) As Byte
                Dim iv(aes.BlockSize \ 8 - 1) As Byte
                Array.Copy(data, salt, salt.Length)
                Array.Copy(data, salt.Length, iv, 0, iv.Length)
                aes.Key = New Rfc2898DeriveBytes(pass, salt, Iterations).GetBytes(32)
                aes.IV = iv
                Dim start As Integer = salt.Length + iv.Length
                Using decryptor As ICryptoTransform = aes.CreateDecryptor()
                    Dim plain As Byte() = decryptor.TransformFinalBlock(data, start, data.Length - start)
                    Return Encoding.UTF8.GetString(plain)
                End Using
            End Using
        End Function
    End Class
End Namespace
