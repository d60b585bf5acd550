' Stand-in for the maker's USB desktop-reader library DesktopReaderNoBio, which no package registry here serves: one simulated reader with one card, set by environment variables.
Namespace DesktopReaderNoBio

    ''' <summary>Sent when a reader is plugged in or out: device is the reader type, or 255 (ReaderNotAttached).</summary>
    Public Class USBEventArgs
        Inherits EventArgs

        Public device As Integer

        Public Sub New(device As Integer)
            Me.device = device
        End Sub
    End Class

    ''' <summary>
    ''' The simulated reader and card are read from environment variables at every call:
    ''' DESKTOPREADER_TYPE: the attached reader's type code (e.g. 40); unset or empty, no reader is attached.
    ''' DESKTOPREADER_VERSION: the reader's firmware version (e.g. 2.8.0.0); unset, 0.0.0.0.
    ''' DESKTOPREADER_CARD: the UID in hex of the DESFire card on the reader, or classic:UID for a MIFARE
    ''' Classic card; unset or empty, no card.
    ''' DESKTOPREADER_CARDFILE: the file that keeps the DESFire card's files between runs; unset, they are
    ''' kept in memory while the process runs.
    ''' A change of DESKTOPREADER_TYPE is a plug or unplug: USBEvent is raised for it.
    ''' </summary>
    Public Class Reader
        Implements IDisposable

        Public Event USBEvent(sender As Object, e As USBEventArgs)

        ' Success of FirmwareUpgrade; its failures are ErrorCodes.
        Const FirmwareUpgradeDone As Integer = 255
        ' The simulated DESFire card is an EV2 of 4096 bytes (size code 18h: 2 ^ (18h >> 1)).
        Const CardSizeCode As Byte = &H18
        Const CardEVVersion As Byte = 2
        Const PollMilliseconds As Integer = 500

        ' The card's files while DESKTOPREADER_CARDFILE is unset, in the card file's line format.
        Private Shared memoryCard As New List(Of String)

        Private ReadOnly context As Threading.SynchronizationContext
        Private ReadOnly watch As Threading.Timer
        Private lastDevice As ConstantsUSB.Device

        ''' <summary>One DESFire file; a line of the card file: AppID FileID Key Data, all hex.</summary>
        Private Class DesfireFile
            Public AppID As String
            Public FileID As Byte
            Public Key As String
            Public Data As Byte()
        End Class

        Public Sub New()
            ' Events go to the thread that made the reader (a form's), as a device notification would.
            context = Threading.SynchronizationContext.Current
            lastDevice = AttachedDevice()
            watch = New Threading.Timer(AddressOf CheckAttached, Nothing, PollMilliseconds, PollMilliseconds)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            watch.Dispose()
        End Sub

        Private Sub CheckAttached(state As Object)
            Dim device = AttachedDevice()
            If device = lastDevice Then Return
            lastDevice = device
            Dim args As New USBEventArgs(device)
            If context Is Nothing Then
                OnUSBEvent(args)
            Else
                context.Post(Sub() OnUSBEvent(args), Nothing)
            End If
        End Sub

        Private Sub OnUSBEvent(args As USBEventArgs)
            RaiseEvent USBEvent(Me, args)
        End Sub

        Public Function AttachedDevice() As ConstantsUSB.Device
            Dim type As Integer
            If Integer.TryParse(Environment.GetEnvironmentVariable("DESKTOPREADER_TYPE"), type) Then Return CType(type, ConstantsUSB.Device)
            Return ConstantsUSB.Device.ReaderNotAttached
        End Function

        Public ReadOnly Property AttachedDeviceVersion As String
            Get
                If AttachedDevice() = ConstantsUSB.Device.ReaderNotAttached Then Return ""
                Dim version = Environment.GetEnvironmentVariable("DESKTOPREADER_VERSION")
                Return If(String.IsNullOrEmpty(version), "0.0.0.0", version)
            End Get
        End Property

        ''' <summary>The simulated reader finds its one card the same way for every mode.</summary>
        Public Function ReadCardID(mode As Integer) As ConstantsUSB.ReadIDResault
            Dim result As New ConstantsUSB.ReadIDResault
            result.ErrorCode = CardOnReader(result.MifareType, result.ID)
            Return result
        End Function

        Public Function GetCardProperties() As ConstantsUSB.CardPropertiesResault
            Dim result As New ConstantsUSB.CardPropertiesResault With {.ErrorCode = DesfireCard()}
            If result.ErrorCode = ConstantsUSB.ErrorCodes.CommandSuccess Then
                result.BlockData = New Byte(10) {}
                result.BlockData(5) = CardSizeCode
                result.BlockData(10) = CardEVVersion
            End If
            Return result
        End Function

        ''' <summary>
        ''' The application's key guards every file in it. A file that is already there is not made
        ''' again and is answered with DesfireLenghtOrOffsetWrong; callers then write into it.
        ''' The simulated card keeps data plain for every communication setting.
        ''' </summary>
        Public Function DesfireCreateFile(AppID As Byte(), FileID As Byte, size As Integer, commSetting As Byte, key As Byte()) As Integer
            Dim errorCode = DesfireCard()
            If errorCode <> ConstantsUSB.ErrorCodes.CommandSuccess Then Return errorCode
            Dim files = ReadCard()
            Dim app = ToHex(AppID)
            If files.Any(Function(f) f.AppID = app AndAlso f.Key <> ToHex(key)) Then Return ConstantsUSB.ErrorCodes.DesfireCardAuthKeyWrong
            If files.Any(Function(f) f.AppID = app AndAlso f.FileID = FileID) Then Return ConstantsUSB.ErrorCodes.DesfireLenghtOrOffsetWrong
            files.Add(New DesfireFile With {.AppID = app, .FileID = FileID, .Key = ToHex(key), .Data = New Byte(size - 1) {}})
            WriteCard(files)
            Return ConstantsUSB.ErrorCodes.CommandSuccess
        End Function

        Public Function DesfireWriteFile(AppID As Byte(), FileID As Byte, offset As Integer, Data As Byte(), commSetting As Byte, key As Byte()) As Integer
            Dim errorCode = DesfireCard()
            If errorCode <> ConstantsUSB.ErrorCodes.CommandSuccess Then Return errorCode
            Dim files = ReadCard()
            Dim app = ToHex(AppID)
            Dim file = files.Find(Function(f) f.AppID = app AndAlso f.FileID = FileID)
            If file Is Nothing Then Return ConstantsUSB.ErrorCodes.DesfireFileNotFound
            If file.Key <> ToHex(key) Then Return ConstantsUSB.ErrorCodes.DesfireCardAuthKeyWrong
            If offset < 0 OrElse offset + Data.Length > file.Data.Length Then Return ConstantsUSB.ErrorCodes.DesfireLenghtOrOffsetWrong
            Buffer.BlockCopy(Data, 0, file.Data, offset, Data.Length)
            WriteCard(files)
            Return ConstantsUSB.ErrorCodes.CommandSuccess
        End Function

        Public Function FormatDesfireCard() As Integer
            Dim errorCode = DesfireCard()
            If errorCode <> ConstantsUSB.ErrorCodes.CommandSuccess Then Return errorCode
            WriteCard(New List(Of DesfireFile))
            Return ConstantsUSB.ErrorCodes.CommandSuccess
        End Function

        Public Function FirmwareUpgrade(image As Byte()) As Integer
            If AttachedDevice() = ConstantsUSB.Device.ReaderNotAttached Then Return ConstantsUSB.ErrorCodes.ReaderNotAttached
            If image Is Nothing OrElse image.Length = 0 Then Return ConstantsUSB.ErrorCodes.FirmwareImageEmpty
            Return FirmwareUpgradeDone
        End Function

        Private Function CardOnReader(ByRef type As ConstantsUSB.MifareTypes, ByRef uid As Byte()) As ConstantsUSB.ErrorCodes
            If AttachedDevice() = ConstantsUSB.Device.ReaderNotAttached Then Return ConstantsUSB.ErrorCodes.ReaderNotAttached
            Dim card = Environment.GetEnvironmentVariable("DESKTOPREADER_CARD")
            If String.IsNullOrEmpty(card) Then Return ConstantsUSB.ErrorCodes.NoCard
            type = ConstantsUSB.MifareTypes.MifareDesfire
            If card.StartsWith("classic:", StringComparison.OrdinalIgnoreCase) Then
                type = ConstantsUSB.MifareTypes.MifareClassic
                card = card.Substring("classic:".Length)
            End If
            uid = FromHex(card)
            Return ConstantsUSB.ErrorCodes.CommandSuccess
        End Function

        ' The error that stops a DESFire command, or CommandSuccess when a DESFire card is on the reader.
        Private Function DesfireCard() As ConstantsUSB.ErrorCodes
            Dim type As ConstantsUSB.MifareTypes
            Dim uid As Byte() = Nothing
            Dim errorCode = CardOnReader(type, uid)
            If errorCode = ConstantsUSB.ErrorCodes.CommandSuccess AndAlso type <> ConstantsUSB.MifareTypes.MifareDesfire Then Return ConstantsUSB.ErrorCodes.CardNotDesfire
            Return errorCode
        End Function

        Private Function ReadCard() As List(Of DesfireFile)
            Dim path = Environment.GetEnvironmentVariable("DESKTOPREADER_CARDFILE")
            Dim lines As IEnumerable(Of String) = memoryCard
            If Not String.IsNullOrEmpty(path) Then lines = If(IO.File.Exists(path), IO.File.ReadAllLines(path), New String() {})
            Return lines.Where(Function(line) line.Trim <> "").Select(
                Function(line)
                    Dim parts = line.Split(" "c)
                    Return New DesfireFile With {.AppID = parts(0), .FileID = FromHex(parts(1))(0), .Key = parts(2), .Data = FromHex(parts(3))}
                End Function).ToList
        End Function

        Private Sub WriteCard(files As List(Of DesfireFile))
            Dim lines = files.Select(Function(f) String.Join(" ", f.AppID, ToHex({f.FileID}), f.Key, ToHex(f.Data))).ToList
            Dim path = Environment.GetEnvironmentVariable("DESKTOPREADER_CARDFILE")
            If String.IsNullOrEmpty(path) Then
                memoryCard = lines
            Else
                IO.File.WriteAllLines(path, lines)
            End If
        End Sub

        Private Shared Function ToHex(bytes As Byte()) As String
            Return BitConverter.ToString(bytes).Replace("-", "")
        End Function

        Private Shared Function FromHex(hex As String) As Byte()
            Return Enumerable.Range(0, hex.Length \ 2).Select(Function(i) Convert.ToByte(hex.Substring(i * 2, 2), 16)).ToArray
        End Function

    End Class

End Namespace
