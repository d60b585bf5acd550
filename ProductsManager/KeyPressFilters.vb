Friend Module KeyPressFilters

    ''' <summary>
    ''' True rejects the key. Letters, digits, space and codes 8, 3 and 127 pass, as in TextBoxASCII.
    ''' </summary>
    Friend Function isNameText(c As Integer) As Boolean
        Return Not (c > 47 And c < 58) AndAlso Not (c > &H40 And c < &H5B) AndAlso Not (c > &H60 And c < &H7B) AndAlso c <> 8 AndAlso c <> 3 AndAlso c <> 127 AndAlso c <> 32
    End Function

End Module
