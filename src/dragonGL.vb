Namespace dragonGL
    ''' <summary>
    ''' A label that paints its text over a gradient from LabelGradientColor1 on the left to
    ''' LabelGradientColor2 on the right, greyed while disabled.
    ''' </summary>
    Public Class dragonGL
        Inherits Control

        Private m_LabelText As String = String.Empty
        Private m_LabelFont As Font = Control.DefaultFont
        Private m_LabelTextAlignment As ContentAlignment = ContentAlignment.MiddleCenter
        Private m_LabelGradientColor1 As Color = Color.White
        Private m_LabelGradientColor2 As Color = Color.LightGray

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property LabelText() As String
            Get
                Return m_LabelText
            End Get
            Set(ByVal value As String)
                m_LabelText = value
                Invalidate()
            End Set
        End Property

        Public Property LabelFont() As Font
            Get
                Return m_LabelFont
            End Get
            Set(ByVal value As Font)
                m_LabelFont = value
                Invalidate()
            End Set
        End Property

        Public Property LabelTextAlignment() As ContentAlignment
            Get
                Return m_LabelTextAlignment
            End Get
            Set(ByVal value As ContentAlignment)
                m_LabelTextAlignment = value
                Invalidate()
            End Set
        End Property

        Public Property LabelGradientColor1() As Color
            Get
                Return m_LabelGradientColor1
            End Get
            Set(ByVal value As Color)
                m_LabelGradientColor1 = value
                Invalidate()
            End Set
        End Property

        Public Property LabelGradientColor2() As Color
            Get
                Return m_LabelGradientColor2
            End Get
            Set(ByVal value As Color)
                m_LabelGradientColor2 = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            GradientPainter.Paint(e.Graphics, ClientRectangle, m_LabelGradientColor1, m_LabelGradientColor2, Enabled, m_LabelText, m_LabelFont, m_LabelTextAlignment)
        End Sub
    End Class

    ''' <summary>
    ''' The painting that the gradient label and the gradient button share.
    ''' </summary>
    Friend Module GradientPainter
        ''' <summary>
        ''' The column (X) and row (Y) of an alignment, each 0 (near), 1 (centre) or 2 (far).
        ''' ContentAlignment's flags run TopLeft = 2^0 to BottomRight = 2^10, four bits a row.
        ''' </summary>
        Public Function Cell(ByVal alignment As ContentAlignment) As Point
            Dim bit As Integer = CInt(Math.Log(alignment, 2))
            Return New Point(bit Mod 4, bit \ 4)
        End Function

        ''' <summary>
        ''' Fills the rectangle with the gradient (grey while disabled) and writes the text at the
        ''' alignment.
        ''' </summary>
        Public Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal color1 As Color, ByVal color2 As Color, ByVal enabled As Boolean, ByVal text As String, ByVal font As Font, ByVal alignment As ContentAlignment)
            If bounds.Width <= 0 OrElse bounds.Height <= 0 Then Exit Sub
            If Not enabled Then
                color1 = SystemColors.ControlLight
                color2 = SystemColors.Control
            End If
            Using brush As New Drawing2D.LinearGradientBrush(bounds, color1, color2, Drawing2D.LinearGradientMode.Horizontal)
                g.FillRectangle(brush, bounds)
            End Using
            Using format As New StringFormat, textBrush As New SolidBrush(If(enabled, SystemColors.ControlText, SystemColors.GrayText))
                format.Alignment = CType(Cell(alignment).X, StringAlignment)
                format.LineAlignment = CType(Cell(alignment).Y, StringAlignment)
                g.DrawString(text, font, textBrush, bounds, format)
            End Using
        End Sub
    End Module
End Namespace
