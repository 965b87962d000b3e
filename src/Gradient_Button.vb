' A Button subclass that paints itself with vertical two-color gradients for its fill and text.
' The color pairs live in private fields, and each property setter invalidates the control so a
' change shows on the next paint. The mouse, focus and key overrides only set three state flags
' and invalidate. OnPaint reads those flags to choose the fill, the focus outline, the border
' style and a small text offset for the pressed look.
Imports System.Drawing.Drawing2D

''' <summary>
''' Draws buttons with gradient
''' </summary>
Partial Public Class Gradient_Button
    Inherits Button

    ''' <summary>
    ''' Each state's colors come in pairs. The plain field is the top color of the gradient and the
    ''' _Gradient field is the bottom color.
    ''' </summary>
    Private _OutlineColor As Color = Color.White
    Private _FillColor As Color = Color.AliceBlue
    Private _FillColor_Gradient As Color = Color.FromArgb(140, 166, 187)
    Private _FillColorDisabled As Color = Color.LightGray
    Private _FillColorDisabled_Gradient As Color = Color.Gray
    Private _FillColorHover As Color = Color.White
    Private _FillColorHover_Gradient As Color = Color.LightSteelBlue
    Private _TextColor As Color = Color.SlateGray
    Private _TextColor_Gradient As Color = Color.MidnightBlue
    ''' <summary>
    ''' These flags are set only by the event overrides below and read by OnPaint. DownMouse is
    ''' shared by mouse presses and the Space key.
    ''' </summary>
    Private HoverMouse As Boolean = False
    Private DownMouse As Boolean = False
    Private HasFocus As Boolean = False

    ''' <summary>
    ''' Every color property follows this pattern: store the value, then invalidate so OnPaint
    ''' redraws with it.
    ''' </summary>
    Public Property FillColor() As Color
        Get
            Return _FillColor
        End Get
        Set(ByVal Value As Color)
            _FillColor = Value
            MyBase.Invalidate()
        End Set

    End Property

    Public Property FillColor_Gradient() As Color
        Get
            Return _FillColor_Gradient
        End Get
        Set(ByVal Value As Color)
            _FillColor_Gradient = Value
            MyBase.Invalidate()
        End Set
    End Property

    Public Property FillColorDisabled() As Color
        Get
            Return _FillColorDisabled
        End Get
        Set(ByVal Value As Color)
            _FillColorDisabled = Value
            MyBase.Invalidate()
        End Set
    End Property

    Public Property FillColorDisabled_Gradient() As Color
        Get
            Return _FillColorDisabled_Gradient
        End Get
        Set(ByVal Value As Color)
            _FillColorDisabled_Gradient = Value
            MyBase.Invalidate()
        End Set
    End Property

    Public Property FillColorHover() As Color
        Get
            Return _FillColorHover
        End Get
        Set(ByVal Value As Color)
            _FillColorHover = Value
            MyBase.Invalidate()
        End Set
    End Property

    Public Property FillColorHover_Gradient() As Color
        Get
            Return _FillColorHover_Gradient
        End Get
        Set(ByVal Value As Color)
            _FillColorHover_Gradient = Value
            MyBase.Invalidate()
        End Set
    End Property

    Public Property TextColor() As Color
        Get
            Return _TextColor
        End Get
        Set(ByVal Value As Color)
            _TextColor = Value
            MyBase.Invalidate()
        End Set
    End Property

    Public Property TextColor_Gradient() As Color
        Get
            Return _TextColor_Gradient
        End Get
        Set(ByVal Value As Color)
            _TextColor_Gradient = Value
            MyBase.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Double buffering with all painting in WM_PAINT reduces flicker. ResizeRedraw repaints the
    ''' whole control on resize, which is needed because each gradient spans the current Height.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
    End Sub

