''' <summary>
''' Draws a horizontal slider as a picture-box thumb inside a panel track, mapping an integer value
''' in Min..Max to a pixel offset and back again. Setting value clamps it, moves the thumb and
''' raises ValueChanged. Presses and drags on either control turn the pointer position into a value
''' and raise Click. A shared drag flag, set on mouse down and cleared on mouse up or leave, decides
''' whether mouse moves count.
''' </summary>
Public Class myTrackBar

    Public Event Click()

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private valueBar As Integer = 0
    Private MinBar As Integer = 0
    Private MaxBar As Integer = 255
    Private mouseInTraslazione As Boolean = False

    Public Event ValueChanged()

    Public Property value() As Integer
        Get
            Return valueBar
        End Get
        Set(ByVal Value As Integer)
            ' An out-of-range input re-enters the setter with the nearest bound, so ValueChanged
            ' fires once, after clamping. It also fires when the value is unchanged.
            If Value <= MaxBar And Value >= MinBar Then
                valueBar = Value
                moveBar()
                RaiseEvent ValueChanged()
            ElseIf Value > MaxBar Then
                Me.value = MaxBar
            ElseIf Value < MinBar Then
                Me.value = MinBar
            End If
        End Set
    End Property

    Public Property Min() As Integer
        Get
            Return MinBar
        End Get
        Set(ByVal Value As Integer)
            ' Only a Min below Max is kept, and Max likewise, so moveBar never divides by a zero
            ' range. The current value is not re-clamped.
            If Value >= Integer.MinValue And Value < MaxBar Then
                MinBar = Value
            End If
        End Set
    End Property

    Public Property Max() As Integer
        Get
            Return MaxBar
        End Get
        Set(ByVal Value As Integer)
            If Value <= Integer.MaxValue And Value > MinBar Then
                MaxBar = Value
            End If
        End Set
    End Property

    Private Sub moveBar()
        ' calcolo la percentuale di movimento per il pic
        Dim rangeScala As Integer = MaxBar - MinBar
        Dim indiceValore As Integer = valueBar - MinBar

        ' Track 110, thumb 10, range 0..255, value 128: 100*128/255 = 50.2, stored as 50.
        picButton.Left = (((pnlTrack.Width - picButton.Width) * indiceValore) / rangeScala)

    End Sub


    Private Sub pnlTrack_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlTrack.MouseDown, picButton.MouseDown
        mouseInTraslazione = True
        Dim posX As Integer = e.X
        ' Shifts thumb-relative X into track coordinates, centred on the thumb.
        If sender Is picButton Then posX = posX + picButton.Left - picButton.Width / 2

        Try
            ' This is the inverse of moveBar, so X=50 on that track gives 127.5, which rounds to
            ' 128. A zero usable width makes the Double quotient unconvertible to Integer.
            value = MinBar + (posX * (MaxBar - MinBar)) / (pnlTrack.Width - picButton.Width)
        Catch ex As SystemException
            ' The setter clamps this 0 into Min..Max.
            value = 0
        End Try

        RaiseEvent Click()

    End Sub

    Private Sub pnlTrack_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlTrack.MouseUp, picButton.MouseUp
        mouseInTraslazione = False
    End Sub

    Private Sub pnlTrack_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlTrack.MouseLeave, picButton.MouseLeave
        mouseInTraslazione = False
        picButton.BackgroundImage = imgList.Images(1)
    End Sub

    Private Sub picButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picButton.MouseEnter
        picButton.BackgroundImage = imgList.Images(0)
    End Sub

    Private Sub myTrackBar_translation(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlTrack.MouseMove, picButton.MouseMove
        If mouseInTraslazione = True Then
            Dim posX As Integer = e.X
            If sender Is picButton Then
                posX = posX + picButton.Left - picButton.Width / 2
            End If

            Try
                value = MinBar + (posX * (MaxBar - MinBar)) / (pnlTrack.Width - picButton.Width)
            Catch ex As SystemException
                value = 0
            End Try

            RaiseEvent Click()
        End If
    End Sub



    Private Sub myTrackBar_resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Re-places the thumb for the current value at the new width.
        moveBar()
    End Sub


End Class
