Imports System.Text
Imports System.Security.Cryptography
Imports System.IO
''' <summary>
''' Shared helpers that turn text into Base64 cipher text and back. The key and IV both come from
''' the passphrase and the fixed salt, so text only decrypts with the same secret it was encrypted
''' with.
''' </summary>
Public Class clsSecurity


    ' A key-derivation function is used to scramble the passphrase 
    ' into a key; the salt strengthens the key.
    Private Shared saltValueBytes As Byte() = ASCIIEncoding.ASCII.GetBytes("<salt placeholder>")

    ''' <summary>
    ''' Empty or Nothing input throws here, while the decrypt methods return "" for empty input, so
    ''' "" does not round-trip through this method.
    ''' </summary>
    Public Shared Function EncryptString(ByVal plainText As String, ByVal sharedSecret As String) As String
        If String.IsNullOrEmpty(plainText) Then
            Throw New ArgumentNullException("plainText")
        End If

        If String.IsNullOrEmpty(sharedSecret) Then
            Throw New ArgumentNullException("sharedSecret")
        End If

        Dim cipherText As String = Nothing

        Dim rijndael As RijndaelManaged = Nothing

        Try
            Dim keyDerivation As New Rfc2898DeriveBytes(sharedSecret, saltValueBytes)

            ' Rijndael cipher object, generate a key from that
            ' and a salt derivation value. Create an encryptor from that

            rijndael = New RijndaelManaged()

            ' The key is taken before the IV from one derivation stream, and the decrypt methods
            ' must keep this order. With the default 256-bit key and 128-bit block, that is 32 key
            ' bytes and then 16 IV bytes.
            rijndael.Key = keyDerivation.GetBytes((rijndael.KeySize \ 8))
            rijndael.IV = keyDerivation.GetBytes((rijndael.BlockSize \ 8))

            Dim encryptor As ICryptoTransform = rijndael.CreateEncryptor(rijndael.Key, rijndael.IV)

            ' Encrypt the data into a memory stream
            Using memStream As New MemoryStream()
                ' The inner Usings must end before ToArray is called, because disposing the
                ' CryptoStream writes the final padded block. It also closes memStream, but
                ' ToArray still works on a closed MemoryStream.
                Using cryptStream As New CryptoStream(memStream, encryptor, CryptoStreamMode.Write)
                    Using writer As New StreamWriter(cryptStream)
                        writer.Write(plainText)
                    End Using
                End Using

                ' Return the encrypted bytes from the memory stream
                cipherText = Convert.ToBase64String(memStream.ToArray())
            End Using
        Finally
            If rijndael IsNot Nothing Then
                ' Clear disposes the cipher object even when a step above throws.
                rijndael.Clear()
            End If
        End Try

        Return cipherText
    End Function


    Public Shared Function DecryptString(ByVal cipherText As String, ByVal sharedSecret As String) As String
        Dim plainText As String = Nothing

        ' Empty cipher text returns "" before the secret is checked, so an empty secret is only
        ' rejected for non-empty input.
        If String.IsNullOrEmpty(cipherText) Then
            plainText = ""
            Return plainText
        End If

        If String.IsNullOrEmpty(sharedSecret) Then
            Throw New ArgumentNullException("sharedSecret")
        End If

        Dim rijndael As RijndaelManaged = Nothing

        Try
            Dim keyDerivation As New Rfc2898DeriveBytes(sharedSecret, saltValueBytes)

            ' Rijndael cipher object, generate a key from that
            ' and a salt derivation value. Create a decryptor from that

            rijndael = New RijndaelManaged()

            rijndael.Key = keyDerivation.GetBytes((rijndael.KeySize \ 8))
            rijndael.IV = keyDerivation.GetBytes((rijndael.BlockSize \ 8))

            Dim decryptor As ICryptoTransform = rijndael.CreateDecryptor(rijndael.Key, rijndael.IV)

            ' Decrypt the data out of memory stream
            Dim cipherTextBytes As Byte() = Convert.FromBase64String(cipherText)
            Using memStream As New MemoryStream(cipherTextBytes)
                Using cryptStream As New CryptoStream(memStream, decryptor, CryptoStreamMode.Read)
                    Using reader As New StreamReader(cryptStream)
                        plainText = reader.ReadToEnd()
                    End Using
                End Using
            End Using
        Finally
            If rijndael IsNot Nothing Then
                rijndael.Clear()
            End If
        End Try

        Return plainText
    End Function


    ''' <summary>
    ''' Unlike DecryptString, a failure in decoding or decrypting is caught here. The caller must
    ''' then read g_blnDecryptedStringHasInvalidCharactors, and the return value is Nothing. An
    ''' empty secret still throws.
    ''' </summary>
    Public Shared Function DecryptStringAC(ByVal cipherText As String, ByVal sharedSecret As String) As String
        ' This is reset before any early return, so a True left by an earlier call never carries
        ' over.
        g_blnDecryptedStringHasInvalidCharactors = False
        Dim plainText As String = Nothing

        If String.IsNullOrEmpty(cipherText) Then
            plainText = ""
            Return plainText
        End If

        If String.IsNullOrEmpty(sharedSecret) Then
            Throw New ArgumentNullException("sharedSecret")
        End If

        Dim rijndael As RijndaelManaged = Nothing

        Try
            Dim keyDerivation As New Rfc2898DeriveBytes(sharedSecret, saltValueBytes)

            ' Rijndael cipher object, generate a key from that
            ' and a salt derivation value. Create a decryptor from that

            rijndael = New RijndaelManaged()

            rijndael.Key = keyDerivation.GetBytes((rijndael.KeySize \ 8))
            rijndael.IV = keyDerivation.GetBytes((rijndael.BlockSize \ 8))

            Dim decryptor As ICryptoTransform = rijndael.CreateDecryptor(rijndael.Key, rijndael.IV)

            ' Decrypt the data out of memory stream
            Dim cipherTextBytes As Byte() = Convert.FromBase64String(cipherText)
            Using memStream As New MemoryStream(cipherTextBytes)
                Using cryptStream As New CryptoStream(memStream, decryptor, CryptoStreamMode.Read)
                    Using reader As New StreamReader(cryptStream)
                        plainText = reader.ReadToEnd()
                    End Using
                End Using
            End Using

        Catch ex As Exception
            ' plainText stays Nothing here, not "", because ReadToEnd never completed.
            g_blnDecryptedStringHasInvalidCharactors = True
        Finally
            If rijndael IsNot Nothing Then
                rijndael.Clear()
            End If
        End Try

        Return plainText
    End Function


End Class
