Imports System.IO
Imports System.Security.Cryptography

''' <summary>
''' Two-way encryption of strings with Rijndael and Base64 encoding.
''' </summary>
Friend Module StringEncryption

    ''' <summary>
    ''' Encrypts a string with Rijndael and returns it Base64 encoded.
    ''' 
    ''' Use Decrypt with the same key to decode the string.
    ''' The keys must match!
    ''' </summary>
    ''' <param name="ps_Text">Input text to be encrypted</param>
    ''' <param name="ps_Key">The Encryption Key. Keep private!</param>
    ''' <returns>returns encrypted string</returns>
    Public Function Encrypt(ByVal ps_Text As String, ByVal ps_Key As String) As String

        Dim loAlg As New RijndaelManaged()

        ' *** Turn the text into a byte array
        Dim lbKey() As Byte = System.Text.Encoding.Unicode.GetBytes(ps_Text)

        ' *** The salt is taken from the length of the key
        Dim lbSalt() As Byte = System.Text.Encoding.ASCII.GetBytes(ps_Key.Length.ToString())

        ' *** Now get the derived bytes by running PasswordDeriveBytes against the salt
        Dim loSecureKey As New PasswordDeriveBytes(ps_Key, lbSalt)

        ' *** Create the encryptor
        Dim loXForm As ICryptoTransform = loAlg.CreateEncryptor(loSecureKey.GetBytes(32), loSecureKey.GetBytes(16))

        Dim loMSEncrypt As Object = New MemoryStream()
        Dim loEncrypt As New CryptoStream(loMSEncrypt, loXForm, CryptoStreamMode.Write)
        loEncrypt.Write(lbKey, 0, lbKey.Length)
        loEncrypt.FlushFinalBlock()

        Dim lbOut() As Byte = CType(loMSEncrypt.ToArray(), Byte())
        loMSEncrypt.Close()
        loEncrypt.Close()

        ' Convert the encrypted bytes to a string
        Dim ls_Encrypted As String = Convert.ToBase64String(lbOut)

        Return ls_Encrypted
    End Function

    ''' <summary>
    ''' Decrypt a Rijndael encrypted string from Encrypt 
    ''' with the same key used to encrypt it.
    ''' 
    ''' This function works against Base64 encoded strings, so make sure
    ''' you pass an encrypted string to it.
    ''' </summary>
    ''' <remarks>Returns empty string if Decryption fails</remarks>
    ''' <param name="ps_Text">Encrypted string to decrypt</param>
    ''' <param name="ps_Key">Key passed. Must match the key used to encrypt!</param>
    ''' <returns>returns decrypted string or String.Empty on error</returns>
    Public Function Decrypt(ByVal ps_Text As String, ByVal ps_Key As String) As String
        Dim loAlg As New RijndaelManaged()

        ' *** First base64 decode
        Dim lbEnc() As Byte = Convert.FromBase64String(ps_Text)

        ' *** The salt is taken from the length of the key
        Dim lbKey() As Byte = System.Text.Encoding.ASCII.GetBytes(ps_Key.Length.ToString())

        ' *** Now get the derived bytes by running PasswordDeriveBytes against the salt
        Dim loSecureKey As New PasswordDeriveBytes(ps_Key, lbKey)

        ' *** Create the decryptor
        Dim loXForm As ICryptoTransform = loAlg.CreateDecryptor(loSecureKey.GetBytes(32), loSecureKey.GetBytes(16))

        Dim loMSDecrypt As New MemoryStream(lbEnc)
        Dim loDecrypt As New CryptoStream(loMSDecrypt, loXForm, CryptoStreamMode.Read)
        Dim lbText(lbEnc.Length) As Byte
        Dim lnRead As Integer

        Try
            lnRead = loDecrypt.Read(lbText, 0, lbText.Length)
            loMSDecrypt.Close()
            loDecrypt.Close()
            Return System.Text.Encoding.Unicode.GetString(lbText, 0, lnRead)
        Catch ex As Exception
            Try
                loMSDecrypt.Close()
                loDecrypt.Close()
            Catch ex2 As Exception
            End Try
            Return String.Empty
        End Try

    End Function

End Module
