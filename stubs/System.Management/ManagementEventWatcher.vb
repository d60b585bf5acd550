' Stand-in for WMI's System.Management (Mono leaves it unimplemented): a device-change watcher that sees serial ports come and go.
Namespace System.Management

    Public Class WqlEventQuery
        Friend ReadOnly QueryText As String

        Public Sub New(queryOrEventClassName As String)
            QueryText = queryOrEventClassName
        End Sub
    End Class

    Public Class EventArrivedEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Watches for Win32_DeviceChangeEvent. The only devices seen here are serial ports: once a
    ''' second the watcher compares SerialPort.GetPortNames with the last list and raises
    ''' EventArrived on a pool thread (as WMI raises it on its own thread) for an arrival
    ''' ("EventType = 2" in the query), a removal ("EventType = 3") or either (no EventType).
    ''' </summary>
    Public Class ManagementEventWatcher
        Public Event EventArrived(sender As Object, e As EventArrivedEventArgs)

        Private ReadOnly eventType As Integer
        Private knownPorts As String()
        Private timer As Threading.Timer

        Public Sub New(query As WqlEventQuery)
            Dim m = Text.RegularExpressions.Regex.Match(query.QueryText, "EventType\s*=\s*(\d+)", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If m.Success Then eventType = CInt(m.Groups(1).Value)
        End Sub

        Public Sub Start()
            knownPorts = IO.Ports.SerialPort.GetPortNames()
            timer = New Threading.Timer(AddressOf Poll, Nothing, 1000, Threading.Timeout.Infinite)
        End Sub

        Public Sub [Stop]()
            If timer IsNot Nothing Then
                timer.Dispose()
                timer = Nothing
            End If
        End Sub

        Public Sub Dispose()
            [Stop]()
        End Sub

        Private Sub Poll(state As Object)
            Dim ports = IO.Ports.SerialPort.GetPortNames()
            Dim arrived = ports.Except(knownPorts).Any()
            Dim removed = knownPorts.Except(ports).Any()
            knownPorts = ports
            If (arrived AndAlso eventType <> 3) OrElse (removed AndAlso eventType <> 2) Then
                RaiseEvent EventArrived(Me, New EventArrivedEventArgs())
            End If
            ' Re-armed only after the handlers return, so polls never overlap.
            Dim t = timer
            If t IsNot Nothing Then
                Try
                    t.Change(1000, Threading.Timeout.Infinite)
                Catch ex As ObjectDisposedException
                End Try
            End If
        End Sub
    End Class

End Namespace
