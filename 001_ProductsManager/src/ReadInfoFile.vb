Imports System.Reflection
Module ReadInfoFile

    Friend Sub ReadSettings()
        Try
            OEM = Nothing
            Dim myFileLines() As String = IO.File.ReadAllLines(My.Application.Info.DirectoryPath & "\info.txt")
            Dim indexStart As Integer = Array.FindIndex(myFileLines, Function(x) x = "<Software>")
            OEM.SoftwareName = myFileLines(indexStart + 1)

            Dim myList() As String
            Dim counterStart As Integer = Array.FindIndex(myFileLines, Function(x) x = "<Mifare modes>") + 1
            Dim counterEnd As Integer = Array.FindIndex(myFileLines, Function(x) x = "<End Mifare modes>") - 1
            For counter = counterStart To counterEnd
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
            If counterStart < counterEnd Then
                For counter = counterStart To counterEnd - 1
                    ' Credential lines are stored whole, without splitting on "|".
                    Credentials.Add(myFileLines(counter))
                Next
            End If

        Catch ex As Exception
            ' Entries added before a failure stay in their lists.
            MsgBox(MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message, MsgBoxStyle.OkOnly, OEM.SoftwareName)
        End Try
    End Sub
End Module
