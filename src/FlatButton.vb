' Provides a flat button control whose clickable surface is an inner label and picture box; the
' control itself paints only a one-pixel border. Mouse, focus and key handlers on those parts call
' three look-setting routines (rest, hover, pressed). Each routine recolours both parts, swaps in
' a matching image derived from Image, and sets the border flag that Paint reads. Mouse clicks,
' Space or Enter, PerformClick and mnemonics all end in clickHandler, which validates the parent
' form, passes DialogResult to it and raises this control's own Click. LayOutControls keeps the
' picture at the left edge and gives the label the remaining width.
Imports System.ComponentModel

<DefaultEvent("Click"), DefaultProperty("Text")> _
Partial Public Class FlatButton
    Implements System.Windows.Forms.IButtonControl

    Private WithEvents theForm As Form
    ''' <summary>
    ''' Shadows the inherited Click, so subscribers to this event are notified only by clickHandler,
    ''' never by clicks on the control's own client area.
    ''' </summary>
    Public Shadows Event Click(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Sub New()
        MyBase.New()

        theForm = Me.ParentForm

        InitializeComponent()

        ' Style
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        ' Every look change calls Invalidate, so double buffering with all painting in WM_PAINT
        ' keeps the frequent border redraws from flickering.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)


        ' Default colors
        _backcolor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
        _bordercolor = Color.Black

        ' These starting values must match the DefaultValue attributes on the matching properties,
        ' so the designer treats them as defaults and does not serialize them.
        _bordercolorFocus = Color.FromArgb(10, 36, 106)
        _backcolorFocus = Color.FromArgb(182, 189, 210)
        _backcolorDown = Color.FromArgb(133, 146, 181)

        _imagemargin = 5
        ' Reading the label after InitializeComponent keeps _text and the label's text in step
        ' from the start.
        _text = label.Text

        _showFocus = False
        ' Starts unfocusable, matching ShowFocus being False; the ShowFocus setter keeps the two
        ' tied together.
        TabStop = False

        _dialogResult = System.Windows.Forms.DialogResult.None
    End Sub


#Region " Properties "
    <DefaultValue(""), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), Browsable(True)> _
    Public Overrides Property Text() As String
        Get
            Return _text
        End Get
        Set(ByVal Value As String)
            ' The label displays the text, while _text is kept for ProcessMnemonic.
            _text = Value
            label.Text = Value
            Invalidate()
        End Set
    End Property

    Private _backcolor As System.Drawing.Color
    Private _backcolorDefault As Color = Color.FromKnownColor(KnownColor.Control)
    Private _backcolorFocus As System.Drawing.Color
    Private _backcolorDown As System.Drawing.Color
    Private _bordercolor As System.Drawing.Color
    Private _bordercolorFocus As System.Drawing.Color
    Private _imagemargin As Integer
    Private _showFocus As Boolean
    Private _image As Image
    Private _imageSmooth As Image
    Private _imageRaised As Image
    Private _imageDown As Image
    Private _dialogResult As DialogResult
    Private _text As String

    <DefaultValue(GetType(Color), "Control")> _
    Public Overrides Property BackColor() As System.Drawing.Color
        Get
            Return _backcolor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            _backcolor = Value
            Invalidate()
        End Set
    End Property

    <DefaultValue(GetType(Color), "182, 189, 210")> _
    Public Property BackColorFocus() As System.Drawing.Color
        Get
            Return _backcolorFocus
        End Get
        Set(ByVal Value As System.Drawing.Color)
            _backcolorFocus = Value
            Invalidate()
        End Set
    End Property

    <DefaultValue(GetType(Color), "133, 146, 181")> _
    Public Property BackColorDown() As System.Drawing.Color
        Get
            Return _backcolorDown
        End Get
        Set(ByVal Value As System.Drawing.Color)
            _backcolorDown = Value
            Invalidate()
        End Set
    End Property

    <DefaultValue(GetType(Color), "Black")> _
    Public Property BorderColor() As System.Drawing.Color
        Get
            Return _bordercolor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            _bordercolor = Value
            Invalidate()
        End Set
    End Property

    <DefaultValue(GetType(Color), "10, 36, 106")> _
    Public Property BorderColorFocus() As System.Drawing.Color
        Get
            Return _bordercolorFocus
        End Get
        Set(ByVal Value As System.Drawing.Color)
            _bordercolorFocus = Value
            Invalidate()
        End Set
    End Property

    <DefaultValue(5)> _
    Public Property ImageMargin() As Integer
        Get
            Return _imagemargin
        End Get
        Set(ByVal Value As Integer)
            _imagemargin = Value
            ' The margin is applied on both sides of the image, so only the layout changes; the
            ' picture's content stays the same.
            LayOutControls()
        End Set
    End Property

    <DefaultValue(GetType(Image), Nothing)> _
    Public Property Image() As Image
        Get
            Return _image
        End Get
        Set(ByVal Value As Image)
            _image = Value
            ' Images derived from the previous image are dropped, so each is built again from this one.
            _imageSmooth = Nothing
            _imageRaised = Nothing
            _imageDown = Nothing
            ' The smooth image is the resting look and must be in place before LayOutControls,
            ' which sizes the picture from picture.Image. With Image cleared, picture.Image
            ' becomes Nothing and the picture collapses to zero width.
            SetImageSmooth()
            Invalidate()
            LayOutControls()
        End Set
    End Property

    <DefaultValue(ContentAlignment.MiddleCenter)> _
    Public Property TextAlign() As ContentAlignment
        Get
            ' Alignment lives only on the inner label; nothing is stored here.
            Return Me.label.TextAlign
        End Get
        Set(ByVal Value As ContentAlignment)
            label.TextAlign = Value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Property ShowFocus() As Boolean
        Get
            Return _showFocus
        End Get
        Set(ByVal Value As Boolean)
            _showFocus = Value
            ' Only a button that shows focus can be reached with Tab, and only then do Enter and
            ' KeyPress react.
            TabStop = Value
        End Set
    End Property
