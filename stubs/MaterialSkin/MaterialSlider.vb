' Stand-in for the MaterialSkin library, which no package registry here serves: a slider whose Value (0 to RangeMax) follows the mouse.
Namespace MaterialSkin.Controls

    Public Class MaterialSlider
        Inherits Control

        Private Const ThumbRadius As Integer = 7
        ''' <summary>
        ''' The track and thumb color is fixed here, whereas MaterialSkin takes the slider's colors
        ''' from the color scheme of its MaterialSkinManager.
        ''' </summary>
        Private Shared ReadOnly AccentColor As Color = Color.FromArgb(0, 121, 107)

        Private _value As Integer = 50
        Private _rangeMax As Integer = 100
        Private _showText As Boolean = True
        Private _showValue As Boolean = True
        Private _valueSuffix As String = ""

        ' Raised whenever Value changes, by the mouse or by code.
        Public Event onValueChanged(sender As Object, newValue As Integer)

        Public Sub New()
            DoubleBuffered = True
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Depth As Integer
        Public Property MouseState As MouseState
        Public Property ValueMax As Integer

        Public Property RangeMax As Integer
            Get
                Return _rangeMax
            End Get
            Set(value As Integer)
                _rangeMax = Math.Max(value, 1)
                If _value > _rangeMax Then Me.Value = _rangeMax
                Invalidate()
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(value As Integer)
                value = Math.Max(0, Math.Min(_rangeMax, value))
                If value = _value Then Return
                _value = value
                Invalidate()
                RaiseEvent onValueChanged(Me, value)
            End Set
        End Property

        Public Property ShowText As Boolean
            Get
                Return _showText
            End Get
            Set(value As Boolean)
                _showText = value
                Invalidate()
            End Set
        End Property

        Public Property ShowValue As Boolean
            Get
                Return _showValue
            End Get
            Set(value As Boolean)
                _showValue = value
                Invalidate()
            End Set
        End Property

        Public Property ValueSuffix As String
            Get
                Return _valueSuffix
            End Get
            Set(value As String)
                _valueSuffix = If(value, "")
                Invalidate()
            End Set
        End Property

        ' The line the thumb runs along: Text on its left and the value on its right, when shown.
        Private Function TrackBounds() As Rectangle
            Dim left = ThumbRadius
            Dim right = Width - ThumbRadius
            If _showText AndAlso Text <> "" Then left += TextRenderer.MeasureText(Text, Font).Width
            If _showValue Then right -= TextRenderer.MeasureText(_rangeMax & _valueSuffix, Font).Width
            Return New Rectangle(left, Height \ 2, Math.Max(right - left, 1), 0)
        End Function

        Private Sub SetValueAt(x As Integer)
            Dim track = TrackBounds()
            Value = CInt(Math.Round((x - track.Left) * _rangeMax / track.Width))
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then SetValueAt(e.X)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button = MouseButtons.Left Then SetValueAt(e.X)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim track = TrackBounds()
            Dim thumbX = track.Left + track.Width * _value \ _rangeMax

            Using restPen As New Pen(Color.LightGray, 3), donePen As New Pen(AccentColor, 3), thumbBrush As New SolidBrush(AccentColor)
                g.DrawLine(restPen, track.Left, track.Top, track.Right, track.Top)
                g.DrawLine(donePen, track.Left, track.Top, thumbX, track.Top)
                g.FillEllipse(thumbBrush, thumbX - ThumbRadius, track.Top - ThumbRadius, 2 * ThumbRadius, 2 * ThumbRadius)
            End Using

            Using textBrush As New SolidBrush(ForeColor), format As New StringFormat With {.LineAlignment = StringAlignment.Center}
                If _showText AndAlso Text <> "" Then
                    g.DrawString(Text, Font, textBrush, New RectangleF(0, 0, track.Left - ThumbRadius, Height), format)
                End If
                If _showValue Then
                    format.Alignment = StringAlignment.Far
                    g.DrawString(_value & _valueSuffix, Font, textBrush, New RectangleF(track.Right + ThumbRadius, 0, Width - track.Right - ThumbRadius, Height), format)
                End If
            End Using
        End Sub
    End Class

End Namespace
