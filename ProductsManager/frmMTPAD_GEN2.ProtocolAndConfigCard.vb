' Writes reader settings to a MIFARE DESFire card through the form's USBReader and erases such
' cards, and declares the mode, command and protocol codes used by the form. WriteConfigCard
' builds the settings bytes and puts the new password into them. It then calls GetCardID to
' require a DESFire card and derives a per-card key from the current password, application ID and
' card ID. With that key it creates the file on the card, then writes it. GetCardID and EraseCard
' report every failure in a message box, and callers must check IsCard before trusting any other
' field of the returned details.
Imports System.Management
Imports ProductsManager.modFunkcii

Partial Public Class frmMTPAD_GEN2
    Inherits MaterialSkin.Controls.MaterialForm

#Region " ENUMs Constants Protocols "

    ''' <summary>
    ''' Members take the implicit values 0, 1 and 2 in declaration order, so reordering them changes
    ''' the byte sent or stored.
    ''' </summary>
    Enum ModesCode As Byte
        OSDP
        WS4
        Wiegand
    End Enum
    Enum WiegandModes As Integer
        Standard
        EWS_PIN_Or_Card
        EWS_PIN_And_Card
    End Enum
    Enum Commands As Byte
        Enter_Bootloader = &H1
        Flash_Write = &H2
        FirmwareUpdate = &H3
        Alvinex_Config_Write = &H22
    End Enum
    ''' <summary>
    ''' Each answer is its command code with the high bit set: &amp;H81 pairs with &amp;H01 and
    ''' &amp;H82 with &amp;H02.
    ''' </summary>
    Enum Answers As Byte
        Success = &H81
        Ack = &H82
    End Enum

    ''' <summary>
    ''' Holds only constants and no instance data; it serves as a named group for protocol values.
    ''' </summary>
    Structure Protocol
        Const StartByteBootMode As Byte = &H55
        Const StartByteApplicationMode As Byte = &H56
        Const FirmwareStartAddress As Integer = &H8000
        Const GetDeviceInfo As Byte = &H1
        Const SendBlock As Byte = &H2
        Const GetBlock As Byte = &H3
        Const SaveConfig As Byte = &H4
        Const WriteDeviceAddress As Byte = &H5
        ''' <summary>
        ''' &amp;HB is an 11-byte response.
        ''' </summary>
        Const SearchForDeviceResponseSize As SByte = &HB
        Const SendBlockResponseSize As SByte = 8
    End Structure

