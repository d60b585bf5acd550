' Declares the controls of a MaterialSkin-styled form, along with read-only product settings and
' Win32 device-change message codes.
Imports System.Management
Imports DesktopReaderNoBio

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMTPAD_GEN2
    Inherits MaterialSkin.Controls.MaterialForm

    Private components As System.ComponentModel.IContainer

#Region "WIEGAND CARD FORMATS LIST"

#End Region
    ''' <summary>
    ''' WithEvents lets Handles clauses on methods bind to these controls' events.
    ''' </summary>
    Friend WithEvents lblDesicoDeviceInfo As Label
    Friend WithEvents btnCreateConfigCard As MaterialSkin.Controls.MaterialButton
    Friend WithEvents lblUSBReader As Label
    Friend WithEvents lblAboutDesktopReader As Label
    Friend WithEvents lblUseDesfireCard As Label
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents rbDesicoMSB As RadioButton
    Friend WithEvents rbDesicoLSB As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents btnEraseConfigCard As MaterialSkin.Controls.MaterialButton

    ''' <summary>
    ''' Being ReadOnly, this field and the ReaderName and Options fields can only be assigned in a
    ''' constructor or field initializer.
    ''' </summary>
    Private ReadOnly ProductCode As Integer
    Private ReadOnly ReaderName As String
    Private ProductFolder As String
    Private OtkaziUpdate As Boolean
    Private ReadOnly Options As String()
    ''' <summary>
    ''' Windows message code for device arrival and removal notifications.
    ''' </summary>
    Private Const WM_DEVICECHANGE As Integer = &H219
    Private Const DBT_DEVICEARRIVAL As Integer = &H8000
    ''' <summary>
    ''' &amp;H8004 is the Win32 event code for a completed device removal.
    ''' </summary>
    Private Const DBT_DEVICEREMOVE As Integer = &H8004

End Class
