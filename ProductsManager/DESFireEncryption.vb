' Loads key, application and file settings from an AES-encrypted file of name:value lines, where
' each recognised name overrides its field default. A missing file keeps every default, and the
' ReadOnly fields are fixed once the constructor returns.
Imports System
Imports System.IO

Public Class DesfireEncryption
    Friend ReadOnly defaultMasterKey As Boolean = True
    Friend ReadOnly CustomMasterKey As Byte() = AllZero
    Friend ReadOnly ApplicationID As Byte() = HexStringToByteArray("585052")
    Friend ReadOnly ApplicationKey As Byte() = AllZero
    Friend ReadOnly FileID As Byte = 1
    ''' <summary>
    ''' Stays True unless a decrypted line's text before its first colon equals CheckText, so a
    ''' missing file leaves it True.
    ''' </summary>
    Friend ReadOnly isCorrupted As Boolean = True

    Public Sub New(eFile As String)
        Dim CurrentLine As String
        Dim CurrentPieces As String()
        Try
            If File.Exists(eFile) Then
                ' A failed decryption returns Nothing rather than throwing.
                For Each CurrentLine In Split(DecryptStringFromBytes_Aes(File.ReadAllBytes(eFile), FileKey, HDDGUID), vbNewLine)
                    CurrentPieces = Split(CurrentLine, ":")
                    Select Case CurrentPieces(0)
                        Case "DefaultMaster"
                            Me.defaultMasterKey = CBool(CurrentLine.Replace("DefaultMaster:", ""))
                        Case "CustomMaster"
                            Me.CustomMasterKey = HexStringToByteArray(CurrentLine.Replace("CustomMaster:", ""))
                        Case "AID"
                            Me.ApplicationID = HexStringToByteArray(CurrentLine.Replace("AID:", ""))
                        Case "AKey"
                            Me.ApplicationKey = HexStringToByteArray(CurrentLine.Replace("AKey:", ""))
                        Case "FID"
                            ' Non-numeric text or values above 255, such as FID:300, make CByte
                            ' throw; the handler then reports it and keeps fields set by earlier
                            ' lines.
                            Me.FileID = CByte(CurrentLine.Replace("FID:", ""))
                        Case CheckText
                            Me.isCorrupted = False
                    End Select
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("Load encryption failed!{0}{1}{2}", vbNewLine, vbNewLine, ex.Message), "Loading encryption", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
