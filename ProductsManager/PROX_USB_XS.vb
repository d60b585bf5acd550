'This class is used to communicate with the reader using USB-XS port.
'Applies to readers: PROX_USB_XS

Imports System.IO.Ports
Imports System.Management    'required for serial port watcher
Imports System.IO


Public Class PROX_USB_XS
    Implements IDisposable

#Region "Enumerators"
    Public Enum DataEncryptionDesfire As Byte
        Encyphered_AES = 0  'AES or 3DES 

    End Enum

    Friend Enum KeyTypeDesfire As Byte
        AES = 0
    End Enum


#End Region
#Region "Variables"
    ''' <summary>
    ''' Both watchers raise EventArrived on a WMI thread, not the UI thread, which is why
    ''' displayports changes the form only through frmPM.BeginInvoke.
    ''' </summary>
    Private WithEvents ArrivalWatcher As ManagementEventWatcher
    Private WithEvents RemovalWatcher As ManagementEventWatcher
    Private ArrivalQuery, RemovalQuery As WqlEventQuery
    ''' <summary>
    ''' COM port name of the detected reader, or empty when none is found. ExchangeMessagePROX2
    ''' opens the port under this name.
    ''' </summary>
    Friend USBComPort As String = ""
    Private comPort As SerialPort
    Private frmPM As frmMTPAD_GEN2
    Private disposedValue As Boolean
    Private ReadOnly portLock As New Object
#End Region

    Public Sub New(ByRef frmX As frmMTPAD_GEN2)
        frmPM = frmX
        comPort = New SerialPort With {
            .BaudRate = 115200,
            .ReadTimeout = 2000,
            .WriteTimeout = 2000
        }

        'Note using Win32_DeviceChangeEvent as the Event query instead of Win32_USBControllerDevice
        'In the Win32_USBControllerDevice version the event is fired only after the next plug/unplug anywhere on the USB tree
        'It essentually only writes the Plug/Unplug event of the previous plug/unplug event

        ArrivalQuery = New WqlEventQuery("Select * from Win32_DeviceChangeEvent WHERE EventType = 2")
        ' EventType 2 is device arrival and 3 is removal. Either one triggers a full rescan; the
        ' event itself is not inspected.
        ArrivalWatcher = New ManagementEventWatcher(ArrivalQuery)
        ArrivalWatcher.Start()

        RemovalQuery = New WqlEventQuery("Select * from Win32_DeviceChangeEvent WHERE EventType = 3")
        RemovalWatcher = New ManagementEventWatcher(RemovalQuery)
        RemovalWatcher.Start()

        ' Initial scan, so a reader plugged in before startup is found without waiting for a
        ' device event.
        displayports()

    End Sub

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
                ' Stopping the watchers ends the rescans, which would otherwise keep calling into
                ' frmPM.
                ArrivalWatcher.Stop()
                RemovalWatcher.Stop()
                ArrivalWatcher.Dispose()
                RemovalWatcher.Dispose()
                comPort.Dispose()
            End If

        End If
        disposedValue = True
    End Sub


    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
    End Sub

    Public Sub displayports()
        SyncLock portLock
        Try
            Dim readerName As String = ""
            Dim System_Devices = New ManagementObjectSearcher("root\cimv2", "SELECT * FROM Win32_SerialPort").Get
            For Each deviceName As ManagementObject In System_Devices
                Try
                    ' Only the first serial port whose PNPDeviceID carries this vendor and product
                    ' ID is taken.
                    If deviceName.Properties("PNPDeviceID").Value.ToString.ToUpper.Contains("VID_04D8&PID_E777") Then
                        ' A name like "USB Serial Device (COM4)" yields "COM4". A name without "("
                        ' throws here, and the inner Catch skips that device.
                        readerName = deviceName.Properties("Name").Value.ToString.Split(New String() {"(", ")"}, StringSplitOptions.None)(1)
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next
            ' The form is touched only when the port changes. An empty readerName disables the
            ' reader buttons and clears the label.
            If USBComPort <> readerName Then
                USBComPort = readerName
                frmPM.BeginInvoke(Sub()
                                 Dim r As Boolean = readerName <> ""
                                 frmPM.lblUSBReader.Enabled = r
                                 frmPM.btnCreateConfigCard.Enabled = r
                                 frmPM.btnEraseConfigCard.Enabled = r
                                 frmPM.lblAboutDesktopReader.Text = readerName
                             End Sub)
            End If
        Catch ex As Exception

        End Try
        End SyncLock

    End Sub
    Private Sub w_EventArrived(sender As Object, e As EventArrivedEventArgs) Handles ArrivalWatcher.EventArrived, RemovalWatcher.EventArrived
        displayports()
    End Sub

