' Declares one part of a Windows Forms form class; it holds the form's control fields and cleanup,
' and other partial parts of the same class can add the layout and event handling. Dispose
' releases the designer's component container before the base Form tears down its own resources.
' The controls are kept as Friend WithEvents fields, so any Handles clause in the class binds to
' whichever instance the field holds at the time. A Boolean flag and two Byte read-range defaults
' sit beside the controls as state for the rest of the class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOSDP_Demo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form is still disposed even if releasing the
        ' components throws.
        Try
            ' Components are released only on an explicit Dispose call, not during finalization,
            ' and the container stays Nothing until the designer creates it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to a WithEvents field moves its Handles-bound handlers to that
    ''' control, and setting the field to Nothing unhooks them.
    ''' </summary>
    Friend WithEvents LabelCardData As Label
    Friend WithEvents LabelParity2 As Label
    Friend WithEvents FlowLayoutPanelPINOutput As FlowLayoutPanel
    Friend WithEvents LabelParity4 As Label
    Friend WithEvents LabelPINData As Label
    Friend WithEvents LabelParity3 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents ComboBuzzerInput As ComboBox
    Friend WithEvents ComboLEDInput As ComboBox
    Friend WithEvents ProgressBarConnect As ProgressBar
    Friend WithEvents LabelDeviceInfo As Label
    Friend WithEvents ButtonLoadFromDevice As Button
    Friend WithEvents ComboBoxBuzzerLevel As ComboBox
    Friend WithEvents Label28 As Label
    Friend WithEvents TrackBarBuzzerLevel As TrackBar
    Friend WithEvents ButtonDeleteTemplate As Button
    Friend WithEvents TabPageTemplates As TabPage
    Friend WithEvents TableLayoutPanel7 As TableLayoutPanel
    Friend WithEvents ButtonTemplateNew As Button
    Friend WithEvents TextBoxTemplateDesc As TextBox
    Friend WithEvents CheckBacklight As CheckBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtVendorID As TextBox
    Friend WithEvents comboOSDPCodeFormat As ComboBox
    Friend WithEvents ComboOSDPCardDataReport As ComboBox
    Friend WithEvents ComboOSDPReadDirection As ComboBox
    Friend WithEvents ComboBaudRate As ComboBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents LabelCardHeader As Label
    Friend WithEvents LabelPinHeader As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents ComboHeaderByte As ComboBox
    Friend WithEvents ComboDataFormat As ComboBox
    Friend WithEvents ComboTerminator As ComboBox
    Friend WithEvents TxtProductName As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents btnSaveTemplate As Button
    Friend WithEvents btnSendConfig As Button
    Friend WithEvents ComboBoxEM400 As ComboBox
    Friend WithEvents ComboBoxHidCompatible As ComboBox
    Friend WithEvents TableLayoutPanel8 As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtHistory As RichTextBox
    Friend WithEvents txtManual As RichTextBox
    Friend WithEvents Label18 As Label

    ' da li je stisnuo ESC dok trazi update
    Dim OtkaziUpdate As Boolean

    ' CONSTANTS

    Private Const Em400ReadRangeDefault As Byte = 6
    ''' <summary>
    ''' Both defaults are Byte constants, so they must stay within 0 to 255, and their values are
    ''' built in wherever the constants are used.
    ''' </summary>
    Private Const HidReadRangeDefault As Byte = 3

End Class
