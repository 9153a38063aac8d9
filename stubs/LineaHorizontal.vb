' Stand-in for the maker's LineaHorizontal control: a thin control that draws a line in ColorLinea.
Imports System.Windows.Forms
Imports System.Drawing

Namespace Global.LineaHorizontal
    Public Class LineaHorizontal
        Inherits Control

        Private _colorLinea As Color = Color.Black

        Public Property ColorLinea As Color
            Get
                Return _colorLinea
            End Get
            Set(value As Color)
                _colorLinea = value
                Invalidate()
            End Set
        End Property

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Using lapiz As New Pen(_colorLinea)
                e.Graphics.DrawLine(lapiz, 0, Height \ 2, Width, Height \ 2)
            End Using
        End Sub
    End Class
End Namespace