#End Region

#Region " Open issues implementing Ibuttoncontrol "

    Property DialogResult() As System.Windows.Forms.DialogResult Implements System.Windows.Forms.IButtonControl.DialogResult
        Get
            Return _dialogResult
        End Get
        Set(ByVal Value As System.Windows.Forms.DialogResult)
            _dialogResult = Value
        End Set
    End Property

    Sub NotifyDefault(ByVal value As Boolean) Implements System.Windows.Forms.IButtonControl.NotifyDefault

    End Sub

    Sub PerformClick() Implements System.Windows.Forms.IButtonControl.PerformClick
        ' Shows the hover look, runs the full click path, then returns to the resting look. Inside
        ' clickHandler the label is not in the down colour, so its SetMouseLeave does not restore
        ' hover.
        SetMouseOver()
        clickHandler(Me, Nothing)
        SetMouseLeave()
    End Sub

#End Region


#Region " Mouse events "

    ''' <summary>
    ''' Chooses the border colour in Paint: the focus colour while hovered or pressed, the plain
    ''' colour otherwise.
    ''' </summary>
    Dim blueBorder As Boolean = False
    ''' <summary>
    ''' Set by a click so that the SetMouseLeave at the end of clickHandler restores the hover look
    ''' instead of the resting look.
    ''' </summary>
    Dim keepDown As Boolean = False


    Private Sub SetMouseOver()
        blueBorder = True
        label.BackColor = _backcolorFocus
        picture.BackColor = _backcolorFocus
        SetImageRaised()
        Invalidate()
    End Sub


    Private Sub SetMouseLeave()
        blueBorder = False
        If (keepDown) Then
            keepDown = False
            ' Only a mouse press (down colour) returns to hover, because the pointer is still over
            ' the button after the click.
            If label.BackColor.Equals(_backcolorDown) Then
                SetMouseOver()
            End If
        Else
            ' Resting look: both parts take BackColor and the picture shows the smooth image.
            label.BackColor = _backcolor
            picture.BackColor = _backcolor
            SetImageSmooth()
            Invalidate()
        End If
    End Sub

    Private Sub SetMouseDown()
        blueBorder = True
        label.BackColor = _backcolorDown
        picture.BackColor = _backcolorDown
        SetImageDown()
        Invalidate()
    End Sub

    Private Sub label_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label.MouseEnter, picture.MouseEnter
        SetMouseOver()
    End Sub

    Private Sub label_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles label.MouseDown, picture.MouseDown
        SetMouseDown()
    End Sub

    Private Sub label_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles label.MouseUp, picture.MouseUp
    End Sub

    Private Sub label_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label.MouseLeave, picture.MouseLeave
        SetMouseLeave()
    End Sub

    Private Sub label_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles label.MouseMove, picture.MouseMove

        ' Holding the left button while moving keeps the pressed look, for example when dragging
        ' back onto the button; otherwise every move reapplies hover.
        If e.Button = MouseButtons.Left Then
            SetMouseDown()
        Else
            SetMouseOver()
        End If
    End Sub

