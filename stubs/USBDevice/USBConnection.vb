' Stand-in for the maker's USB HID library USBDevice (offline locks), which no package registry here serves: one simulated lock, set by environment variables.
Namespace USBDevice

    ''' <summary>
    ''' A connection to the lock with the given USB product and vendor ID. The simulated lock is read
    ''' from environment variables at every call:
    ''' OFFLINELOCK_MODE: "normal" (product ID 3Fh) or "bootloader" (product ID 3Ch); unset, no lock.
    ''' OFFLINELOCK_PRODUCT: the product code it reports (0-255); unset, 0.
    ''' OFFLINELOCK_FIRMWARE and OFFLINELOCK_BOOTLOADER: its versions as major.minor (e.g. 1.5); unset, 0.0.
    ''' A change of OFFLINELOCK_MODE is a plug, unplug or restart: USBEvent is raised for it.
    ''' </summary>
    Public Class USBConnection

        Public Event USBEvent(sender As Object, connected As Boolean)

        Const LockVendorId As Integer = &H4D8
        Const NormalProductId As Integer = &H3F
        Const BootloaderProductId As Integer = &H3C
        Const PollMilliseconds As Integer = 500

        Private ReadOnly productId As Integer
        Private ReadOnly vendorId As Integer
        Private ReadOnly context As Threading.SynchronizationContext
        Private ReadOnly watch As Threading.Timer
        Private lastAttached As Boolean

        Public Sub New(productId As Integer, vendorId As Integer)
            Me.productId = productId
            Me.vendorId = vendorId
            ' Events go to the thread that made the connection (a form's), as a device notification would.
            context = Threading.SynchronizationContext.Current
            lastAttached = DeviceAttached
            watch = New Threading.Timer(AddressOf CheckAttached, Nothing, PollMilliseconds, PollMilliseconds)
        End Sub

        Public ReadOnly Property DeviceAttached As Boolean
            Get
                If vendorId <> LockVendorId Then Return False
                Select Case Environment.GetEnvironmentVariable("OFFLINELOCK_MODE")
                    Case "normal"
                        Return productId = NormalProductId
                    Case "bootloader"
                        Return productId = BootloaderProductId
                End Select
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Sends one 65-byte report and returns the lock's 65-byte reply, or Nothing when no lock is
        ''' attached or the lock does not answer the frame. The simulated lock answers at once, so the
        ''' flags and the timeout make no difference here.
        ''' </summary>
        Public Function SendData(buf As Byte(), send As Boolean, receive As Boolean, timeout As Integer) As Byte()
            If Not DeviceAttached OrElse productId <> NormalProductId Then Return Nothing
            Dim reply(64) As Byte
            Array.Copy(buf, reply, 4)
            If buf(2) = &H4 AndAlso buf(3) = &HA1 AndAlso buf(4) = &HA5 Then
                ' Version request: product code, firmware major.minor, bootloader major.minor.
                Dim firmware = Version.Parse(If(Environment.GetEnvironmentVariable("OFFLINELOCK_FIRMWARE"), "0.0"))
                Dim bootloader = Version.Parse(If(Environment.GetEnvironmentVariable("OFFLINELOCK_BOOTLOADER"), "0.0"))
                reply(4) = CByte(If(Environment.GetEnvironmentVariable("OFFLINELOCK_PRODUCT"), "0"))
                reply(5) = CByte(firmware.Major)
                reply(6) = CByte(firmware.Minor)
                reply(7) = CByte(bootloader.Major)
                reply(8) = CByte(bootloader.Minor)
                Return reply
            End If
            If buf(2) = &H15 AndAlso buf(3) = &H12 Then
                ' Enter bootloader: the lock restarts as the bootloader device.
                Environment.SetEnvironmentVariable("OFFLINELOCK_MODE", "bootloader")
                Return reply
            End If
            Return Nothing
        End Function

        Private Sub CheckAttached(state As Object)
            Dim attached = DeviceAttached
            If attached = lastAttached Then Return
            lastAttached = attached
            If context Is Nothing Then
                OnUSBEvent(attached)
            Else
                context.Post(Sub() OnUSBEvent(attached), Nothing)
            End If
        End Sub

        Private Sub OnUSBEvent(connected As Boolean)
            RaiseEvent USBEvent(Me, connected)
        End Sub

    End Class

    ''' <summary>The library's hex-file type. Callers only declare a field of it, so it has no members here.</summary>
    Public Class HexFile
    End Class

End Namespace
