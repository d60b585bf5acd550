Imports System
Imports System.Security.Cryptography
Imports System.IO

Friend Module EncryptString
    ''' <summary>
    ''' Key must be 16, 24 or 32 bytes and IV 16 bytes, or setting them throws. An empty
    ''' plainText throws just as Nothing does.
    ''' </summary>
    Friend Function EncryptStringToBytes_Aes(plainText As String, Key() As Byte, IV() As Byte) As Byte()
        ' Check arguments.
        If plainText Is Nothing OrElse plainText.Length <= 0 Then
            Throw New ArgumentNullException("plainText")
        End If
        If Key Is Nothing OrElse Key.Length <= 0 Then
            Throw New ArgumentNullException("Key")
        End If
        If IV Is Nothing OrElse IV.Length <= 0 Then
            Throw New ArgumentNullException("IV")
        End If

        Dim encrypted() As Byte
        ' Create an Aes object
        ' with the specified key and IV.
        Using aesAlg As Aes = Aes.Create()
            aesAlg.Key = Key
            aesAlg.IV = IV

            ' Create an encryptor to perform the stream transform.
            Dim encryptor As ICryptoTransform = aesAlg.CreateEncryptor(aesAlg.Key, aesAlg.IV)

            ' Create the streams used for encryption.
            Using msEncrypt As New MemoryStream()
                Using csEncrypt As New CryptoStream(msEncrypt, encryptor, CryptoStreamMode.Write)
                    Using swEncrypt As New StreamWriter(csEncrypt)

                        'Write all data to the stream.
                        swEncrypt.Write(plainText)
                    End Using

                    ' Read only after the StreamWriter is disposed, because that closes the
                    ' CryptoStream and writes the final padded block. Reading earlier would
                    ' lose it.
                    encrypted = msEncrypt.ToArray()
                End Using
            End Using
        End Using

        ' Return the encrypted bytes from the memory stream.
        Return encrypted

    End Function 'EncryptStringToBytes_Aes

    ''' <summary>
    ''' Any failure returns Nothing instead of throwing, including a wrong key, bad padding or
    ''' invalid arguments, so callers must check for Nothing.
    ''' </summary>
    Friend Function DecryptStringFromBytes_Aes(cipherText() As Byte, Key() As Byte, IV() As Byte) As String
        ' Declare the string used to hold
        ' the decrypted text.
        Dim plaintext As String = Nothing

        ' The argument checks are inside the Try, so they also yield Nothing.
        Try
            ' Check arguments.
            If cipherText Is Nothing OrElse cipherText.Length <= 0 Then
                Throw New ArgumentNullException("cipherText")
            End If
            If Key Is Nothing OrElse Key.Length <= 0 Then
                Throw New ArgumentNullException("Key")
            End If
            If IV Is Nothing OrElse IV.Length <= 0 Then
                Throw New ArgumentNullException("IV")
            End If

            ' Create an Aes object
            ' with the specified key and IV.
            Using aesAlg As Aes = Aes.Create()
                aesAlg.Key = Key
                aesAlg.IV = IV

                ' Create a decryptor to perform the stream transform.
                Dim decryptor As ICryptoTransform = aesAlg.CreateDecryptor(aesAlg.Key, aesAlg.IV)

                ' Create the streams used for decryption.
                Using msDecrypt As New MemoryStream(cipherText)
                    Using csDecrypt As New CryptoStream(msDecrypt, decryptor, CryptoStreamMode.Read)
                        ' The reader defaults to UTF-8, matching the writer's default
                        ' encoding.
                        Using srDecrypt As New StreamReader(csDecrypt)
                            ' Read the decrypted bytes
                            ' from the decrypting stream
                            ' and place them in a string.
                            plaintext = srDecrypt.ReadToEnd()
                        End Using
                    End Using
                End Using
            End Using

        Catch ex As Exception
        End Try
        Return plaintext

    End Function 'DecryptStringFromBytes_Aes
End Module
