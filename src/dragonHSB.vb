Namespace dragonHSB
    ''' <summary>
    ''' A horizontal scroll bar over Double values. Pressing and dragging the mouse on it moves
    ''' Value within Minimum and Maximum, in steps of SmallChange, and raises Scroll; releasing the
    ''' button raises EndScroll. A Value set from code only repaints. The thumb is LargeChange
    ''' wide, in the bar's own units.
    ''' </summary>
    Public Class dragonHSB
        Inherits Control

        ''' <summary>
        ''' Scroll is raised on every drag step, after Value has changed. EndScroll is raised once,
        ''' when the left button is released after a drag.
        ''' </summary>
        Public Event Scroll()
        Public Event EndScroll()

        ''' <summary>
        ''' The thumb never gets narrower than this many pixels, so it stays visible when
        ''' LargeChange is tiny beside the range.
        ''' </summary>
        Private Const MinimumThumbWidth As Integer = 8
        Private m_Minimum As Double = 0
        Private m_Maximum As Double = 1
        Private m_Value As Double = 0
        Private m_SmallChange As Double = 0.001
        Private m_LargeChange As Double = 0.01
        Private dragging As Boolean = False

        ''' <summary>
        ''' The mouse's x position on the bar and the value under it, during the latest drag.
        ''' </summary>
        Public Property CursorPosition As Integer
        Public Property CursorValue As Double

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Minimum() As Double
            Get
                Return m_Minimum
            End Get
            Set(ByVal value As Double)
                m_Minimum = value
                Invalidate()
            End Set
        End Property

        Public Property Maximum() As Double
            Get
                Return m_Maximum
            End Get
            Set(ByVal value As Double)
                m_Maximum = value
                Invalidate()
            End Set
        End Property

        Public Property Value() As Double
            Get
                Return m_Value
            End Get
            Set(ByVal value As Double)
                ' There is no clamping and no Scroll event here. OnPaint clamps only the drawn
                ' thumb, so Value can hold a number outside Minimum to Maximum.
                m_Value = value
                Invalidate()
            End Set
        End Property

        Public Property SmallChange() As Double
            Get
                Return m_SmallChange
            End Get
            Set(ByVal value As Double)
                m_SmallChange = value
            End Set
        End Property

        Public Property LargeChange() As Double
            Get
                Return m_LargeChange
            End Get
            Set(ByVal value As Double)
                m_LargeChange = value
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property ThumbWidth() As Integer
            Get
                If m_Maximum <= m_Minimum Then Return MinimumThumbWidth
                ' The thumb is LargeChange's share of the range, in pixels. A 200-pixel bar over 0
                ' to 1 with LargeChange 0.1 gives 20; the default 0.01 gives 2, which is raised to
                ' the minimum of 8.
                Return Math.Max(MinimumThumbWidth, CInt(ClientSize.Width * m_LargeChange / (m_Maximum - m_Minimum)))
            End Get
        End Property

        ''' <summary>
        ''' The width that the thumb's left edge travels from Minimum to Maximum.
        ''' </summary>
        Private ReadOnly Property TrackWidth() As Integer
            Get
                ' With a 200-pixel bar and a 20-pixel thumb, the left edge moves over 180 pixels.
                ' The floor of 1 keeps DragTo from dividing by zero when the thumb fills the bar.
                Return Math.Max(1, ClientSize.Width - ThumbWidth)
            End Get
        End Property

        Private Sub DragTo(ByVal x As Integer)
            ' x is taken as the thumb's centre. On that 200-pixel bar, x = 100 gives (100 - 10) /
            ' 180 = 0.5 of the range, which is 0.5 over 0 to 1.
            Dim position As Double = m_Minimum + (x - ThumbWidth / 2) / TrackWidth * (m_Maximum - m_Minimum)
            If m_SmallChange > 0 Then
                ' The value snaps to the nearest multiple of SmallChange counted from Minimum, and
                ' Math.Round rounds halves to even. A SmallChange of 0 or less turns snapping off.
                position = m_Minimum + Math.Round((position - m_Minimum) / m_SmallChange) * m_SmallChange
            End If
            CursorPosition = x
            ' Clamping comes after snapping, so a press past either end, or a snap past Maximum,
            ' still gives a value in range.
            CursorValue = Math.Min(m_Maximum, Math.Max(m_Minimum, position))
            Value = CursorValue
            RaiseEvent Scroll()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then
                dragging = True
                DragTo(e.X)
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If dragging Then DragTo(e.X)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            ' Only a drag started by a left press raises EndScroll, and only once.
            If dragging Then
                dragging = False
                RaiseEvent EndScroll()
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(SystemColors.ControlLight)
            ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.SunkenOuter)
            If m_Maximum <= m_Minimum Then Exit Sub
            ' The fraction is clamped to 0 through 1, so a Value set out of range from code draws
            ' the thumb at the matching end.
            Dim fraction As Double = Math.Min(1, Math.Max(0, (m_Value - m_Minimum) / (m_Maximum - m_Minimum)))
            ' This is the inverse of DragTo. Value 0.5 puts the thumb's left edge at 0.5 * 180 =
            ' 90, so its centre sits at 100, where the press was.
            Dim thumb As New Rectangle(CInt(fraction * TrackWidth), 0, ThumbWidth, ClientSize.Height)
            ControlPaint.DrawButton(g, thumb, If(Enabled, System.Windows.Forms.ButtonState.Normal, System.Windows.Forms.ButtonState.Inactive))
        End Sub
    End Class
End Namespace
