Imports ProductsManager

''' <summary>The shared modules: CRC, AES-CMAC, hex strings and the info.txt reader.</summary>
Public Class ModuleTests

    <Fact>
    Public Sub CrcIsModbusOverTheChosenRange()
        Dim check = Text.Encoding.ASCII.GetBytes("123456789")
        ' End index 0 covers the whole array. The two bytes are the CRC with its low byte first,
        ' so the check value 0x4B37 for "123456789" appears as 37 4B.
        Assert.Equal(New Byte() {&H37, &H4B}, fnCRC(check, 0, 0))
        ' Start index honoured, end index inclusive, and a List works as well as an array.
        Dim framed As New List(Of Byte) From {&H55}
        framed.AddRange(check)
        framed.Add(&HAA)
        Assert.Equal(New Byte() {&H37, &H4B}, fnCRC(framed, 1, 9))
        ' End index 0 runs through the last element.
        Assert.Equal(fnCRC(framed, 1, framed.Count - 1), fnCRC(framed, 1, 0))
        Assert.NotEqual(fnCRC(framed, 1, 9), fnCRC(framed, 1, 0))
    End Sub

    <Fact>
    Public Sub AesCmacMatchesRfc4493()
        Dim key = HexStringToByteArray("2b7e151628aed2a6abf7158809cf4f3c")
        Dim message = "6bc1bee22e409f96e93d7e117393172aae2d8a571e03ac9c9eb76fac45af8e5130c81c46a35ce411e5fbc1191a0a52eff69f2445df4f9b17ad2b417be66c3710".HexStringToByteArray
        ' The prefix lengths are 0, 16, 40 and 64 bytes: an empty message, one whole block, a
        ' partial last block and four whole blocks. This runs both the padded and the unpadded
        ' final-block paths.
        Dim cases = {(0, "bb1d6929e95937287fa37d129b756746"), (16, "070a16b46b4d4144f79bdd9dd04a287c"),
                     (40, "dfa66747de9ae63030ca32611497c827"), (64, "51f0bebf7e3b9d92fc49741779363cfe")}
        For Each c In cases
            ' New Byte(15) {} is a 16-byte array, since VB array bounds are inclusive.
            Assert.Equal(HexStringToByteArray(c.Item2), AESCMAC(key, New Byte(15) {}, message.Take(c.Item1).ToArray))
        Next
    End Sub

    <Fact>
    Public Sub HexStringsOfEitherCaseBecomeBytes()
        ' Case does not matter for any digit, "00" gives a 0 byte, and the same function also
        ' works as an extension method.
        Assert.Equal(New Byte() {&HA, &H1B, &HFF, 0}, HexStringToByteArray("0a1BfF00"))
        Assert.Equal(New Byte() {&HAB, &HCD}, "ABcd".HexStringToByteArray)
    End Sub

    <Fact>
    Public Sub ReadSettingsReadsEverySectionOfInfoTxt()
        ' ReadSettings runs inside UI.Run; an empty message list means it reported no problem
        ' while reading the file.
        UI.Run(AddressOf ReadSettings)
        Assert.Empty(UI.Messages)
        Assert.Equal("Products Manager", OEM.SoftwareName)
        Assert.Equal("Products Manager", OEM.Company)
        Assert.Equal("http://127.0.0.1:8765/", OEM.CompanyWeb)
        Assert.Equal("http://127.0.0.1:8765/update.txt", OEM.UpdateURL)
        Assert.Equal("http://127.0.0.1:8765/downloads/", OEM.DownloadFolder)
        Assert.True(OEM.Production)
        ' The keys are compared as an ordered array, so the readers must come back in this order.
        Assert.Equal({30, 40, 41, 42}, OEM.USBReaders.Select(Function(r) r.Key).ToArray)
        Assert.Equal("Desktop reader 40", OEM.USBReaders.Find(Function(r) r.Key = 40).Value)
        ' Mifare mode names are resource keys; the lists hold the resource strings.
        Dim resources = Global.ProductsManager.My.Resources.ResourceManager
        Assert.Contains(New KeyValuePair(Of String, Byte)(resources.GetString("CSN"), 0), MifareModes)
        Assert.Contains(New KeyValuePair(Of String, Byte)(resources.GetString("EncryptedMode"), 1), MifareModes)
        ' Both the resource string and the literal text must be present, each with value 1.
        Assert.Contains(New KeyValuePair(Of String, Byte)("Encrypted mode", 1), MifareModes)
        Assert.Contains(New KeyValuePair(Of String, Byte)(resources.GetString("CustomEncryption"), 2), MifareModes)
        Assert.Contains(New KeyValuePair(Of String, Byte)("Bitwards", 1), MobileIDProviders)
        Assert.Contains(New KeyValuePair(Of String, Byte)("None", 0), MobileIDProviders)
        Assert.Contains(New KeyValuePair(Of String, Byte)("Wiegand", 2), Interfaces)
        Assert.Contains(New KeyValuePair(Of String, Byte)("HCE", 1), PhoneNFCProtocols)
        Assert.Contains("Mobile ID", Credentials)
        Assert.Contains("Card", Credentials)
        ' The section's end marker must not be taken as an entry.
        Assert.DoesNotContain("<End Credentials>", Credentials)
    End Sub

End Class
