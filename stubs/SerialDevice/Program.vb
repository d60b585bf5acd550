' Stand-in for the devices on the serial line: reads request bytes from stdin and writes replies to stdout, behind a socat pseudo-terminal.
Namespace SerialDevice

    ''' <summary>
    ''' SerialDevice.exe PRODUCTCODE FAMILY STATEDIR LOGFILE [--password TEXT] [--wrong-password] [--lockout]
    ''' FAMILY: isde, gen2, osdp, eh259, ws4, pic, pic2, ex6, lcd (see Device). Runs until stdin ends.
    ''' </summary>
    Module Program
        ''' <summary>Bytes of an unfinished frame are dropped after this long without more.</summary>
        Const GapMilliseconds As Integer = 100

        Function Main(args As String()) As Integer
            If args.Length < 4 OrElse Not Device.Families.Contains(args(1)) Then
                Console.Error.WriteLine("usage: SerialDevice.exe PRODUCTCODE " & String.Join("|", Device.Families) &
                                        " STATEDIR LOGFILE [--password TEXT] [--wrong-password] [--lockout]")
                Return 2
            End If

            Dim output = Console.OpenStandardOutput()
            Dim dev As New Device(CInt(args(0)), args(1), args(2), args(3), output)
            For i = 4 To args.Length - 1
                Select Case args(i)
                    Case "--password"
                        i += 1
                        dev.SetPassword(args(i))
                    Case "--wrong-password"
                        dev.ConnectStatus = &HF6
                    Case "--lockout"
                        dev.ConnectStatus = &HF5
                    Case Else
                        Console.Error.WriteLine("unknown option " & args(i))
                        Return 2
                End Select
            Next

            ' A reader thread hands over each chunk as it comes, so the main loop can time out on a
            ' frame that stays unfinished.
            Dim chunks As New Concurrent.BlockingCollection(Of Byte())
            Dim reader As New Threading.Thread(
                Sub()
                    Dim input = Console.OpenStandardInput()
                    Dim buffer(4095) As Byte
                    Do
                        Dim count = input.Read(buffer, 0, buffer.Length)
                        If count <= 0 Then Exit Do
                        chunks.Add(buffer.Take(count).ToArray())
                    Loop
                    chunks.CompleteAdding()
                End Sub) With {.IsBackground = True}
            reader.Start()

            Dim pending As New List(Of Byte)
            Do
                Dim chunk As Byte() = Nothing
                If chunks.TryTake(chunk, If(pending.Count = 0, Threading.Timeout.Infinite, GapMilliseconds)) Then
                    pending.AddRange(chunk)
                    dev.Receive(pending)
                ElseIf chunks.IsCompleted Then
                    Exit Do
                Else
                    dev.Drop(pending)
                End If
            Loop
            Return 0
        End Function
    End Module

End Namespace