#End Region

#Region " Keyboard events "

    Private Sub FlatButton_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Enter
        ' Focus gives the hover look only when ShowFocus is on, but leaving always restores the
        ' resting look.
        If (ShowFocus) Then
            SetMouseOver()
        End If
    End Sub

    Private Sub FlatButton_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Leave
        SetMouseLeave()
    End Sub

#End Region

    Private Sub FlatButton_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MyBase.Paint
        If blueBorder Then
            Using pen As New Pen(_bordercolorFocus)
                ' Width - 1 and Height - 1 keep the 1-pixel outline inside the control, because
                ' DrawRectangle covers one extra pixel on the right and bottom edges.
                e.Graphics.DrawRectangle(pen, 0, 0, Width - 1, Height - 1)
            End Using
        Else
            Using pen As New Pen(_bordercolor)
                e.Graphics.DrawRectangle(pen, 0, 0, Width - 1, Height - 1)
            End Using
        End If
    End Sub

#Region " layout "

    Private Sub LayOutControls()
        picture.Top = 1
        picture.Height = Height - 2
        picture.Left = 1
        If (picture.Image Is Nothing) Then
            picture.Width = 0
        Else
            ' Example: Width 100, a 16-pixel-wide image and margin 5 give a picture 26 wide at
            ' left 1, so the label starts at 27 and is 100 - 27 - 1 = 72 wide.
            picture.Width = picture.Image.Width + _imagemargin * 2
        End If

        label.Left = picture.Left + picture.Width
        ' The trailing 1 leaves the right border column uncovered by the label.
        label.Width = Width - (picture.Left + picture.Width) - 1
    End Sub

    Private Sub FlatButton_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        LayOutControls()
    End Sub

#End Region

#Region " Click handling "
    ' Form clicking events on click
    Private Sub clickHandler(ByVal sender As Object, ByVal e As EventArgs) Handles label.Click, picture.Click

        ' Validation of the focused control runs before the form's DialogResult is set and Click
        ' is raised.
        ParentForm.Validate()

        ' Tells the SetMouseLeave below that this leave follows a click.
        keepDown = True ' hak

        ' As with a Button, the form takes the button's DialogResult, which closes a modal dialog.
        ParentForm.DialogResult = _dialogResult

        RaiseEvent Click(Me, e)

        SetMouseLeave()
    End Sub
#End Region

    Private Sub FlatButton_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        If (ShowFocus) Then
            Select Case e.KeyChar
                ' Space and Enter first show the pressed look, then click. SetMouseLeave inside
                ' clickHandler then returns the button to hover.
                Case " "c, ControlChars.Cr
                    SetMouseDown()
                    clickHandler(Me, Nothing)
            End Select
        End If
    End Sub

    Private Sub theForm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles theForm.KeyPress
        MsgBox("KeyPRess")
    End Sub

