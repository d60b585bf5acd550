' Draws the label's text on one vertically centred line with no extra padding. RightAlignment
' edits a shared set of format flags, and OnPaint reads those flags each time it paints.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles
Public Class NoPaddingLabel
    Inherits Label

    ''' <summary>
    ''' Holds the format flags shared by RightAlignment and OnPaint; only the Right bit is changed,
    ''' and the other flags stay fixed.
    ''' </summary>
    Private flags As TextFormatFlags = TextFormatFlags.SingleLine Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding

    Public Property RightAlignment() As Boolean
        Get
            Return (flags And TextFormatFlags.Right) = TextFormatFlags.Right
        End Get
        Set(value As Boolean)
            If value Then
                flags = flags Or TextFormatFlags.Right
            Else
                flags = flags And Not TextFormatFlags.Right
            End If
            ' Repaints the control so the new alignment shows at once.
            Me.Invalidate()
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        TextRenderer.DrawText(e.Graphics, Me.Text, Me.Font, Me.ClientRectangle, Me.ForeColor, Color.Transparent, flags)
    End Sub
End Class
