Imports System.IO
Imports System.Threading

''' <summary>
''' Starts the serial device stand-in (stubs/SerialDevice) behind socat on a port link, for a
''' product code and window family, and reads what it logged and kept. Dispose stops it.
''' </summary>
Friend Class SerialStandIn
    Implements IDisposable

    Friend ReadOnly Port As String
    Friend ReadOnly StateDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly device As Process

    Friend Sub New(port As String, productCode As Integer, family As String, ParamArray options() As String)
        Me.Port = port
        Directory.CreateDirectory(StateDir)
        Dim repo = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."))
        File.Delete(port)
        Dim args = String.Join(" ", {port, productCode.ToString, family, StateDir, LogFile}.Concat(options))
        device = Process.Start(New ProcessStartInfo(Path.Combine(repo, "stubs", "SerialDevice", "start-device.sh"), args) With {.UseShellExecute = False})
        Dim limit = Date.Now.AddSeconds(10)
        ' The device writes its state files once it runs, after socat has linked the port; the link
        ' alone can still be the last run's, as a killed socat leaves it behind.
        While Not (File.Exists(port) AndAlso File.Exists(Path.Combine(StateDir, "config.bin"))) AndAlso Date.Now < limit
            Thread.Sleep(50)
        End While
    End Sub

    Friend ReadOnly Property LogFile As String
        Get
            Return Path.Combine(StateDir, "log.txt")
        End Get
    End Property

    ''' <summary>The lines the device logged so far, one a frame.</summary>
    Friend Function Log() As String()
        Return If(File.Exists(LogFile), File.ReadAllLines(LogFile), {})
    End Function

    ''' <summary>A file the device keeps in its state folder (config.bin, password.txt, address.bin, firmware.bin).</summary>
    Friend Function Kept(name As String) As Byte()
        Return File.ReadAllBytes(Path.Combine(StateDir, name))
    End Function

    ''' <summary>
    ''' Signals the device program behind socat: "STOP" and it answers nothing while its port stays
    ''' open, "CONT" and it goes on.
    ''' </summary>
    Friend Sub Signal(name As String)
        Process.Start("sh", $"-c ""kill -{name} $(cat /proc/{device.Id}/task/{device.Id}/children)""").WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not device.HasExited Then device.Kill()
        device.WaitForExit()
        File.Delete(Port)
        Directory.Delete(StateDir, True)
    End Sub
End Class
