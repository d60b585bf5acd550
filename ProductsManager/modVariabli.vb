''' <summary>
''' Values shared by the windows: the OEM data and lists that ReadSettings reads from info.txt,
''' and the product row that frmMain hands to the product window it opens.
''' </summary>
Friend Module modVariabli

    Friend Structure OEMSettings
        Dim SoftwareName As String
        Dim Company As String
        Dim CompanyWeb As String
        Dim UpdateURL As String
        Dim DownloadFolder As String
        Dim Production As Boolean
        ''' <summary>Desktop reader type and its name.</summary>
        Dim USBReaders As List(Of KeyValuePair(Of Integer, String))
    End Structure

    Friend OEM As OEMSettings
    Friend MifareModes As New List(Of KeyValuePair(Of String, Byte))
    Friend MobileIDProviders As New List(Of KeyValuePair(Of String, Byte))
    Friend Interfaces As New List(Of KeyValuePair(Of String, Byte))
    Friend PhoneNFCProtocols As New List(Of KeyValuePair(Of String, Byte))
    Friend Credentials As New List(Of String)
    ''' <summary>OEM customers by configuration byte 277; this product holds none.</summary>
    Friend OEMCustomer As New List(Of KeyValuePair(Of String, Byte))
    ''' <summary>Configuration bytes 224..239 as uppercase hex when no BLE site ID is set.</summary>
    Friend FreeIDSIDstring As String = New String("0"c, 32)
    ''' <summary>The Products.xml row of the product window that frmMain opened last.</summary>
    Friend rowSelectedDevice As DataRow

End Module
