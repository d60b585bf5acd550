Imports System.Runtime.CompilerServices
Imports System.Security.Cryptography

Friend Module modFunkcii

    ''' <summary>
    ''' CRC-16/MODBUS (reflected polynomial A001h, initial value FFFFh, no final XOR) over
    ''' data(startIndex) to data(endIndex), both inclusive; endIndex 0 means through the last
    ''' element. Returns the 2 CRC bytes, least significant byte first.
    ''' </summary>
    Friend Function fnCRC(data As IList(Of Byte), startIndex As Integer, endIndex As Integer) As Byte()
        If endIndex = 0 Then endIndex = data.Count - 1
        Dim crc As UShort = &HFFFFUS
        For i As Integer = startIndex To endIndex
            crc = crc Xor data(i)
            For bit As Integer = 1 To 8
                If (crc And 1US) <> 0 Then
                    crc = (crc >> 1) Xor &HA001US
                Else
                    crc >>= 1
                End If
            Next
        Next
        Return BitConverter.GetBytes(crc)
    End Function

    ''' <summary>True when every part parses as one hexadecimal byte.</summary>
    Friend Function IsHexByteParts(parts As String()) As Boolean
        Try
            Array.ConvertAll(parts, Function(x) Convert.ToByte(x, 16))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>"0A1b..." to bytes, two hex digits a byte.</summary>
    <Extension()>
    Friend Function HexStringToByteArray(hex As String) As Byte()
        Dim bytes(hex.Length \ 2 - 1) As Byte
        For i As Integer = 0 To bytes.Length - 1
            bytes(i) = Convert.ToByte(hex.Substring(i * 2, 2), 16)
        Next
        Return bytes
    End Function

    ''' <summary>
    ''' AES-CMAC of RFC 4493 over data with an AES-128 key; iv is the start value of the CBC
    ''' chain (zeros in the RFC).
    ''' </summary>
    Friend Function AESCMAC(key As Byte(), iv As Byte(), data As Byte()) As Byte()
        Using aes As Aes = Aes.Create()
            aes.Mode = CipherMode.ECB
            aes.Padding = PaddingMode.None
            aes.Key = key
            Using encryptor = aes.CreateEncryptor()
                Dim L = encryptor.TransformFinalBlock(New Byte(15) {}, 0, 16)
                Dim K1 = ShiftLeftXor(L)
                Dim K2 = ShiftLeftXor(K1)
                Dim blocks As Integer = Math.Max(1, (data.Length + 15) \ 16)
                Dim complete As Boolean = data.Length > 0 AndAlso data.Length Mod 16 = 0
                Dim last(15) As Byte
                Dim lastStart As Integer = (blocks - 1) * 16
                For i As Integer = 0 To 15
                    If lastStart + i < data.Length Then
                        last(i) = data(lastStart + i)
                    ElseIf lastStart + i = data.Length Then
                        last(i) = &H80
                    End If
                    last(i) = last(i) Xor If(complete, K1(i), K2(i))
                Next
                Dim X As Byte() = CType(iv.Clone(), Byte())
                For b As Integer = 0 To blocks - 1
                    For i As Integer = 0 To 15
                        X(i) = X(i) Xor If(b = blocks - 1, last(i), data(b * 16 + i))
                    Next
                    X = encryptor.TransformFinalBlock(X, 0, 16)
                Next
                Return X
            End Using
        End Using
    End Function

    ''' <summary>RFC 4493 subkey step: shift left one bit, XOR 87h into the last byte on carry.</summary>
    Private Function ShiftLeftXor(block As Byte()) As Byte()
        Dim result(15) As Byte
        For i As Integer = 0 To 15
            result(i) = CByte(((CInt(block(i)) << 1) And &HFF) Or If(i < 15, block(i + 1) >> 7, 0))
        Next
        If (block(0) And &H80) <> 0 Then result(15) = result(15) Xor CByte(&H87)
        Return result
    End Function

End Module
