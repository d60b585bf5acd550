' Stand-in for the maker's USB desktop-reader library DesktopReaderNoBio, which no package registry here serves: the codes and result types that its callers use.
Namespace DesktopReaderNoBio

    Public Class ConstantsUSB

        ''' <summary>
        ''' The attached reader: its reader type code (30, 40, 41, 42, ... as in info.txt's USBReaders), or
        ''' ReaderNotAttached, which callers also show as "unknown".
        ''' </summary>
        Public Enum Device As Integer
            ReaderNotAttached = 255
        End Enum

        Public Enum ErrorCodes As Integer
            CommandSuccess = 0
            ReaderNotAttached = 1
            NoCard = 2
            CardNotDesfire = 3
            DesfireCardAuthKeyWrong = 4
            DesfireFileNotFound = 5
            DesfireLenghtOrOffsetWrong = 6
            FirmwareImageEmpty = 7
        End Enum

        Public Enum MifareTypes As Integer
            MifareClassic = 1
            MifareDesfire = 2
        End Enum

        Public Structure ReadIDResault
            Public ErrorCode As ErrorCodes
            Public MifareType As MifareTypes
            Public ID As Byte()
        End Structure

        ''' <summary>BlockData: byte 5 is the card's size code, byte 10 its EV version.</summary>
        Public Structure CardPropertiesResault
            Public ErrorCode As ErrorCodes
            Public BlockData As Byte()
        End Structure

    End Class

End Namespace
