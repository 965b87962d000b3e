' Stand-in for the DotNetWidgets toolbar control: a row of square image buttons drawn from an
' ImageList, with group separators, a pushed state, tooltips and a ButtonClick event.

''' <summary>
''' Buttons are 24 px squares laid out from the left, or from the right edge (first button
''' rightmost) when RightToLeft is Yes. A button with BeginGroup gets a gap and separator before it.
''' </summary>
Public Class DotNetToolbar
    Inherits Control

    Public Event ButtonClick(ByVal sender As Object, ByVal e As DotNetToolbarItemClickEventArgs)

    Private Const ButtonSize As Integer = 24
    Private Const GroupGap As Integer = 6

    Private ReadOnly _buttons As DotNetToolbarButtonCollection
    Private ReadOnly _tip As New ToolTip
    Private _imageList As ImageList
    Private _hot As DotNetToolbarButtonItem
    Private _down As DotNetToolbarButtonItem

    Public Sub New()
        MyBase.New()
        _buttons = New DotNetToolbarButtonCollection(Me)
        Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or _
            ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        ' A toolbar never takes the focus: a click leaves it on the control the user was in.
        Me.SetStyle(ControlStyles.Selectable, False)
    End Sub

    Public ReadOnly Property Buttons() As DotNetToolbarButtonCollection
        Get
            Return _buttons
        End Get
    End Property

    Public Property ImageList() As ImageList
        Get
            Return _imageList
        End Get
        Set(ByVal value As ImageList)
            _imageList = value
            Invalidate()
        End Set
    End Property

    ' One rectangle per button, in Buttons order.
    Private Function ButtonRects() As Rectangle()
        Dim rects(_buttons.Count - 1) As Rectangle
        Dim x As Integer = 0
        Dim y As Integer = (ClientSize.Height - ButtonSize) \ 2
        For i As Integer = 0 To _buttons.Count - 1
            If _buttons(i).BeginGroup AndAlso i > 0 Then x += GroupGap
            If RightToLeft = RightToLeft.Yes Then
                rects(i) = New Rectangle(ClientSize.Width - x - ButtonSize, y, ButtonSize, ButtonSize)
            Else
                rects(i) = New Rectangle(x, y, ButtonSize, ButtonSize)
            End If
            x += ButtonSize
        Next
        Return rects
    End Function

    Private Function HitTest(ByVal p As Point) As DotNetToolbarButtonItem
        Dim rects As Rectangle() = ButtonRects()
        For i As Integer = 0 To rects.Length - 1
            If rects(i).Contains(p) Then Return _buttons(i)
        Next
        Return Nothing
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim rects As Rectangle() = ButtonRects()
        For i As Integer = 0 To rects.Length - 1
            Dim item As DotNetToolbarButtonItem = _buttons(i)
            Dim r As Rectangle = rects(i)

            If item.BeginGroup AndAlso i > 0 Then
                Dim sx As Integer = If(RightToLeft = RightToLeft.Yes, r.Right + GroupGap \ 2, r.Left - GroupGap \ 2 - 1)
                g.DrawLine(SystemPens.ControlDark, sx, r.Top + 3, sx, r.Bottom - 4)
            End If

            Dim fill As Color = Color.Empty
            If item.Pushed OrElse (item Is _down AndAlso item Is _hot) Then
                fill = Color.FromArgb(133, 146, 181)
            ElseIf item Is _hot AndAlso item.Enabled Then
                fill = Color.FromArgb(182, 189, 210)
            End If
            If Not fill.IsEmpty Then
                Dim box As New Rectangle(r.X, r.Y, r.Width - 1, r.Height - 1)
                Using b As New SolidBrush(fill), p As New Pen(Color.FromArgb(10, 36, 106))
                    g.FillRectangle(b, box)
                    g.DrawRectangle(p, box)
                End Using
            End If

            If _imageList IsNot Nothing AndAlso item.ImageIndex >= 0 AndAlso _
                item.ImageIndex < _imageList.Images.Count Then
                Dim sz As Size = _imageList.ImageSize
                _imageList.Draw(g, r.X + (r.Width - sz.Width) \ 2, r.Y + (r.Height - sz.Height) \ 2, item.ImageIndex)
            End If
        Next
    End Sub

    ' Mono does not repaint a control whose RightToLeft changes, and the layout depends on it.
    Protected Overrides Sub OnRightToLeftChanged(ByVal e As EventArgs)
        MyBase.OnRightToLeftChanged(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim item As DotNetToolbarButtonItem = HitTest(e.Location)
        If item IsNot _hot Then
            _hot = item
            _tip.SetToolTip(Me, If(item Is Nothing, Nothing, item.ToolTipText))
            Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        _hot = Nothing
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If e.Button <> MouseButtons.Left Then Return
        _down = HitTest(e.Location)
        If _down IsNot Nothing AndAlso Not _down.Enabled Then _down = Nothing
        _hot = _down
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If e.Button <> MouseButtons.Left Then Return
        Dim item As DotNetToolbarButtonItem = _down
        _down = Nothing
        Invalidate()
        If item IsNot Nothing AndAlso item.Enabled AndAlso HitTest(e.Location) Is item Then
            RaiseEvent ButtonClick(Me, New DotNetToolbarItemClickEventArgs(item))
        End If
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then _tip.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

''' <summary>
''' The toolbar's Buttons; adding a button makes the toolbar its owner so that changes repaint it.
''' </summary>
Public Class DotNetToolbarButtonCollection
    Inherits System.Collections.ObjectModel.Collection(Of DotNetToolbarButtonItem)

    Private ReadOnly _owner As DotNetToolbar

    Friend Sub New(ByVal owner As DotNetToolbar)
        _owner = owner
    End Sub

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DotNetToolbarButtonItem)
        MyBase.InsertItem(index, item)
        item.Owner = _owner
        _owner.Invalidate()
    End Sub
End Class

Public Class DotNetToolbarButtonItem
    Friend Owner As DotNetToolbar

    Private _enabled As Boolean = True
    Private _imageIndex As Integer = -1
    Private _pushed As Boolean

    Public Property MenuInvoke As MenuItem
    Public Property Text As String = ""
    Public Property ToolTipText As String
    Public Property BeginGroup As Boolean

    Public Property Enabled() As Boolean
        Get
            Return _enabled
        End Get
        Set(ByVal value As Boolean)
            _enabled = value
            Repaint()
        End Set
    End Property

    Public Property ImageIndex() As Integer
        Get
            Return _imageIndex
        End Get
        Set(ByVal value As Integer)
            _imageIndex = value
            Repaint()
        End Set
    End Property

    Public Property Pushed() As Boolean
        Get
            Return _pushed
        End Get
        Set(ByVal value As Boolean)
            _pushed = value
            Repaint()
        End Set
    End Property

    Private Sub Repaint()
        If Owner IsNot Nothing Then Owner.Invalidate()
    End Sub
End Class

Public Class DotNetToolbarItemClickEventArgs
    Inherits EventArgs

    Private ReadOnly _button As DotNetToolbarButtonItem

    Friend Sub New(ByVal button As DotNetToolbarButtonItem)
        _button = button
    End Sub

    Public ReadOnly Property Button() As DotNetToolbarButtonItem
        Get
            Return _button
        End Get
    End Property
End Class
