''' <summary>
''' Encrypts text on the client the way the IWeb service decrypts it: TripleDES in ECB mode with
''' PKCS7 padding, its key the MD5 hash of the key text, over UTF-8, shown as Base64.
''' </summary>
Public Class IWebEncryption
    Public Function Encryption(ByVal Data As String, ByVal Key As String) As String
        Using TripleDES As New TripleDESCryptoServiceProvider, MD5 As New MD5CryptoServiceProvider
            TripleDES.Key = MD5.ComputeHash(Encoding.UTF8.GetBytes(Key))
            TripleDES.Mode = CipherMode.ECB
            TripleDES.Padding = PaddingMode.PKCS7
            Dim DataBytes As Byte() = Encoding.UTF8.GetBytes(Data)
            Return Convert.ToBase64String(TripleDES.CreateEncryptor().TransformFinalBlock(DataBytes, 0, DataBytes.Length))
        End Using
    End Function
End Class