#Region "Custom Code"

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim cSize As SizeF = New SizeF
        ' All four brushes are rebuilt on every paint from the current colors and run from y=0 to
        ' y=Height, so color varies only vertically. All four are disposed at the end of the
        ' method, even though only some are used.
        Dim brush_FillHover As Brush = New LinearGradientBrush(New Point(0, 0), New Point(0, Me.Height), FillColorHover, FillColorHover_Gradient)
        Dim brush_Fill As Brush = New LinearGradientBrush(New Point(0, 0), New Point(0, Me.Height), _FillColor, _FillColor_Gradient)
        Dim brush_Text As Brush = New LinearGradientBrush(New Point(0, 0), New Point(0, Me.Height), _TextColor, _TextColor_Gradient)
        Dim brush_FillDisabled As Brush = New LinearGradientBrush(New Point(0, 0), New Point(0, Me.Height), _FillColorDisabled, _FillColorDisabled_Gradient)

        ' When the control is disabled, the disabled fill is used and neither hover nor the focus
        ' outline is drawn.
        If Me.Enabled = True Then
            If HoverMouse Then
                e.Graphics.FillRectangle(brush_FillHover, Me.ClientRectangle)
            Else 'Not mouse hovering
                e.Graphics.FillRectangle(brush_Fill, Me.ClientRectangle)
            End If

            'focus dotted line
            If Me.HasFocus = True Then
                ' The focus outline uses ForeColor, not the text gradient colors.
                Dim DottedLine As Pen = New Pen(Me.ForeColor)
                DottedLine.DashStyle = DashStyle.Dot
                ' The pressed outline shifts one pixel right and down. On a 100x30 button the
                ' rectangle starts at (2,2), or (3,3) when pressed, and is 94x24 in both cases.
                If DownMouse And Me.Enabled = True Then
                    e.Graphics.DrawRectangle(DottedLine, 3, 3, Me.Width - 6, Me.Height - 6)
                Else
                    e.Graphics.DrawRectangle(DottedLine, 2, 2, Me.Width - 6, Me.Height - 6)
                End If
                DottedLine.Dispose()
            End If
        Else
            e.Graphics.FillRectangle(brush_FillDisabled, Me.ClientRectangle)
        End If

        'center text on control
        cSize = e.Graphics.MeasureString(Me.Text, Me.Font)
        If DownMouse And Me.Enabled = True Then
            ' The Bump border and the text nudged 1 px right and 0.5 px down give the pressed
            ' look. Otherwise the text uses the Etched border at the centered position.
            ControlPaint.DrawBorder3D(e.Graphics, Me.ClientRectangle, Border3DStyle.Bump)
            e.Graphics.DrawString(Me.Text, Me.Font, brush_Text, _
            System.Convert.ToInt32(Me.Width / 2) - System.Convert.ToInt32(cSize.Width / 2) + 1, _
            System.Convert.ToInt32(Me.Height / 2) - System.Convert.ToInt32(cSize.Height / 2) + 0.5)
        Else
            ControlPaint.DrawBorder3D(e.Graphics, Me.ClientRectangle, Border3DStyle.Etched)
            e.Graphics.DrawString(Me.Text, Me.Font, brush_Text, _
            System.Convert.ToInt32(Me.Width / 2) - System.Convert.ToInt32(cSize.Width / 2), _
            System.Convert.ToInt32(Me.Height / 2) - System.Convert.ToInt32(cSize.Height / 2))
        End If

        brush_FillHover.Dispose()
        brush_Fill.Dispose()
        brush_Text.Dispose()
        brush_FillDisabled.Dispose()
    End Sub

    ''' <summary>
    ''' Enter and leave toggle the hover fill and repaint before the base handler raises the event.
    ''' </summary>
    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        HoverMouse = False
        Invalidate()
        MyBase.OnMouseLeave(New EventArgs())
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        HoverMouse = True
        Invalidate()
        MyBase.OnMouseEnter(New EventArgs)
    End Sub

    ''' <summary>
    ''' Press and release drive the pressed border, the text offset and the focus outline position.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        DownMouse = True
        Invalidate()
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        DownMouse = False
        Invalidate()
        MyBase.OnMouseUp(e)
    End Sub

    ''' <summary>
    ''' The focus flag controls only the dotted outline. The base handler runs first, then the
    ''' control repaints.
    ''' </summary>
    Protected Overloads Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        HasFocus = True
        Invalidate()
    End Sub

    Protected Overloads Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        MyBase.OnLostFocus(e)
        HasFocus = False
        Invalidate()
    End Sub

    ''' <summary>
    ''' Press
    ''' </summary>
    Protected Overloads Overrides Sub OnKeyDown(ByVal kevent As System.Windows.Forms.KeyEventArgs)
        ' Only the Space key marks the button pressed and passes the event to the base Button.
        ' Other keys do neither.
        If kevent.KeyCode = Keys.Space Then
            DownMouse = True
            Invalidate()
            MyBase.OnKeyDown(kevent)
        End If
    End Sub

    ''' <summary>
    ''' Release
    ''' </summary>
    Protected Overloads Overrides Sub OnKeyUp(ByVal kevent As System.Windows.Forms.KeyEventArgs)
        ' Releasing Space clears the pressed state that the Space key-down set.
        If kevent.KeyCode = Keys.Space Then
            DownMouse = False
            Invalidate()
            MyBase.OnKeyUp(kevent)
        End If
    End Sub

#End Region

End Class