#End Region

    ''' <summary>
    ''' Returns True only when the file creation is accepted and the write then returns
    ''' CommandSuccess; every other path shows a message and returns False.
    ''' </summary>
    Public Function WriteConfigCard(ByVal cardPasswordHex As String, ByVal newCardPasswordHex As String) As Boolean
        Try
            Dim Data() As Byte = makeSettingsArray(CheckMifareEncryptionEnable.Checked)
            ' Overwrites bytes 9 to 14 of the settings with the first 6 bytes of the new password;
            ' a hex string shorter than 12 characters makes BlockCopy throw, which the Catch turns
            ' into False.
            Buffer.BlockCopy(newCardPasswordHex.HexStringToByteArray, 0, Data, 9, 6)

            Dim cardID As CardIDDetails = Me.GetCardID(False, False)
            If Not cardID.IsCard Then Return False
            If cardID.MifareType <> DesktopReaderNoBio.ConstantsUSB.MifareTypes.MifareDesfire Then Return False
            ' The key inputs are hex strings joined in a fixed order: 01, this card's ID, the
            ' application ID, the system identifier and the current password. A card written earlier
            ' can only be opened with the same inputs in the same order.
            Dim authValues() As Byte = ("01" & cardID.IDString & ApplicationIDString & systemIdentifier & cardPasswordHex).HexStringToByteArray
            ' The seed uses a different order (password, application ID, card ID) and is passed as
            ' both of the first two AESCMAC arguments, so changing either order yields a different
            ' card key.
            Dim seed() As Byte = (cardPasswordHex & ApplicationIDString & cardID.IDString).HexStringToByteArray
            Dim cardKey() As Byte = AESCMAC(seed, seed, authValues)
            System.Threading.Thread.Sleep(20)
            ' Creates the file with a size argument of 384 bytes under the derived key; the
            ' returned error code decides the next branch.
            Dim ErrorCode As Integer = USBReader.DesfireCreateFile(AppID, FileID, 384, 1, cardKey)
            ' A wrong authentication key means the card was set up with a key derived from a
            ' different password, so the user is sent to erase it first.
            If ErrorCode = DesktopReaderNoBio.ConstantsUSB.ErrorCodes.DesfireCardAuthKeyWrong Then
                MessageBox.Show($"Card is already written with other reader password.{vbNewLine}Erase the card if you want to use it with new reader password.", modVariabli.OEM.SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            ' DesfireLenghtOrOffsetWrong is treated like success here, so the write is still
            ' attempted.
            If ErrorCode = DesktopReaderNoBio.ConstantsUSB.ErrorCodes.CommandSuccess OrElse ErrorCode = DesktopReaderNoBio.ConstantsUSB.ErrorCodes.DesfireLenghtOrOffsetWrong Then
                System.Threading.Thread.Sleep(20)
                ' Writes the whole settings array from offset 0 with the same derived key.
                ErrorCode = USBReader.DesfireWriteFile(AppID, FileID, 0, Data, 1, cardKey)
                If ErrorCode <> DesktopReaderNoBio.ConstantsUSB.ErrorCodes.CommandSuccess Then
                    MessageBox.Show($"{My.Resources.ErrorWritingToDesfireFile}: {System.Enum.GetName(GetType(DesktopReaderNoBio.ConstantsUSB.ErrorCodes), ErrorCode)}", modVariabli.OEM.SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
            Else
                MessageBox.Show($"{My.Resources.ErrorCreatingDesfireFile}: {System.Enum.GetName(GetType(DesktopReaderNoBio.ConstantsUSB.ErrorCodes), ErrorCode)}", modVariabli.OEM.SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            Return True
        Catch ex As Exception
            ' Shows the failing method's name with the exception text, then falls through to
            ' Return False.
            MessageBox.Show($"{System.Reflection.MethodInfo.GetCurrentMethod.Name}, {My.Resources.ExceptionRised}: {ex.Message}", modVariabli.OEM.SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Default IsCard is False; Size and Version stay unset unless details were requested and the
    ''' properties read succeeded.
    ''' </summary>
    Friend Structure CardIDDetails
        Dim IsCard As Boolean
        Dim IDString As String
        Dim IDBytes() As Byte
        Dim MifareType As Integer
        Dim Size As Integer
        Dim Version As String
    End Structure

    Friend Function GetCardID(ByVal getDetails As Boolean, ByVal EnableClassic As Boolean) As CardIDDetails
        Dim TempCardIDDetails As New CardIDDetails With {.IsCard = False}
        Try
            ' Checks that a reader is attached before any card command, so a missing reader gives
            ' its own message.
            If USBReader.AttachedDevice() = DesktopReaderNoBio.ConstantsUSB.Device.ReaderNotAttached Then
                MessageBox.Show(My.Resources.DesktopReaderNotFound, modVariabli.OEM.SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return TempCardIDDetails
            End If
            Dim IDReturn As DesktopReaderNoBio.ConstantsUSB.ReadIDResault = USBReader.ReadCardID(2)
            If IDReturn.ErrorCode <> DesktopReaderNoBio.ConstantsUSB.ErrorCodes.CommandSuccess Then
                MessageBox.Show($"{My.Resources.GetCardID} - {My.Resources.Fail}: {System.Enum.GetName(GetType(DesktopReaderNoBio.ConstantsUSB.ErrorCodes), IDReturn.ErrorCode)}", modVariabli.OEM.SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return TempCardIDDetails
            End If
            ' Only DESFire cards are accepted; any other type is reported by its enum name and
            ' IsCard stays False.
            If IDReturn.MifareType = DesktopReaderNoBio.ConstantsUSB.MifareTypes.MifareDesfire Then
                If getDetails Then
                    Dim BlockReturn = USBReader.GetCardProperties
                    If BlockReturn.ErrorCode = DesktopReaderNoBio.ConstantsUSB.ErrorCodes.CommandSuccess Then
                        ' Byte 5 is turned into a size: its upper bits give a power of two and an
                        ' odd low bit adds half the gap to the previous power. Example: 25 gives
                        ' 2^12 = 4096, and being odd adds (4096 − 2048) / 2 for 5120; 26 gives
                        ' 8192.
                        Dim CardSize As Integer = 2 ^ (BlockReturn.BlockData(5) >> 1)
                        If (BlockReturn.BlockData(5) And 1) > 0 Then
                            CardSize += (CardSize - 2 ^ ((BlockReturn.BlockData(5) >> 1) - 1)) / 2
                        End If
                        TempCardIDDetails.Size = CardSize
                        ' Byte 10 is shown in decimal after "EV", so 2 gives "EV2".
                        TempCardIDDetails.Version = $"EV{BlockReturn.BlockData(10)}"
                    End If
                End If
            Else
                MessageBox.Show($"{My.Resources.CardTypeWrong}: {System.Enum.GetName(GetType(DesktopReaderNoBio.ConstantsUSB.MifareTypes), IDReturn.MifareType)}", modVariabli.OEM.SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return TempCardIDDetails
            End If
            TempCardIDDetails.IDBytes = IDReturn.ID
            ' Forces the ID to 7 bytes by padding with zeros or truncating, so IDString is always
            ' 14 hex characters for the key derivation.
            System.Array.Resize(TempCardIDDetails.IDBytes, 7)
            ' BitConverter yields "04-A1-..." and the dashes are removed to give a plain hex
            ' string.
            TempCardIDDetails.IDString = Replace(System.BitConverter.ToString(TempCardIDDetails.IDBytes), "-", "")
            TempCardIDDetails.MifareType = IDReturn.MifareType
            TempCardIDDetails.IsCard = True
        Catch ex As Exception
            MessageBox.Show($"{System.Reflection.MethodInfo.GetCurrentMethod.Name}, {My.Resources.ExceptionRised}: {ex.Message}", modVariabli.OEM.SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Return TempCardIDDetails
    End Function

    Friend Sub EraseCard()
        Try
            Dim cardID As CardIDDetails = Me.GetCardID(False, False)
            If Not cardID.IsCard Then Return
            Dim ErrorCode As Integer
            If cardID.MifareType = DesktopReaderNoBio.ConstantsUSB.MifareTypes.MifareDesfire Then
                ' Formatting the card clears what WriteConfigCard created, which the message in
                ' WriteConfigCard asks the user to do before using a new reader password.
                ErrorCode = USBReader.FormatDesfireCard
                If ErrorCode <> DesktopReaderNoBio.ConstantsUSB.ErrorCodes.CommandSuccess Then
                    MessageBox.Show($"{btnEraseConfigCard.Text} {My.Resources.Fail}: {System.Enum.GetName(GetType(DesktopReaderNoBio.ConstantsUSB.ErrorCodes), ErrorCode)}", btnEraseConfigCard.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If
            End If
            MessageBox.Show(My.Resources.CardErased, btnEraseConfigCard.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show($"{btnEraseConfigCard.Text} - {My.Resources.Fail}: {System.Reflection.MethodInfo.GetCurrentMethod.Name}, {My.Resources.ExceptionRised}: {ex.Message}", btnEraseConfigCard.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