#Region " Images "
    Private Sub SetImageRaised()
        ' Each derived image is built once from the current image, on first use, and then reused.
        ' With no image set, the picture shows nothing.
        If Not _image Is Nothing AndAlso _imageRaised Is Nothing Then _imageRaised = GetRaisedImage(_image)
        picture.Image = _imageRaised
    End Sub
    Private Sub SetImageSmooth()
        If Not _image Is Nothing AndAlso _imageSmooth Is Nothing Then _imageSmooth = GetSmoothImage(_image)
        picture.Image = _imageSmooth
    End Sub
    Private Sub SetImageDown()
        If Not _image Is Nothing AndAlso _imageDown Is Nothing Then _imageDown = GetDownImage(_image)
        picture.Image = _imageDown
    End Sub

    Private Function GetDownImage(ByVal image As Image) As Image
        Return _image
    End Function

    Private Function GetSmoothImage(ByVal image As Image) As Image
        ' Works on a copy, so the original image is never changed.
        Dim bmp As Bitmap = New Bitmap(image)

        Dim x, y As Integer
        Dim oldColor, newColor As Color

        For x = 0 To bmp.Width - 1
            For y = 0 To bmp.Height - 1

                oldColor = bmp.GetPixel(x, y)

                ' Only pixels equal to ARGB (0,0,0,0) are left as they are. Every other pixel is
                ' brightened and written back fully opaque, because the three-argument FromArgb
                ' sets alpha to 255.
                If Not oldColor.Equals(Color.FromArgb(0, 0, 0, 0)) Then
                    newColor = Color.FromArgb(TransformColor(oldColor.R), TransformColor(oldColor.G), TransformColor(oldColor.B))
                    bmp.SetPixel(x, y, newColor)
                End If

            Next
        Next

        Return bmp
    End Function

    Private Function GetRaisedImage(ByVal image As Image) As Image
        Dim bmp As Bitmap = New Bitmap(image)
        ' Two pixels larger in each direction, leaving room for a shadow offset by (2,2).
        Dim bmp2 As Bitmap = New Bitmap(bmp.Width + 2, bmp.Height + 2)
        Dim g As Graphics

        Dim x, y As Integer
        Dim oldColor As Color

        For x = 0 To bmp.Width - 1
            For y = 0 To bmp.Height - 1

                oldColor = bmp.GetPixel(x, y)
                If (oldColor.Equals(Color.FromArgb(0, 0, 0, 0))) Then ' If Transparent
                    bmp2.SetPixel(x + 2, y + 2, Color.Transparent)
                Else
                    ' Pixels that are not fully transparent leave a gray copy of the shape shifted
                    ' 2 pixels right and down.
                    bmp2.SetPixel(x + 2, y + 2, Color.Gray)
                End If

            Next
        Next
        bmp.Dispose()

        g = Graphics.FromImage(bmp2)
        ' Drawing the original at (0,0) over the gray copy leaves the gray visible only along the
        ' bottom-right edge, as a drop shadow.
        g.DrawImage(image, 0, 0) 'copy old image here
        g.Dispose()

        Return bmp2
    End Function

    Private Function TransformColor(ByVal x As Long) As Long
        ' Raises each channel by 76, minus 19 for every 64-wide band the value rounds into,
        ' keeping the result between 76 and 255. For example, 0 gives 76, 128 gives 76 - 2*19 +
        ' 128 = 166, and 255 gives 76 - 4*19 + 255 = 255.
        Return CLng(76 - Int((x + 32) / 64) * 19 + x)
    End Function
#End Region

#Region " Processing "

    Protected Overrides Function ProcessMnemonic(ByVal charCode As Char) As Boolean
        ' Only the character after the first ampersand is checked. For "&Open", index 0 selects
        ' 'O', so a mnemonic of 'o' matches regardless of case.
        Dim index As Integer = _text.IndexOf("&")

        ' Requires a character after the ampersand. For "Open&", the index 4 equals Length - 1, so
        ' nothing matches.
        If (index > -1 And index < _text.Length - 1) Then
            Dim character As Char = _text.Chars(index + 1)
            If (Char.ToLower(character) = Char.ToLower(charCode)) Then
                ' A matching mnemonic runs the same path as PerformClick and reports the key as
                ' handled.
                PerformClick()
                Return True
            End If
        End If

        Return False
    End Function

#End Region

End Class
