Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The keys of the program's own ciphers.
''' </summary>
Friend NotInheritable Class CipherKeys

    ''' <summary>The key text of UrlSafeCipher, which keeps the activation values in the registry.</summary>
    Friend Const UrlKey As String = "ScoopTheWeb.UrlSafeCipher.Registry"

End Class

''' <summary>
''' The bytes a cipher reads or writes, set and read as UTF-8 text or as Base64.
''' </summary>
Friend NotInheritable Class CipherMessage

    Friend Bytes As Byte() = New Byte() {}

    Public Sub New()
    End Sub

    Public Sub New(ByVal text As String)
        SetText(text)
    End Sub

    Friend Sub SetText(ByVal text As String)
        Bytes = Encoding.UTF8.GetBytes(text)
    End Sub

    Friend Function ToText() As String
        Return Encoding.UTF8.GetString(Bytes)
    End Function

    Friend Function ToBase64() As String
        Return Convert.ToBase64String(Bytes)
    End Function

    Friend Sub SetBase64(ByVal text As String)
        Bytes = Convert.FromBase64String(text)
    End Sub

End Class

''' <summary>
''' A symmetric block cipher keyed by the text of a CipherMessage. The key and the IV are hashes of
''' that text, so a text always encrypts to the same bytes under the same key.
''' </summary>
Friend NotInheritable Class BlockCipher

    Friend Enum CipherKind
        None
        Rijndael
    End Enum

    Private ReadOnly _kind As CipherKind
    Private ReadOnly _padded As Boolean
    Private ReadOnly _key As New CipherMessage()

    ''' <summary>
    ''' padded: True pads the last block as PKCS #7, so any text decrypts back whole; False pads with
    ''' zeros.
    ''' </summary>
    Public Sub New(ByVal kind As CipherKind, ByVal padded As Boolean)
        _kind = kind
        _padded = padded
    End Sub

    ''' <summary>The key Encrypt uses; set its text before encrypting.</summary>
    Friend Function GetKey() As CipherMessage
        Return _key
    End Function

    Friend Function Encrypt(ByVal message As CipherMessage) As CipherMessage
        Return Transform(message, _key, True)
    End Function

    Friend Function Decrypt(ByVal message As CipherMessage, ByVal key As CipherMessage) As CipherMessage
        Return Transform(message, key, False)
    End Function

    Private Function Transform(ByVal message As CipherMessage, ByVal key As CipherMessage, ByVal encrypting As Boolean) As CipherMessage
        Dim result As New CipherMessage()
        If _kind = CipherKind.None Then
            result.Bytes = CType(message.Bytes.Clone(), Byte())
            Return result
        End If
        Using algorithm As New RijndaelManaged(), sha As SHA256 = SHA256.Create(), md5 As MD5 = MD5.Create()
            algorithm.Key = sha.ComputeHash(key.Bytes)
            algorithm.IV = md5.ComputeHash(key.Bytes)
            algorithm.Padding = If(_padded, PaddingMode.PKCS7, PaddingMode.Zeros)
            Dim transformer As ICryptoTransform = If(encrypting, algorithm.CreateEncryptor(), algorithm.CreateDecryptor())
            Using transformer
                result.Bytes = transformer.TransformFinalBlock(message.Bytes, 0, message.Bytes.Length)
            End Using
        End Using
        Return result
    End Function

End Class
