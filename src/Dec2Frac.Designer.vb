Partial Public Class Dec2Frac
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
    Friend WithEvents lblExact As System.Windows.Forms.Label
    Friend WithEvents lblApproximate As System.Windows.Forms.Label
    Friend WithEvents rbExact As System.Windows.Forms.Label
    Friend WithEvents rbApproximate As System.Windows.Forms.Label
    Friend WithEvents rbVariable As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rbFixed As System.Windows.Forms.Label
    Friend WithEvents lstFixedDenominator As System.Windows.Forms.ListBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnPaste As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents lblFixed As System.Windows.Forms.Label
    Friend WithEvents lblVariable As System.Windows.Forms.Label
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnHelp As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnClearCalc As Gradient_Button
    Friend WithEvents BorderValueIn As System.Windows.Forms.Panel
    Friend WithEvents txtResults As System.Windows.Forms.TextBox
    Friend WithEvents imgEqual As System.Windows.Forms.ImageList
    Friend WithEvents txtValueIn As System.Windows.Forms.TextBox
    Friend WithEvents imgRB As System.Windows.Forms.ImageList
    Friend WithEvents Toolbar1 As DotNetWidgets.DotNetToolbar
    Friend WithEvents btnEqual As System.Windows.Forms.Label
    Friend WithEvents btnCopy As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents btnOnTop As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents btnExit As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Dec2Frac))
        Me.pnlToolBar = New System.Windows.Forms.Panel
        Me.Toolbar1 = New DotNetWidgets.DotNetToolbar
        Me.btnCopy = New DotNetWidgets.DotNetToolbarButtonItem
        Me.btnPaste = New DotNetWidgets.DotNetToolbarButtonItem
        Me.btnOnTop = New DotNetWidgets.DotNetToolbarButtonItem
        Me.btnHelp = New DotNetWidgets.DotNetToolbarButtonItem
        Me.btnExit = New DotNetWidgets.DotNetToolbarButtonItem
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.lstFixedDenominator = New System.Windows.Forms.ListBox
        Me.lblFixed = New System.Windows.Forms.Label
        Me.lblVariable = New System.Windows.Forms.Label
        Me.rbFixed = New System.Windows.Forms.Label
        Me.imgRB = New System.Windows.Forms.ImageList(Me.components)
        Me.rbVariable = New System.Windows.Forms.Label
        Me.lblExact = New System.Windows.Forms.Label
        Me.lblApproximate = New System.Windows.Forms.Label
        Me.rbExact = New System.Windows.Forms.Label
        Me.rbApproximate = New System.Windows.Forms.Label
        Me.btnClearCalc = New Conversions.Gradient_Button
        Me.txtResults = New System.Windows.Forms.TextBox
        Me.txtValueIn = New System.Windows.Forms.TextBox
        Me.BorderValueIn = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.imgEqual = New System.Windows.Forms.ImageList(Me.components)
        Me.btnEqual = New System.Windows.Forms.Label
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider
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
        Me.pnlToolBar.Size = New System.Drawing.Size(436, 28)
        Me.pnlToolBar.TabIndex = 31
        '
        'Toolbar1
        '
        Me.Toolbar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Toolbar1.BackColor = System.Drawing.Color.White
        Me.Toolbar1.Buttons.Add(Me.btnCopy)
        Me.Toolbar1.Buttons.Add(Me.btnPaste)
        Me.Toolbar1.Buttons.Add(Me.btnOnTop)
        Me.Toolbar1.Buttons.Add(Me.btnHelp)
        Me.Toolbar1.Buttons.Add(Me.btnExit)
        Me.Toolbar1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Toolbar1.Dock = System.Windows.Forms.DockStyle.None
        Me.Toolbar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar1.ImageList = Me.imgList
        Me.Toolbar1.Location = New System.Drawing.Point(299, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Toolbar1.Size = New System.Drawing.Size(136, 26)
        Me.Toolbar1.TabIndex = 3
        Me.Toolbar1.TabStop = False
        '
        'btnCopy
        '
        Me.btnCopy.Enabled = False
        Me.btnCopy.ImageIndex = 1
        Me.btnCopy.MenuInvoke = Nothing
        Me.btnCopy.Text = ""
        Me.btnCopy.ToolTipText = "Copy PI"
        '
        'btnPaste
        '
        Me.btnPaste.Enabled = False
        Me.btnPaste.ImageIndex = 3
        Me.btnPaste.MenuInvoke = Nothing
        Me.btnPaste.Text = ""
        Me.btnPaste.ToolTipText = "Paste"
        '
        'btnOnTop
        '
        Me.btnOnTop.ImageIndex = 4
        Me.btnOnTop.MenuInvoke = Nothing
        Me.btnOnTop.Text = ""
        Me.btnOnTop.ToolTipText = "Always Keep Visible"
        '
        'btnHelp
        '
        Me.btnHelp.BeginGroup = True
        Me.btnHelp.ImageIndex = 5
        Me.btnHelp.MenuInvoke = Nothing
        Me.btnHelp.Text = ""
        '
        'btnExit
        '
        Me.btnExit.BeginGroup = True
        Me.btnExit.ImageIndex = 6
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
        Me.pnlMain.BackgroundImage = CType(resources.GetObject("pnlMain.BackgroundImage"), System.Drawing.Image)
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstFixedDenominator, Me.lblFixed, Me.lblVariable, Me.rbFixed, Me.rbVariable, Me.lblExact, Me.lblApproximate, Me.rbExact, Me.rbApproximate, Me.btnClearCalc, Me.txtResults, Me.txtValueIn, Me.BorderValueIn, Me.Panel2, Me.lblInstructions, Me.Panel3})
        Me.pnlMain.Location = New System.Drawing.Point(0, 28)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(436, 196)
        Me.pnlMain.TabIndex = 32
        '
        'lstFixedDenominator
        '
        Me.lstFixedDenominator.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFixedDenominator.BackColor = System.Drawing.Color.White
        Me.lstFixedDenominator.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstFixedDenominator.ColumnWidth = 40
        Me.lstFixedDenominator.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFixedDenominator.ForeColor = System.Drawing.Color.Black
        Me.lstFixedDenominator.ItemHeight = 14
        Me.lstFixedDenominator.Items.AddRange(New Object() {"   1/16", "   1/32", "   1/64", "   1/128", "   1/60", "   360°"})
        Me.lstFixedDenominator.Location = New System.Drawing.Point(276, 152)
        Me.lstFixedDenominator.MultiColumn = True
        Me.lstFixedDenominator.Name = "lstFixedDenominator"
        Me.lstFixedDenominator.Size = New System.Drawing.Size(120, 28)
        Me.lstFixedDenominator.TabIndex = 54
        Me.ToolTip1.SetToolTip(Me.lstFixedDenominator, "Select fixed denominator format")
        '
        'lblFixed
        '
        Me.lblFixed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFixed.BackColor = System.Drawing.Color.Transparent
        Me.lblFixed.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblFixed.Location = New System.Drawing.Point(273, 131)
        Me.lblFixed.Name = "lblFixed"
        Me.lblFixed.Size = New System.Drawing.Size(134, 14)
        Me.lblFixed.TabIndex = 53
        Me.lblFixed.Text = "Lowest fixed denominator"
        Me.ToolTip1.SetToolTip(Me.lblFixed, "Press for a fixed denominator")
        '
        'lblVariable
        '
        Me.lblVariable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVariable.BackColor = System.Drawing.Color.Transparent
        Me.lblVariable.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblVariable.Location = New System.Drawing.Point(274, 108)
        Me.lblVariable.Name = "lblVariable"
        Me.lblVariable.Size = New System.Drawing.Size(134, 14)
        Me.lblVariable.TabIndex = 52
        Me.lblVariable.Text = "Varying denominator"
        Me.ToolTip1.SetToolTip(Me.lblVariable, "Press for a varying denominator")
        '
        'rbFixed
        '
        Me.rbFixed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbFixed.Image = CType(resources.GetObject("rbFixed.Image"), System.Drawing.Bitmap)
        Me.rbFixed.ImageIndex = 0
        Me.rbFixed.ImageList = Me.imgRB
        Me.rbFixed.Location = New System.Drawing.Point(259, 131)
        Me.rbFixed.Name = "rbFixed"
        Me.rbFixed.Size = New System.Drawing.Size(13, 13)
        Me.rbFixed.TabIndex = 51
        Me.ToolTip1.SetToolTip(Me.rbFixed, "Press for a fixed denominator")
        '
        'imgRB
        '
        Me.imgRB.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgRB.ImageSize = New System.Drawing.Size(13, 13)
        Me.imgRB.ImageStream = CType(resources.GetObject("imgRB.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgRB.TransparentColor = System.Drawing.Color.Transparent
        '
        'rbVariable
        '
        Me.rbVariable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbVariable.Image = CType(resources.GetObject("rbVariable.Image"), System.Drawing.Bitmap)
        Me.rbVariable.ImageIndex = 2
        Me.rbVariable.ImageList = Me.imgRB
        Me.rbVariable.Location = New System.Drawing.Point(258, 109)
        Me.rbVariable.Name = "rbVariable"
        Me.rbVariable.Size = New System.Drawing.Size(13, 13)
        Me.rbVariable.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.rbVariable, "Press for a varying denominator")
        '
        'lblExact
        '
        Me.lblExact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExact.BackColor = System.Drawing.Color.Transparent
        Me.lblExact.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblExact.Location = New System.Drawing.Point(270, 40)
        Me.lblExact.Name = "lblExact"
        Me.lblExact.Size = New System.Drawing.Size(78, 26)
        Me.lblExact.TabIndex = 48
        Me.lblExact.Text = "Exact Fraction (terminating)"
        Me.ToolTip1.SetToolTip(Me.lblExact, "Press for exact fraction")
        '
        'lblApproximate
        '
        Me.lblApproximate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblApproximate.BackColor = System.Drawing.Color.Transparent
        Me.lblApproximate.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblApproximate.Location = New System.Drawing.Point(270, 8)
        Me.lblApproximate.Name = "lblApproximate"
        Me.lblApproximate.Size = New System.Drawing.Size(128, 26)
        Me.lblApproximate.TabIndex = 47
        Me.lblApproximate.Text = "Approximate Fraction (non-terminating)"
        Me.ToolTip1.SetToolTip(Me.lblApproximate, "Press for approximate fraction")
        '
        'rbExact
        '
        Me.rbExact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbExact.Image = CType(resources.GetObject("rbExact.Image"), System.Drawing.Bitmap)
        Me.rbExact.ImageIndex = 0
        Me.rbExact.ImageList = Me.imgRB
        Me.rbExact.Location = New System.Drawing.Point(254, 40)
        Me.rbExact.Name = "rbExact"
        Me.rbExact.Size = New System.Drawing.Size(13, 13)
        Me.rbExact.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.rbExact, "Press for exact fraction")
        '
        'rbApproximate
        '
        Me.rbApproximate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbApproximate.Image = CType(resources.GetObject("rbApproximate.Image"), System.Drawing.Bitmap)
        Me.rbApproximate.ImageIndex = 2
        Me.rbApproximate.ImageList = Me.imgRB
        Me.rbApproximate.Location = New System.Drawing.Point(254, 8)
        Me.rbApproximate.Name = "rbApproximate"
        Me.rbApproximate.Size = New System.Drawing.Size(13, 13)
        Me.rbApproximate.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.rbApproximate, "Press for approximate fraction")
        '
        'btnClearCalc
        '
        Me.btnClearCalc.FillColor = System.Drawing.Color.AliceBlue
        Me.btnClearCalc.FillColor_Gradient = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnClearCalc.FillColorDisabled = System.Drawing.Color.LightGray
        Me.btnClearCalc.FillColorDisabled_Gradient = System.Drawing.Color.Gray
        Me.btnClearCalc.FillColorHover = System.Drawing.Color.White
        Me.btnClearCalc.FillColorHover_Gradient = System.Drawing.Color.LightSteelBlue
        Me.btnClearCalc.Location = New System.Drawing.Point(182, 109)
        Me.btnClearCalc.Name = "btnClearCalc"
        Me.btnClearCalc.Size = New System.Drawing.Size(68, 36)
        Me.btnClearCalc.TabIndex = 39
        Me.btnClearCalc.Text = "Clear"
        Me.btnClearCalc.TextColor = System.Drawing.Color.SlateGray
        Me.btnClearCalc.TextColor_Gradient = System.Drawing.Color.MidnightBlue
        Me.ToolTip1.SetToolTip(Me.btnClearCalc, "Press to clear calculator")
        '
        'txtResults
        '
        Me.txtResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResults.BackColor = System.Drawing.Color.White
        Me.txtResults.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtResults.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtResults.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults.Location = New System.Drawing.Point(256, 72)
        Me.txtResults.Multiline = True
        Me.txtResults.Name = "txtResults"
        Me.txtResults.ReadOnly = True
        Me.txtResults.Size = New System.Drawing.Size(160, 20)
        Me.txtResults.TabIndex = 2
        Me.txtResults.TabStop = False
        Me.txtResults.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtResults, "Calculated results")
        '
        'txtValueIn
        '
        Me.txtValueIn.BackColor = System.Drawing.Color.White
        Me.txtValueIn.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtValueIn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorProvider1.SetIconAlignment(Me.txtValueIn, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.txtValueIn.Location = New System.Drawing.Point(14, 72)
        Me.txtValueIn.Multiline = True
        Me.txtValueIn.Name = "txtValueIn"
        Me.txtValueIn.Size = New System.Drawing.Size(160, 20)
        Me.txtValueIn.TabIndex = 1
        Me.txtValueIn.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtValueIn, "Enter either a decimal or fraction")
        '
        'BorderValueIn
        '
        Me.BorderValueIn.BackColor = System.Drawing.Color.SteelBlue
        Me.BorderValueIn.Location = New System.Drawing.Point(13, 71)
        Me.BorderValueIn.Name = "BorderValueIn"
        Me.BorderValueIn.Size = New System.Drawing.Size(162, 22)
        Me.BorderValueIn.TabIndex = 37
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel2.Location = New System.Drawing.Point(255, 71)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(162, 22)
        Me.Panel2.TabIndex = 38
        '
        'lblInstructions
        '
        Me.lblInstructions.BackColor = System.Drawing.Color.Transparent
        Me.lblInstructions.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblInstructions.Location = New System.Drawing.Point(12, 1)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(152, 70)
        Me.lblInstructions.TabIndex = 44
        Me.lblInstructions.Text = "Enter either a decimal (.xxx) or a fraction ( y / x)"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel3.Location = New System.Drawing.Point(275, 151)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(122, 30)
        Me.Panel3.TabIndex = 39
        '
        'imgEqual
        '
        Me.imgEqual.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.imgEqual.ImageSize = New System.Drawing.Size(52, 52)
        Me.imgEqual.ImageStream = CType(resources.GetObject("imgEqual.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgEqual.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnEqual
        '
        Me.btnEqual.Image = CType(resources.GetObject("btnEqual.Image"), System.Drawing.Bitmap)
        Me.btnEqual.ImageIndex = 0
        Me.btnEqual.ImageList = Me.imgEqual
        Me.btnEqual.Location = New System.Drawing.Point(191, 80)
        Me.btnEqual.Name = "btnEqual"
        Me.btnEqual.Size = New System.Drawing.Size(52, 52)
        Me.btnEqual.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.btnEqual, "Press to calculate")
        '
        'Dec2Frac
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(436, 225)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEqual, Me.pnlMain, Me.pnlToolBar})
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(444, 252)
        Me.Name = "Dec2Frac"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Decimals & Fractions Calculator"
        Me.pnlToolBar.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
