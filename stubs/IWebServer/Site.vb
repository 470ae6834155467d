''' <summary>
''' Stand-in for the web site behind the IWeb web services: its portals, users, version and
''' encryption key come from site.xml beside the program and change in memory only.
''' </summary>
Public Module Site
    Public Data As XDocument

    Public Sub Load(ByVal Path As String)
        Data = XDocument.Load(Path)
    End Sub

    Public ReadOnly Property Version() As String
        Get
            Return Data.Root.@version
        End Get
    End Property

    Public Function Portal(ByVal PortalID As Integer) As XElement
        Return Data.Root.<portal>.FirstOrDefault(Function(p) p.@id = PortalID.ToString())
    End Function

    Public Function Users(ByVal PortalID As Integer) As IEnumerable(Of XElement)
        Return Data.Root.<portal>.Where(Function(p) p.@id = PortalID.ToString()).<user>
    End Function

    ''' <summary>
    ''' The portal's user with that name and password, or Nothing. An encrypted password is
    ''' URL-encoded cipher text of the site's own key.
    ''' </summary>
    Public Function Authenticate(ByVal PortalID As Integer, ByVal Username As String, ByVal Password As String, ByVal Encrypted As Boolean) As XElement
        If Encrypted Then
            Try
                Password = Crypt(WebUtility.UrlDecode(Password), Data.Root.@key, False)
            Catch ex As Exception
                Return Nothing
            End Try
        End If
        SyncLock Data
            Return Users(PortalID).FirstOrDefault(Function(u) u.@username = Username AndAlso u.@password = Password)
        End SyncLock
    End Function

    ''' <summary>
    ''' Every portal as "id,name,id,name...".
    ''' </summary>
    Public Function PortalsOnServer() As String
        Return String.Join(",", Data.Root.<portal>.Select(Function(p) p.@id & "," & p.@name))
    End Function

    Public Function EncryptData(ByVal UnEncryptedData As String, ByVal Key As String) As String
        Return WebUtility.UrlEncode(Crypt(UnEncryptedData, Key, True))
    End Function

    Public Function UnEncryptData(ByVal EncryptedData As String, ByVal Key As String) As String
        Return WebUtility.UrlEncode(Crypt(WebUtility.UrlDecode(EncryptedData), Key, False))
    End Function

    ''' <summary>
    ''' TripleDES, its key the MD5 hash of the key text, ECB, PKCS7, over UTF-8, as Base64.
    ''' </summary>
    Private Function Crypt(ByVal Text As String, ByVal Key As String, ByVal Encrypt As Boolean) As String
        Using TripleDES As New TripleDESCryptoServiceProvider, MD5 As New MD5CryptoServiceProvider
            TripleDES.Key = MD5.ComputeHash(Encoding.UTF8.GetBytes(Key))
            TripleDES.Mode = CipherMode.ECB
            TripleDES.Padding = PaddingMode.PKCS7
            If Encrypt Then
                Dim Plain As Byte() = Encoding.UTF8.GetBytes(Text)
                Return Convert.ToBase64String(TripleDES.CreateEncryptor().TransformFinalBlock(Plain, 0, Plain.Length))
            End If
            Dim Cipher As Byte() = Convert.FromBase64String(Text)
            Return Encoding.UTF8.GetString(TripleDES.CreateDecryptor().TransformFinalBlock(Cipher, 0, Cipher.Length))
        End Using
    End Function
End Module
