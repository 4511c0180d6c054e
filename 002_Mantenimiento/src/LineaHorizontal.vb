Namespace LineaHorizontal

    ''' <summary>A horizontal line across the control, drawn in ColorLinea.</summary>
    Public Class LineaHorizontal
        Inherits UserControl

        Private _colorLinea As Color = Color.Black

        Public Property ColorLinea As Color
            Get
                Return _colorLinea
            End Get
            Set(value As Color)
                _colorLinea = value
                ' Repaints, so the new colour shows at once rather than at the next unrelated
                ' paint.
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using pincel As New Pen(_colorLinea)
                ' A one-pixel pen draws along the top row, y 0, from the left edge to Width. The
                ' pen is disposed after each paint.
                e.Graphics.DrawLine(pincel, 0, 0, Width, 0)
            End Using
        End Sub
    End Class

End Namespace
