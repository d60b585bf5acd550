Imports System.Security.Cryptography
Imports System.Text

Friend Module modConstants

    ''' <summary>Folder of the encryption files, beside the executable.</summary>
    Friend ReadOnly EncryptDir As String = My.Application.Info.DirectoryPath & "\Encryptions"
    Friend Const EncryptExtension As String = "enc"
    Friend Const EncryptExportExtension As String = "encx"
    ''' <summary>AES-256 key of the encryption files.</summary>
    Friend ReadOnly FileKey As Byte() = HexStringToByteArray("B35D958881B5B52D3E703D28AB2153E788047DB520ACC08FA47C6FFCF3B4CBE9")
    ''' <summary>Last line of every encryption file; a file that decrypts without it is corrupted.</summary>
    Friend Const CheckText As String = "EncryptionFileCheck"
    Friend ReadOnly AllZero(15) As Byte
    Friend ReadOnly AllFF As Byte() = Enumerable.Repeat(CByte(&HFF), 16).ToArray
    ''' <summary>
    ''' 16 bytes derived from this machine, used as the AES IV of the encryption files, so a file
    ''' opens only where it was written; export and import with a password move it elsewhere.
    ''' </summary>
    Friend ReadOnly HDDGUID As Byte() = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(Environment.MachineName))

End Module
