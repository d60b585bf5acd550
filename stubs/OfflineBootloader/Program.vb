' Stand-in for the maker's offline-lock upload tool OfflineBootloader.exe, which no package registry here serves: reads the .ehx file it is given and reports what it read.
Namespace OfflineBootloader

    Module Program

        ''' <summary>
        ''' Prints the file's name, size and line count, and its Intel HEX data records (lines ":LLAAAA00...",
        ''' LL data bytes each). A missing argument or file exits with 1.
        ''' </summary>
        Function Main(args As String()) As Integer
            If args.Length = 0 Then
                Console.Error.WriteLine("Usage: OfflineBootloader <firmware.ehx>")
                Return 1
            End If
            Dim path = args(0)
            If Not IO.File.Exists(path) Then
                Console.Error.WriteLine("File not found: " & path)
                Return 1
            End If
            Dim lines = IO.File.ReadAllLines(path)
            Dim records = lines.Where(Function(line) line.StartsWith(":") AndAlso line.Length >= 9 AndAlso line.Substring(7, 2) = "00").ToList
            Dim dataBytes = records.Sum(Function(line) Convert.ToInt32(line.Substring(1, 2), 16))
            Console.WriteLine("File: {0}", IO.Path.GetFileName(path))
            Console.WriteLine("Size: {0} bytes, {1} lines", New IO.FileInfo(path).Length, lines.Length)
            Console.WriteLine("Data records: {0}, data bytes: {1}", records.Count, dataBytes)
            Return 0
        End Function

    End Module

End Namespace
