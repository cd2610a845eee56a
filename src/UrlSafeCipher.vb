''' <summary>
''' Encrypts text with a Rijndael BlockCipher keyed by CipherKeys.UrlKey, then swaps the Base64
''' characters "+" and "/" for "$" and "_"; UrlSafeDecrypt undoes that swap before decoding and
''' decrypting with the same key, and both methods catch every exception.
''' </summary>
Public NotInheritable Class UrlSafeCipher
    Friend Shared Function UrlSafeEncrypt(ByVal value As String) As String
        Dim result As String = String.Empty
        Dim kind As BlockCipher.CipherKind = BlockCipher.CipherKind.Rijndael
        Dim cipher As BlockCipher = New BlockCipher(kind, True)
        Try
            cipher.GetKey().SetText(CipherKeys.UrlKey)
            Dim encrypted As CipherMessage = cipher.Encrypt(New CipherMessage(value))
            value = encrypted.ToBase64()
            ' These two replacements must stay paired with the reverse swaps in UrlSafeDecrypt, or
            ' decoding fails.
            value = value.Replace("+"c, "$"c)
            value = value.Replace("/"c, "_"c)
        Catch ex As Exception
        Finally
            kind = BlockCipher.CipherKind.None
            cipher = Nothing
        End Try
        Return value
    End Function

    Friend Shared Function UrlSafeDecrypt(ByVal value As String) As String
        Dim decrypted, key As CipherMessage
        Dim cipher As BlockCipher = New BlockCipher(BlockCipher.CipherKind.Rijndael, True)
        key = New CipherMessage(CipherKeys.UrlKey)
        decrypted = Nothing
        Try
            Dim encrypted As New CipherMessage()
            ' Restore standard Base64 so SetBase64 can read it.
            value = value.Replace("$"c, "+"c)
            value = value.Replace("_"c, "/"c)
            encrypted.SetBase64(value)
            ' The key is passed as a CipherMessage here, rather than set on the cipher as
            ' UrlSafeEncrypt does.
            decrypted = cipher.Decrypt(encrypted, key)
        Catch ex As Exception
        Finally
            key = Nothing
            cipher = Nothing
        End Try
        ' A value that does not decrypt, as when it is cut short, gives back an empty text.
        Return If(decrypted Is Nothing, String.Empty, decrypted.ToText())
    End Function
End Class
