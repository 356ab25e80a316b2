''' <summary>
''' Both methods must use the same IV bytes and the same key rule, or text encrypted by one cannot
''' be read back by the other. The 32-character key gives a 32-byte, 256-bit Rijndael key.
''' </summary>
Public Class Encryption

    Private Shared Function pStripNullCharacters(ByVal Value As String) As String
        Dim intPosition As Integer
        Dim strValue As String

        ' ** Input:  String of characters.
        ' ** Output: The input string with any null characters trimmed
        ' **         from the right end.

        intPosition = 1

        strValue = Value

        Do While intPosition > 0

            intPosition = InStr(intPosition, Value, vbNullChar)

            If intPosition > 0 Then

                strValue = Left(strValue, intPosition - 1) & _
                    Right(strValue, Len(strValue) - intPosition)

            End If

            If intPosition > strValue.Length Then

                Exit Do

            End If

        Loop

        pStripNullCharacters = strValue

    End Function

    Public Shared Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String
        Dim bytValue() As Byte
        Dim bytKey() As Byte
        Dim bytEncoded() As Byte
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim lnKeyLength As Integer
        Dim lnPaddingLength As Integer
        Dim csEncrypted As System.Security.Cryptography.CryptoStream
        Dim msValue As System.IO.MemoryStream
        Dim rjEncrypt As System.Security.Cryptography.RijndaelManaged

        ' ********************************************************************
        '
        '  Encrypt the String using the Rijndael Encryption Algorithm
        '
        '  Parameters:  vstrTextToBeEncrypted (String to be encrypted)
        '               vstrEncryptionKey     (Password String, maximum 32
        '                                      characters, anything longer
        '                                      will be truncated to the
        '                                      first 32 characters.)
        '
        '   Returns:    Encrypted String (Base-64-Encoded)

        ' Remove any nulls from the value to be encrypted (nulls do not
        '   translate to ASCII)
        msValue = New System.IO.MemoryStream
        vstrTextToBeEncrypted = pStripNullCharacters(vstrTextToBeEncrypted)
        ' ASCII turns any character above 127 into "?", so such text does not come back unchanged.
        bytValue = System.Text.Encoding.ASCII.GetBytes(vstrTextToBeEncrypted.ToCharArray)

        ' ** Set up password key.

        lnKeyLength = Len(vstrEncryptionKey)

        ' After this step the key is always exactly 32 characters. For example, a 20-character key
        ' gets 12 "X" characters added, and a 40-character key keeps its first 32.
        If lnKeyLength >= 32 Then

            ' ** Too long, so truncate.

            vstrEncryptionKey = Left(vstrEncryptionKey, 32)

        Else

            ' ** Too short, so pad with "X" characters.

            lnKeyLength = Len(vstrEncryptionKey)
            lnPaddingLength = 32 - lnKeyLength
            vstrEncryptionKey = vstrEncryptionKey & StrDup(lnPaddingLength, "X")

        End If

        bytKey = System.Text.Encoding.ASCII.GetBytes(vstrEncryptionKey.ToCharArray)

        ' ** Create encryption stream.
        rjEncrypt = New System.Security.Cryptography.RijndaelManaged
        Try
            csEncrypted = New System.Security.Cryptography.CryptoStream(msValue, rjEncrypt.CreateEncryptor(bytKey, bytIV), System.Security.Cryptography.CryptoStreamMode.Write)
            csEncrypted.Write(bytValue, 0, bytValue.Length)
            ' FlushFinalBlock adds the last padded block, so ToArray must come after it. A
            ' 9-character value such as "RUNASDEMO" becomes 16 bytes, which is 24 Base64
            ' characters.
            csEncrypted.FlushFinalBlock()
            bytEncoded = msValue.ToArray
            msValue.Close()
            csEncrypted.Close()
        Catch
        End Try

        ' If the Try failed, bytEncoded is unset and this call throws to the caller.
        EncryptString128Bit = Convert.ToBase64String(bytEncoded)

    End Function
    'EncryptString128Bit

    Public Shared Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String
        Dim bytEncrypted() As Byte
        Dim bytKey() As Byte
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim lnKeyLength As Integer
        Dim lnPaddingLength As Integer
        Dim rjDecrypt As System.Security.Cryptography.RijndaelManaged
        Dim csDecrypted As System.Security.Cryptography.CryptoStream
        Dim bytDecrypted() As Byte
        Dim strReturnString As String

        ' ********************************************************************
        '
        '  Decrypt the String using the Rijndael Encryption Algorithm
        '
        '  Parameters:  vstrStringToBeDecrypted (Base-64-Encoded String to
        '                                        be decrypted)
        '               vstrDecryptionKey       (Password String, maximum 32
        '                                        characters, anything longer
        '                                        will be truncated to the
        '                                        first 32 characters.)
        '
        '   Returns:    Decrypted String

        rjDecrypt = New System.Security.Cryptography.RijndaelManaged
        strReturnString = String.Empty

        ' Convert to Byte array.

        bytEncrypted = Convert.FromBase64String(vstrStringToBeDecrypted)

        ' ** Set up password key.

        lnKeyLength = Len(vstrDecryptionKey)

        If lnKeyLength >= 32 Then

            ' ** Too long, so truncate.

            vstrDecryptionKey = Left(vstrDecryptionKey, 32)

        Else

            ' ** Too short, so pad with "X" characters.

            lnKeyLength = Len(vstrDecryptionKey)
            lnPaddingLength = 32 - lnKeyLength
            vstrDecryptionKey = vstrDecryptionKey & StrDup(lnPaddingLength, "X")

        End If

        bytKey = System.Text.Encoding.ASCII.GetBytes(vstrDecryptionKey.ToCharArray)

        ' Create CryptoStream and decrypt the data, storing it in the byte array.
        ReDim bytDecrypted(bytEncrypted.Length)
        Dim msDecrypt As New System.IO.MemoryStream(bytEncrypted)
        Try
            csDecrypted = New System.Security.Cryptography.CryptoStream(msDecrypt, rjDecrypt.CreateDecryptor(bytKey, bytIV), System.Security.Cryptography.CryptoStreamMode.Read)
            csDecrypted.Read(bytDecrypted, 0, bytDecrypted.Length)
            csDecrypted.FlushFinalBlock()
            msDecrypt.Close()
            csDecrypted.Close()
        Catch
        End Try

        ' The trailing zero bytes decode to null characters, and they are removed here.
        DecryptString128Bit = pStripNullCharacters(System.Text.Encoding.ASCII.GetString(bytDecrypted))

    End Function
    'DecryptString128Bit

End Class
