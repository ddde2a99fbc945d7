Namespace dragonGB
    ''' <summary>
    ''' A button that paints its text, and an image where one is set, over a gradient from
    ''' ButtonGradientColor1 on the left to ButtonGradientColor2 on the right, greyed while
    ''' disabled. While ButtonState is On the gradient runs the other way, as a pressed button.
    ''' A mouse click raises Click.
    ''' </summary>
    Public Class dragonGB
        Inherits Control

        ''' <summary>
        ''' Off draws the gradient from colour 1 to colour 2 with an outset border. On reverses the
        ''' gradient and insets the border, so the button looks pressed.
        ''' </summary>
        Public Enum States
            Off
            [On]
        End Enum

        Private m_ButtonText As String = String.Empty
        Private m_ButtonFont As Font = Control.DefaultFont
        Private m_ButtonTextAlignment As ContentAlignment = ContentAlignment.MiddleCenter
        Private m_ButtonGradientColor1 As Color = Color.White
        Private m_ButtonGradientColor2 As Color = Color.LightGray
        Private m_ButtonImage As Image = Nothing
        Private m_ButtonImageAlignment As ContentAlignment = ContentAlignment.MiddleCenter
        Private m_ButtonState As States = States.Off
        ''' <summary>
        ''' When True, the mouse handlers leave m_ButtonState alone, so only code that sets
        ''' ButtonState changes the look. Its setter does not repaint, because the flag draws
        ''' nothing by itself.
        ''' </summary>
        Private m_ButtonStateLock As Boolean = False

        Public Sub New()
            ' All drawing happens in OnPaint, without a separate background erase, and it is
            ' double buffered against flicker. ResizeRedraw repaints the whole control on every
            ' resize, so the gradient stretches to the new size.
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property ButtonText() As String
            Get
                Return m_ButtonText
            End Get
            Set(ByVal value As String)
                m_ButtonText = value
                ' Every setter that changes the look calls Invalidate, so the next paint uses the
                ' new value.
                Invalidate()
            End Set
        End Property

        Public Property ButtonFont() As Font
            Get
                Return m_ButtonFont
            End Get
            Set(ByVal value As Font)
                m_ButtonFont = value
                Invalidate()
            End Set
        End Property

        Public Property ButtonTextAlignment() As ContentAlignment
            Get
                Return m_ButtonTextAlignment
            End Get
            Set(ByVal value As ContentAlignment)
                m_ButtonTextAlignment = value
                Invalidate()
            End Set
        End Property

        Public Property ButtonGradientColor1() As Color
            Get
                Return m_ButtonGradientColor1
            End Get
            Set(ByVal value As Color)
                m_ButtonGradientColor1 = value
                Invalidate()
            End Set
        End Property

        Public Property ButtonGradientColor2() As Color
            Get
                Return m_ButtonGradientColor2
            End Get
            Set(ByVal value As Color)
                m_ButtonGradientColor2 = value
                Invalidate()
            End Set
        End Property

        Public Property ButtonImage() As Image
            Get
                Return m_ButtonImage
            End Get
            Set(ByVal value As Image)
                m_ButtonImage = value
                Invalidate()
            End Set
        End Property

        Public Property ButtonImageAlignment() As ContentAlignment
            Get
                Return m_ButtonImageAlignment
            End Get
            Set(ByVal value As ContentAlignment)
                m_ButtonImageAlignment = value
                Invalidate()
            End Set
        End Property

        Public Property ButtonState() As States
            Get
                Return m_ButtonState
            End Get
            Set(ByVal value As States)
                m_ButtonState = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' While True, pressing and releasing the mouse leaves ButtonState as it is.
        ''' </summary>
        Public Property ButtonStateLock() As Boolean
            Get
                Return m_ButtonStateLock
            End Get
            Set(ByVal value As Boolean)
                m_ButtonStateLock = value
            End Set
        End Property

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            ' The state is set through the property, whose setter calls Invalidate, so the pressed
            ' look is drawn at once. The base call then raises MouseDown with the state already
            ' On.
            If Not m_ButtonStateLock Then ButtonState = States.On
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            ' The release returns to Off wherever the pointer is, unless the lock is set.
            If Not m_ButtonStateLock Then ButtonState = States.Off
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            ' pressed swaps the two colours handed to the painter. Off runs from 1 to 2, left to
            ' right, and On runs from 2 to 1.
            Dim pressed As Boolean = m_ButtonState = States.On
            dragonGL.GradientPainter.Paint(e.Graphics, ClientRectangle, If(pressed, m_ButtonGradientColor2, m_ButtonGradientColor1), If(pressed, m_ButtonGradientColor1, m_ButtonGradientColor2), Enabled, m_ButtonText, m_ButtonFont, m_ButtonTextAlignment)
            If m_ButtonImage IsNot Nothing Then
                ' cell holds the alignment's column and row, each 0, 1 or 2. The space left over
                ' times cell, integer-divided by 2, puts the image at the near edge, the middle or
                ' the far edge. On a 100-pixel-wide button with a 40-pixel image, MiddleRight
                ' gives 60 * 2 \ 2 = 60 and MiddleCenter gives 60 * 1 \ 2 = 30. An image larger
                ' than the client area gets a negative offset and is clipped.
                Dim cell As Point = dragonGL.GradientPainter.Cell(m_ButtonImageAlignment)
                Dim x As Integer = (ClientSize.Width - m_ButtonImage.Width) * cell.X \ 2
                Dim y As Integer = (ClientSize.Height - m_ButtonImage.Height) * cell.Y \ 2
                If Enabled Then
                    e.Graphics.DrawImage(m_ButtonImage, x, y, m_ButtonImage.Width, m_ButtonImage.Height)
                Else
                    ' While disabled, the image is drawn greyed, with BackColor given as the
                    ' background rather than the gradient.
                    ControlPaint.DrawImageDisabled(e.Graphics, m_ButtonImage, x, y, BackColor)
                End If
            End If
            ' The border is drawn last, so it lies over both the gradient and the image. Its style
            ' follows the same pressed flag as the gradient.
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, If(pressed, ButtonBorderStyle.Inset, ButtonBorderStyle.Outset))
        End Sub
    End Class
End Namespace
