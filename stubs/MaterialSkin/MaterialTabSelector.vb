' Stand-in for the MaterialSkin library, which no package registry here serves: a header strip that shows the pages of BaseTabControl and selects one on click.
Namespace MaterialSkin.Controls

    Public Class MaterialTabSelector
        Inherits Control

        ''' <summary>
        ''' The header colors are fixed here, whereas MaterialSkin takes the tab selector's colors
        ''' from the color scheme of its MaterialSkinManager.
        ''' </summary>
        Private Shared ReadOnly AccentColor As Color = Color.FromArgb(0, 121, 107)

        Private _baseTabControl As MaterialTabControl

        Public Sub New()
            DoubleBuffered = True
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Depth As Integer
        Public Property MouseState As MouseState

        Public Property BaseTabControl As MaterialTabControl
            Get
                Return _baseTabControl
            End Get
            Set(value As MaterialTabControl)
                If _baseTabControl IsNot Nothing Then
                    RemoveHandler _baseTabControl.SelectedIndexChanged, AddressOf BaseTabControlChanged
                    RemoveHandler _baseTabControl.ControlAdded, AddressOf BaseTabControlChanged
                    RemoveHandler _baseTabControl.ControlRemoved, AddressOf BaseTabControlChanged
                End If
                _baseTabControl = value
                If _baseTabControl IsNot Nothing Then
                    AddHandler _baseTabControl.SelectedIndexChanged, AddressOf BaseTabControlChanged
                    AddHandler _baseTabControl.ControlAdded, AddressOf BaseTabControlChanged
                    AddHandler _baseTabControl.ControlRemoved, AddressOf BaseTabControlChanged
                End If
                Invalidate()
            End Set
        End Property

        Private Sub BaseTabControlChanged(sender As Object, e As EventArgs)
            Invalidate()
        End Sub

        Private Function PageCount() As Integer
            Return If(_baseTabControl Is Nothing, 0, _baseTabControl.TabPages.Count)
        End Function

        ' Header i takes the i-th equal share of the width.
        Private Function HeaderBounds(index As Integer, count As Integer) As Rectangle
            Dim left = Width * index \ count
            Return New Rectangle(left, 0, Width * (index + 1) \ count - left, Height)
        End Function

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim count = PageCount()
            If count = 0 OrElse e.Button <> MouseButtons.Left Then Return
            Dim index = Math.Max(0, Math.Min(count - 1, e.X * count \ Math.Max(Width, 1)))
            ' The selected page changes at once here, whereas MaterialSkin animates the change of
            ' tab with a ripple and a moving indicator bar.
            _baseTabControl.SelectedIndex = index
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim count = PageCount()
            If count = 0 Then Return
            Dim g = e.Graphics
            Using selectedBrush As New SolidBrush(ForeColor), otherBrush As New SolidBrush(Color.Gray), barBrush As New SolidBrush(AccentColor),
                  format As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter}
                For i = 0 To count - 1
                    Dim bounds = HeaderBounds(i, count)
                    Dim selected = (i = _baseTabControl.SelectedIndex)
                    g.DrawString(_baseTabControl.TabPages(i).Text, Font, If(selected, selectedBrush, otherBrush), bounds, format)
                    If selected Then g.FillRectangle(barBrush, bounds.Left, bounds.Bottom - 3, bounds.Width, 3)
                Next
            End Using
        End Sub
    End Class

End Namespace
