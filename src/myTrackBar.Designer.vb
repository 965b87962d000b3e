Partial Class myTrackBar
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents picButton As System.Windows.Forms.PictureBox
    Friend WithEvents pnlTrack As System.Windows.Forms.Panel

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(myTrackBar))
        Me.pnlTrack = New System.Windows.Forms.Panel()
        Me.picButton = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlTrack.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTrack
        '
        Me.pnlTrack.BackgroundImage = CType(resources.GetObject("pnlTrack.BackgroundImage"), System.Drawing.Bitmap)
        Me.pnlTrack.Controls.AddRange(New System.Windows.Forms.Control() {Me.picButton, Me.PictureBox3, Me.PictureBox2})
        Me.pnlTrack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTrack.Name = "pnlTrack"
        Me.pnlTrack.Size = New System.Drawing.Size(456, 12)
        Me.pnlTrack.TabIndex = 0
        '
        'picButton
        '
        Me.picButton.BackColor = System.Drawing.Color.Transparent
        Me.picButton.BackgroundImage = CType(resources.GetObject("picButton.BackgroundImage"), System.Drawing.Bitmap)
        Me.picButton.Name = "picButton"
        Me.picButton.Size = New System.Drawing.Size(23, 11)
        Me.picButton.TabIndex = 0
        Me.picButton.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Bitmap)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(8, 12)
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Bitmap)
        Me.PictureBox2.Location = New System.Drawing.Point(448, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(8, 12)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'imgList
        '
        Me.imgList.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.imgList.ImageSize = New System.Drawing.Size(23, 11)
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'myTrackBar
        '
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.pnlTrack})
        Me.Name = "myTrackBar"
        Me.Size = New System.Drawing.Size(456, 12)
        Me.pnlTrack.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
