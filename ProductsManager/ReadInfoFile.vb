Imports System.Reflection
''' <summary>
''' Reads settings from info.txt in the application folder and loads them into the shared OEM values
''' and several shared lists. A single-value tag such as "&lt;Company&gt;" takes its value from the
''' line right after it. A section runs from a start tag to its matching end tag, and each line
''' inside it is split into a number and a text. Any exception ends the read and shows a message
''' box.
''' </summary>
Module ReadInfoFile

    Friend Sub ReadSettings()
        Try
            ' OEM is reset before its fields are loaded from the file.
            OEM = Nothing
            ' A missing or unreadable file throws here, so the catch handles it and nothing is
            ' loaded.
            Dim myFileLines() As String = IO.File.ReadAllLines(My.Application.Info.DirectoryPath & "\info.txt")
            ' Tags match only if the whole line is exactly equal, including case.
            Dim indexStart As Integer = Array.FindIndex(myFileLines, Function(x) x = "<Software>")
            OEM.SoftwareName = myFileLines(indexStart + 1)
            indexStart = Array.FindIndex(myFileLines, Function(x) x = "<Company>")
            OEM.Company = myFileLines(indexStart + 1)
            indexStart = Array.FindIndex(myFileLines, Function(x) x = "<Company web>")
            OEM.CompanyWeb = myFileLines(indexStart + 1)
            indexStart = Array.FindIndex(myFileLines, Function(x) x = "<Update URL>")
            OEM.UpdateURL = myFileLines(indexStart + 1)
            indexStart = Array.FindIndex(myFileLines, Function(x) x = "<Download folder>")
            OEM.DownloadFolder = myFileLines(indexStart + 1)
            indexStart = Array.FindIndex(myFileLines, Function(x) x = "<Production>")
            ' The value must be text that CBool accepts, such as "True" or "1". Any other text
            ' throws, and every later section is skipped.
            OEM.Production = CBool(myFileLines(indexStart + 1))

            Dim myList() As String
            Dim counterStart As Integer = Array.FindIndex(myFileLines, Function(x) x = "<Mifare modes>") + 1
            Dim counterEnd As Integer = Array.FindIndex(myFileLines, Function(x) x = "<End Mifare modes>") - 1
            For counter = counterStart To counterEnd
                ' Field 0 must fit in a Byte (0 to 255). A line with no "|" has no field 1 and
                ' throws.
                myList = Split(myFileLines(counter), "|")
                ' Here the second field is a resource key, and the label shown is its
                ' localized string.
                MifareModes.Add(New KeyValuePair(Of String, Byte)(My.Resources.ResourceManager.GetString(myList(1)), CByte(myList(0))))
            Next

            counterStart = Array.FindIndex(myFileLines, Function(x) x = "<Mobile ID Providers>") + 1
            counterEnd = Array.FindIndex(myFileLines, Function(x) x = "<End Mobile ID Providers>") - 1
            For counter = counterStart To counterEnd
                myList = Split(myFileLines(counter), "|")
                MobileIDProviders.Add(New KeyValuePair(Of String, Byte)(myList(1), CByte(myList(0))))
            Next

            counterStart = Array.FindIndex(myFileLines, Function(x) x = "<Interfaces>") + 1
            counterEnd = Array.FindIndex(myFileLines, Function(x) x = "<End Interfaces>") - 1
            For counter = counterStart To counterEnd
                myList = Split(myFileLines(counter), "|")
                Interfaces.Add(New KeyValuePair(Of String, Byte)(myList(1), CByte(myList(0))))
            Next

            counterStart = Array.FindIndex(myFileLines, Function(x) x = "<Phone NFC protocol>") + 1
            counterEnd = Array.FindIndex(myFileLines, Function(x) x = "<End Phone NFC protocol>") - 1
            For counter = counterStart To counterEnd
                myList = Split(myFileLines(counter), "|")
                PhoneNFCProtocols.Add(New KeyValuePair(Of String, Byte)(myList(1), CByte(myList(0))))
            Next

            counterStart = Array.FindIndex(myFileLines, Function(x) x = "<Credentials>") + 1
            ' No -1 here, so the loop stops one line before the end tag.
            counterEnd = Array.FindIndex(myFileLines, Function(x) x = "<End Credentials>")
            ' With adjacent tags, start equals end, so the loop is skipped.
            If counterStart < counterEnd Then
                For counter = counterStart To counterEnd - 1
                    ' Credential lines are stored whole, without splitting on "|".
                    Credentials.Add(myFileLines(counter))
                Next
            End If

            ' USBReaders gets a new list on each call, but the other lists are not cleared here,
            ' so they are added to.
            OEM.USBReaders = New List(Of KeyValuePair(Of Integer, String))
            counterStart = Array.FindIndex(myFileLines, Function(x) x = "<USB Readers>") + 1
            counterEnd = Array.FindIndex(myFileLines, Function(x) x = "<End USB Readers>") - 1
            For counter = counterStart To counterEnd
                myList = Split(myFileLines(counter), "|")
                ' Field 0 is the number for the reader, and field 1 is its text.
                OEM.USBReaders.Add(New KeyValuePair(Of Integer, String)(CInt(myList(0)), myList(1)))
            Next

        Catch ex As Exception
            ' Entries added before a failure stay in their lists.
            MsgBox(MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message, MsgBoxStyle.OkOnly, OEM.SoftwareName)
        End Try
    End Sub
End Module