#Region "CommunicationToReader"
    'Function sends a command in correct message format to the reader
    'PROX_USB_XS communication protocol:
    'Byte 1: 'V'              Start byte of the message
    'Byte 2: L                Length of the message data (payload)
    'Byte 3: C                Command number
    'Byte 4... Byte L+3: Data payload
    'Byte L+1 .. L+2: CRC     Calculated CRC
    'The function returns the payload - without any header info
    'If the answer has an error code in byte 3, the method will return Nothing and an error message will be displayed
    Friend Function ExchangeMessagePROX2(ByVal command As Byte, ByVal data() As Byte) As Byte()

        Try

            'Check if the desktop reader was disconnected
            If comPort IsNot Nothing AndAlso comPort.IsOpen AndAlso comPort.PortName <> USBComPort Then comPort.Close()
            If comPort Is Nothing OrElse Not comPort.IsOpen Then
                ' PortName is assigned only while the port is closed, so a changed USBComPort
                ' takes effect at the next open here. An empty USBComPort makes Open throw, which
                ' the Catch reports.
                comPort.PortName = USBComPort
                comPort.Open()
            End If

            'Create send message
            Dim message(data.Length + 4) As Byte   'start byte + length byte + command + data + CRC
            message(0) = &H56 'start byte 'V'
            ' The length counts the command plus the data. More than 254 data bytes overflows the
            ' Byte conversion, which the Catch reports as a communication error.
            message(1) = CType(data.Length + 1, Byte) 'Length byte, length is from the command code on
            message(2) = command 'command
            If data.Length > 0 Then Buffer.BlockCopy(data, 0, message, 3, data.Length)
            Buffer.BlockCopy(fnCRC(message, 1, message.Length - 3), 0, message, message.Length - 2, 2)
            'Send message
            comPort.DiscardInBuffer()
            ' Input is discarded just before writing, so the first byte read is the reply's start
            ' byte and not leftovers such as the unread CRC of an earlier error reply.
            comPort.Write(message, 0, message.Length)

            If command = &HF0 Then 'jump to bootlader command. The reader will reboot immediatly and no valid response is returned. Therefore we do not wait for response
                ' A non-Nothing result tells the caller the command was sent, even though no reply
                ' is read.
                Return (New Byte(2) {})
            Else
                'Receive data from the reader
                Dim startByte As Byte = CByte(comPort.ReadByte())
                ' ReadByte waits at most ReadTimeout (2000 ms). A timeout throws and is reported
                ' by the Catch.
                If startByte <> &H56 Then
                    MsgBox($"Wrong start byte: {startByte}")
                    Return Nothing
                End If

                Dim lengthByte As Integer = comPort.ReadByte()
                ' Holds lengthByte + 1 bytes: index 0 the length, 1 the echoed command, 2 the
                ' error code, then the rest of the reply. The CRC is read separately.
                Dim rxMessage(lengthByte) As Byte
                rxMessage(0) = CByte(lengthByte)
                ReadAll(rxMessage, 1, lengthByte)
                Dim command2 As Byte = rxMessage(1)
                If command <> command2 Then
                    MsgBox($"Wrong command: {command2}")
                    Return Nothing
                End If

                ' A reply with fewer than 2 bytes after the length makes this index throw, which
                ' is reported as a communication error.
                Dim errorCode As Byte = rxMessage(2)
                Select Case errorCode
                    ' &HD9 is treated as success, so callers receive data for it just as for OK.
                    Case &H0, &HD9 'if errorCode is 0 or 217 - ERR_APP_EXISTS, no exception thrown, process data 
                        Dim CRC(1) As Byte
                        ' The CRC is read only on this path. For other error codes it stays in the
                        ' input buffer until the next send discards it.
                        ReadAll(CRC, 0, 2)

                        If BitConverter.ToUInt16(CRC, 0) <> BitConverter.ToUInt16(fnCRC(rxMessage, 0, 0), 0) Then
                            MsgBox("CRC error")
                            Return Nothing
                        Else
                            'Return data from payload of received message (from byte 2 to total length minus 2 (lengthByte)) -1
                            Dim rxData(lengthByte - 2) As Byte
                            ' The returned array keeps the error code at index 0, followed by the
                            ' data. With lengthByte 5, rxMessage is [5, cmd, err, d0, d1, d2] and
                            ' the result is [err, d0, d1, d2].
                            Buffer.BlockCopy(rxMessage, 2, rxData, 0, lengthByte - 1)
                            Return rxData
                        End If
                    Case Else
                        ' GetName gives Nothing for codes outside the enum, leaving the name
                        ' blank. rxMessage(3) needs a lengthByte of at least 3; otherwise the
                        ' Catch reports it.
                        MsgBox($"Received Error code: {[Enum].GetName(GetType(ReaderErrorCodesUSB), errorCode)} ({errorCode}), Error data: {rxMessage(3)}")
                End Select
                Return Nothing
            End If

        Catch ex As Exception
            MsgBox($"Communication error: {ex.Message}")
        End Try
        Return Nothing

    End Function

    Private Sub ReadAll(target() As Byte, offset As Integer, count As Integer)
        While count > 0
            Dim n As Integer = comPort.Read(target, offset, count)
            offset += n
            count -= n
        End While
    End Sub

    ''' <summary>
    ''' Codes arrive at index 2 of rxMessage. Only OK and ERR_APP_EXISTS let ExchangeMessagePROX2
    ''' return data.
    ''' </summary>
    Friend Enum ReaderErrorCodesUSB As Byte
        OK = &H0
        NO_RESPONSE_FROM_BLE_MODULE = &HD6   ' 214 - No BLE response from reader
        ERR_FILE_TYPE = &HD7    '215 - unknown / incorrect file type
        ERR_FILE_SIZE = &HD8    '216 - file size too big
        ERR_APP_EXISTS = &HD9 '217
        ERR_CARD_IS_NOT_DESFIRE = &HDA '218
        ERR_CLRC663_GET_CARD_VERSION = &HDB '219 - CLRC663 error reading card version (wrong card?)
        ERR_CLRC663_DELETE_FILE = &HDC '220 - CLRC663 error deleting file
        ERR_CLRC663_GET_FILE_SIZE = &HDD '221 - CLRC663 error getting file size
        ERR_CLRC663_GET_FILE_IDs = &HDE '222 - CLRC663 error getting the FileIDs
        ERR_CLRC663_WRITE_DATA = &HDF   '223 - CLRC663 error writing data (write another file, change key etc. failed)
        ERR_CLRC663_CREATE_FILE = &HE0  '224 - CLRC663 error creating file
        ERR_CLRC663_CHANGE_KEY = &HE1   '225 - CLRC663 error changing keys
        ERR_CLRC663_CREATE_APP = &HE2   '226 - CLRC663 error creating application on desfire
        ERR_CLRC663_DELETE_APP = &HE3   '227 - CLRC663 error deleting application
        ERR_CLRC663_READ_DATA_LEN = &HE4    '228 - CLRC663 error data length to read is more than the passed buffer
        ERR_CLRC663_READ_DATA = &HE5    '229 - CLRC663 error reading data from Desfire
        ERR_CLRC663_AUTHENTICATE = &HE6 '230 - CLRC663 authentication failed - wrong key?
        ERR_CLRC663_SELECT_APP = &HE7   '231 - CLRC663 error selecting application (wrong AID maybe?)
        ERR_CLRC663_ISO14443_B_TASK = &HE8  '232 - CLRC663 InitRF() ISO14443 Task A failed - no card or more than one card found?
        ERR_CLRC663_SELECT_CARD = &HE9  '233 - CLRC663 did not select a card (ISO14443-3 not completed?)
        ERR_CLRC663_SAME_CARD_IN_FIELD = &HEA   '234 - CLRC663 same card in RF field
        ERR_NO_CARD_ON_READER = &HEB    '235 - No card on the reader
        CLRC663_CMD_IN_PROGRESS = &HEC  '236 - CLRC663 command is already sent to the reader, cannot do several at once
        ERR_CLRC663_WHILE_LOOP_TIMEOUT = &HED   '237 - CLRC663 while loop did not finish at reset and write last command to CLRC663
        ERR_CLRC663_TIMER_TIMEOUT = &HEE    '238 - CLRC663 timer timeout
        ERR_CONFIG_SECURE_CRC = &HEF
        ERR_CREDIT_VALUE = &HF0
        ERR_CONFIG_CSN = &HF1
        ERR_CONFIG_DATA_LENGTH = &HF2
        ERR_NO_CREDIT = &HF3
        ERR_CONFIG_NEW_PASSWORD = &HF4
        ERR_CONFIG_MAX_NUMBER_OF_ENTRIES = &HF5
        ERR_CONFIG_PASSWORD = &HF6
        Err_Address = &HF7    'ERR_ADDRESS
        ERR_CONFIGURATOION = &HF8
        ERR_CONFIG_PIC_MEMORY_PROBLEM = &HF9
        ERR_BLOCK_NUMBER = &HFA    'ERR_WRONG_BLOCK_NUMBER
        ERR_CRC = &HFB    'ERR_PROX2_CRC_BAD, 'Error in Proximity 2 code
        ERR_COMMAND = &HFC    'ERR_PROX2COMMAND_BAD, 'Error in Proximity 2 command
        ERR_DEVICE_ADDRESS = &HFD    'ERR_PROX2ADDRESS_BAD, 'Error in Proximity 2 Device Address in the message
        ERR_MSG_SIZE = &HFE    'ERR_PROX2MSG_SIZE, 'Error in size of Proximity 2 message
        UNKNOWN_ERROR = &HFF    'ERR_GENERAL, 'Unknown error
    End Enum
#End Region

End Class
