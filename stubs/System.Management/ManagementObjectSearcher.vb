' Stand-in for WMI's System.Management (Mono leaves it unimplemented): Win32_SerialPort rows built from this machine's serial ports.
Imports System.Runtime.InteropServices

Namespace System.Management

    ''' <summary>
    ''' Runs a WQL "SELECT * FROM class" query. Only Win32_SerialPort has rows here: one for each
    ''' name that SerialPort.GetPortNames gives, with the properties Name and PNPDeviceID.
    ''' </summary>
    Public Class ManagementObjectSearcher
        Private ReadOnly queryString As String

        ''' <summary>The scope (e.g. "root\cimv2") is the only one there is, so it is not kept.</summary>
        Public Sub New(scope As String, queryString As String)
            Me.queryString = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim rows As New List(Of ManagementObject)
            Dim className = Text.RegularExpressions.Regex.Match(queryString, "\bFROM\s+(\w+)", Text.RegularExpressions.RegexOptions.IgnoreCase).Groups(1).Value
            If String.Equals(className, "Win32_SerialPort", StringComparison.OrdinalIgnoreCase) Then
                For Each port In IO.Ports.SerialPort.GetPortNames()
                    Dim pnp = PnpDeviceId(port)
                    Dim description = If(pnp.StartsWith("USB\"), "USB Serial Device", "Communications Port")
                    rows.Add(New ManagementObject(New Dictionary(Of String, Object) From {
                        {"Name", $"{description} ({port})"},
                        {"PNPDeviceID", pnp}}))
                Next
            End If
            Return New ManagementObjectCollection(rows)
        End Function

        ''' <summary>
        ''' The port's device instance ID: first from WMI_SERIALPORT_PNP ("port=ID" pairs separated by
        ''' ";", e.g. "/dev/ttyUSB9=USB\VID_04D8&amp;PID_000A\0001"), then from the USB device above the
        ''' tty in /sys (idVendor, idProduct, serial), else empty.
        ''' </summary>
        Private Shared Function PnpDeviceId(port As String) As String
            For Each pair In (If(Environment.GetEnvironmentVariable("WMI_SERIALPORT_PNP"), "")).Split(";"c)
                Dim parts = pair.Split({"="c}, 2)
                If parts.Length = 2 AndAlso parts(0).Trim() = port Then Return parts(1).Trim()
            Next

            Dim folder = RealPath("/sys/class/tty/" & IO.Path.GetFileName(port))
            Do While folder IsNot Nothing AndAlso folder.Length > 1
                If IO.File.Exists(folder & "/idVendor") AndAlso IO.File.Exists(folder & "/idProduct") Then
                    Dim serial = If(IO.File.Exists(folder & "/serial"), IO.File.ReadAllText(folder & "/serial").Trim(), "0")
                    Return $"USB\VID_{IO.File.ReadAllText(folder & "/idVendor").Trim().ToUpper()}&PID_{IO.File.ReadAllText(folder & "/idProduct").Trim().ToUpper()}\{serial}"
                End If
                folder = IO.Path.GetDirectoryName(folder)
            Loop
            Return ""
        End Function

        <DllImport("libc", EntryPoint:="realpath")>
        Private Shared Function realpath(path As String, resolved As IntPtr) As IntPtr
        End Function

        <DllImport("libc", EntryPoint:="free")>
        Private Shared Sub free(p As IntPtr)
        End Sub

        ''' <summary>The path with its symbolic links resolved (the /sys class entries are links), or Nothing.</summary>
        Private Shared Function RealPath(path As String) As String
            Dim p = realpath(path, IntPtr.Zero)
            If p = IntPtr.Zero Then Return Nothing
            Dim result = Marshal.PtrToStringAnsi(p)
            free(p)
            Return result
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable(Of ManagementObject)

        Private ReadOnly rows As List(Of ManagementObject)

        Friend Sub New(rows As List(Of ManagementObject))
            Me.rows = rows
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of ManagementObject) Implements IEnumerable(Of ManagementObject).GetEnumerator
            Return rows.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As Collections.IEnumerator Implements Collections.IEnumerable.GetEnumerator
            Return rows.GetEnumerator()
        End Function
    End Class

    Public Class ManagementObject
        Public ReadOnly Property Properties As PropertyDataCollection

        Friend Sub New(values As Dictionary(Of String, Object))
            Properties = New PropertyDataCollection(values)
        End Sub
    End Class

    Public Class PropertyDataCollection
        Private ReadOnly values As Dictionary(Of String, Object)

        Friend Sub New(values As Dictionary(Of String, Object))
            Me.values = New Dictionary(Of String, Object)(values, StringComparer.OrdinalIgnoreCase)
        End Sub

        ''' <summary>An unknown property name throws, as WMI does ("Not found").</summary>
        Default Public ReadOnly Property Item(propertyName As String) As PropertyData
            Get
                If Not values.ContainsKey(propertyName) Then Throw New ManagementException("Not found")
                Return New PropertyData(values(propertyName))
            End Get
        End Property
    End Class

    Public Class PropertyData
        Public ReadOnly Property Value As Object

        Friend Sub New(value As Object)
            Me.Value = value
        End Sub
    End Class

    Public Class ManagementException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace
