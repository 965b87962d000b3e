Partial Public Class PI
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents pnlToolBar As System.Windows.Forms.Panel
    Friend WithEvents Toolbar1 As DotNetWidgets.DotNetToolbar
    Friend WithEvents btnCopy As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents btnOnTop As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents btnExit As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents trkDecimals As myTrackBar
    Friend WithEvents lblDecimals As System.Windows.Forms.Label
    Friend WithEvents txtPI As System.Windows.Forms.TextBox
    Friend WithEvents BorderPI As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PI))
        Me.pnlToolBar = New System.Windows.Forms.Panel
        Me.Toolbar1 = New DotNetWidgets.DotNetToolbar
        Me.btnCopy = New DotNetWidgets.DotNetToolbarButtonItem
        Me.btnOnTop = New DotNetWidgets.DotNetToolbarButtonItem
        Me.btnExit = New DotNetWidgets.DotNetToolbarButtonItem
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.trkDecimals = New Conversions.myTrackBar
        Me.lblDecimals = New System.Windows.Forms.Label
        Me.txtPI = New System.Windows.Forms.TextBox
        Me.BorderPI = New System.Windows.Forms.Panel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlToolBar.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlToolBar
        '
        Me.pnlToolBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlToolBar.BackColor = System.Drawing.Color.FromArgb(CType(218, Byte), CType(215, Byte), CType(208, Byte))
        Me.pnlToolBar.Controls.AddRange(New System.Windows.Forms.Control() {Me.Toolbar1})
        Me.pnlToolBar.Name = "pnlToolBar"
        Me.pnlToolBar.Size = New System.Drawing.Size(496, 28)
        Me.pnlToolBar.TabIndex = 31
        '
        'Toolbar1
        '
        Me.Toolbar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Toolbar1.BackColor = System.Drawing.Color.White
        Me.Toolbar1.Buttons.Add(Me.btnCopy)
        Me.Toolbar1.Buttons.Add(Me.btnOnTop)
        Me.Toolbar1.Buttons.Add(Me.btnExit)
        Me.Toolbar1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Toolbar1.Dock = System.Windows.Forms.DockStyle.None
        Me.Toolbar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar1.ImageList = Me.imgList
        Me.Toolbar1.Location = New System.Drawing.Point(411, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Toolbar1.Size = New System.Drawing.Size(84, 26)
        Me.Toolbar1.TabIndex = 3
        Me.Toolbar1.TabStop = False
        '
        'btnCopy
        '
        Me.btnCopy.ImageIndex = 0
        Me.btnCopy.MenuInvoke = Nothing
        Me.btnCopy.Text = ""
        Me.btnCopy.ToolTipText = "Copy PI"
        '
        'btnOnTop
        '
        Me.btnOnTop.ImageIndex = 1
        Me.btnOnTop.MenuInvoke = Nothing
        Me.btnOnTop.Text = ""
        Me.btnOnTop.ToolTipText = "Always Keep Visible"
        '
        'btnExit
        '
        Me.btnExit.BeginGroup = True
        Me.btnExit.ImageIndex = 2
        Me.btnExit.MenuInvoke = Nothing
        Me.btnExit.Text = ""
        Me.btnExit.ToolTipText = "Close"
        '
        'imgList
        '
        Me.imgList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(CType(217, Byte), CType(226, Byte), CType(233, Byte))
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblInstructions, Me.trkDecimals, Me.lblDecimals, Me.txtPI, Me.BorderPI})
        Me.pnlMain.Location = New System.Drawing.Point(0, 28)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(496, 196)
        Me.pnlMain.TabIndex = 32
        '
        'lblInstructions
        '
        Me.lblInstructions.BackColor = System.Drawing.Color.Transparent
        Me.lblInstructions.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblInstructions.Location = New System.Drawing.Point(12, 6)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(300, 16)
        Me.lblInstructions.TabIndex = 44
        Me.lblInstructions.Text = "Slide to choose the number of decimals (0 to 255)"
        '
        'trkDecimals
        '
        Me.trkDecimals.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.trkDecimals.Location = New System.Drawing.Point(14, 26)
        Me.trkDecimals.Name = "trkDecimals"
        Me.trkDecimals.Size = New System.Drawing.Size(456, 12)
        Me.trkDecimals.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.trkDecimals, "Slide to choose the number of decimals")
        '
        'lblDecimals
        '
        Me.lblDecimals.BackColor = System.Drawing.Color.Transparent
        Me.lblDecimals.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDecimals.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblDecimals.Location = New System.Drawing.Point(12, 44)
        Me.lblDecimals.Name = "lblDecimals"
        Me.lblDecimals.Size = New System.Drawing.Size(200, 16)
        Me.lblDecimals.TabIndex = 45
        Me.lblDecimals.Text = "Decimals: 0"
        '
        'txtPI
        '
        Me.txtPI.BackColor = System.Drawing.Color.White
        Me.txtPI.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPI.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtPI.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPI.Location = New System.Drawing.Point(15, 65)
        Me.txtPI.Multiline = True
        Me.txtPI.Name = "txtPI"
        Me.txtPI.ReadOnly = True
        Me.txtPI.Size = New System.Drawing.Size(454, 118)
        Me.txtPI.TabIndex = 2
        Me.txtPI.TabStop = False
        Me.txtPI.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtPI, "PI to the chosen number of decimals")
        '
        'BorderPI
        '
        Me.BorderPI.BackColor = System.Drawing.Color.SteelBlue
        Me.BorderPI.Location = New System.Drawing.Point(14, 64)
        Me.BorderPI.Name = "BorderPI"
        Me.BorderPI.Size = New System.Drawing.Size(456, 120)
        Me.BorderPI.TabIndex = 37
        '
        'PI
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(496, 225)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.pnlMain, Me.pnlToolBar})
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(504, 252)
        Me.Name = "PI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PI Calculator"
        Me.pnlToolBar.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
