Partial Public Class Form1
  Inherits System.Windows.Forms.Form

  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
    Me.pnlMain = New System.Windows.Forms.Panel
    Me.lblBanner = New System.Windows.Forms.Label
    Me.lbUnitsOut = New System.Windows.Forms.ListBox
    Me.lbUnitsIn = New System.Windows.Forms.ListBox
    Me.Label3 = New System.Windows.Forms.Label
    Me.lblTo = New System.Windows.Forms.Label
    Me.lblResult = New System.Windows.Forms.Label
    Me.lblInput = New System.Windows.Forms.Label
    Me.lblResult1 = New System.Windows.Forms.Label
    Me.tbResults = New System.Windows.Forms.TextBox
    Me.CmnuMain = New System.Windows.Forms.ContextMenu
    Me.CmnuCopy = New System.Windows.Forms.MenuItem
    Me.CmnuPaste = New System.Windows.Forms.MenuItem
    Me.CmnuPrint = New System.Windows.Forms.MenuItem
    Me.Sep1 = New System.Windows.Forms.MenuItem
    Me.CmnuSort = New System.Windows.Forms.MenuItem
    Me.Sep2 = New System.Windows.Forms.MenuItem
    Me.CmnuClearCalc = New System.Windows.Forms.MenuItem
    Me.CmnuOnTop = New System.Windows.Forms.MenuItem
    Me.Sep3 = New System.Windows.Forms.MenuItem
    Me.CmnuCalcs = New System.Windows.Forms.MenuItem
    Me.CmnuMWinCalc = New System.Windows.Forms.MenuItem
    Me.Sep9 = New System.Windows.Forms.MenuItem
    Me.CmnuMPICalc = New System.Windows.Forms.MenuItem
    Me.CmnuMDec2Frac = New System.Windows.Forms.MenuItem
    Me.Sep7 = New System.Windows.Forms.MenuItem
    Me.CmnuMSIPrefixes = New System.Windows.Forms.MenuItem
    Me.CmnuMEquivalents = New System.Windows.Forms.MenuItem
    Me.Sep4 = New System.Windows.Forms.MenuItem
    Me.CmnuHelp = New System.Windows.Forms.MenuItem
    Me.CmnuAbout = New System.Windows.Forms.MenuItem
    Me.Sep5 = New System.Windows.Forms.MenuItem
    Me.CmnuExit = New System.Windows.Forms.MenuItem
    Me.tbQtyIn = New System.Windows.Forms.TextBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.btnEqual = New System.Windows.Forms.Label
    Me.imgEqual = New System.Windows.Forms.ImageList(Me.components)
    Me.grpConversionCategories = New System.Windows.Forms.GroupBox
    Me.btnViscosityDynamic = New Conversions.FlatButton
    Me.btnViscosityKinematic = New Conversions.FlatButton
    Me.btnVolume = New Conversions.FlatButton
    Me.btnVelocity = New Conversions.FlatButton
    Me.btnTelecommunications = New Conversions.FlatButton
    Me.btnTorque = New Conversions.FlatButton
    Me.btnPermeability = New Conversions.FlatButton
    Me.btnPower = New Conversions.FlatButton
    Me.btnPressure = New Conversions.FlatButton
    Me.btnTime = New Conversions.FlatButton
    Me.btnTemperature = New Conversions.FlatButton
    Me.btnMass = New Conversions.FlatButton
    Me.btnInductance = New Conversions.FlatButton
    Me.btnIlluminance = New Conversions.FlatButton
    Me.btnFlowVolume = New Conversions.FlatButton
    Me.btnFlowMolar = New Conversions.FlatButton
    Me.btnLinear = New Conversions.FlatButton
    Me.btnLuminance = New Conversions.FlatButton
    Me.btnFrequency = New Conversions.FlatButton
    Me.btnCapacitance = New Conversions.FlatButton
    Me.btnCharge = New Conversions.FlatButton
    Me.btnCurrent = New Conversions.FlatButton
    Me.btnDensity = New Conversions.FlatButton
    Me.btnEnergy = New Conversions.FlatButton
    Me.btnFlowMass = New Conversions.FlatButton
    Me.btnArea = New Conversions.FlatButton
    Me.btnAngularVelocity = New Conversions.FlatButton
    Me.btnAngle = New Conversions.FlatButton
    Me.btnAcceleration = New Conversions.FlatButton
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.StatusBar1 = New System.Windows.Forms.StatusBar
    Me.StatusTime = New System.Windows.Forms.StatusBarPanel
    Me.StatusProgram = New System.Windows.Forms.StatusBarPanel
    Me.StatusDolphins = New System.Windows.Forms.StatusBarPanel
    Me.pnlToolBar = New System.Windows.Forms.Panel
    Me.lblConversionCategory = New System.Windows.Forms.Label
    Me.DotNetToolbar1 = New DotNetWidgets.DotNetToolbar
    Me.btnCopy = New DotNetWidgets.DotNetToolbarButtonItem
    Me.btnPaste = New DotNetWidgets.DotNetToolbarButtonItem
    Me.btnPrint = New DotNetWidgets.DotNetToolbarButtonItem
    Me.btnSort = New DotNetWidgets.DotNetToolbarButtonItem
    Me.btnClearCalc = New DotNetWidgets.DotNetToolbarButtonItem
    Me.btnOnTop = New DotNetWidgets.DotNetToolbarButtonItem
    Me.btnCalculators = New DotNetWidgets.DotNetToolbarButtonItem
    Me.btnHelp = New DotNetWidgets.DotNetToolbarButtonItem
    Me.btnAbout = New DotNetWidgets.DotNetToolbarButtonItem
    Me.btnExit = New DotNetWidgets.DotNetToolbarButtonItem
    Me.imgMenu = New System.Windows.Forms.ImageList(Me.components)
    Me.lblWebLink = New System.Windows.Forms.LinkLabel
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
    Me.CmnuCalculators = New System.Windows.Forms.ContextMenu
    Me.CmnuWinCalc = New System.Windows.Forms.MenuItem
    Me.Sep8 = New System.Windows.Forms.MenuItem
    Me.CmnuPICalc = New System.Windows.Forms.MenuItem
    Me.CmnuDec2Frac = New System.Windows.Forms.MenuItem
    Me.Sep6 = New System.Windows.Forms.MenuItem
    Me.CmnuSIPrefixes = New System.Windows.Forms.MenuItem
    Me.CmnuEquivalents = New System.Windows.Forms.MenuItem
    Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
    Me.lblTime = New System.Windows.Forms.Label
    Me.pnlMain.SuspendLayout()
    Me.grpConversionCategories.SuspendLayout()
    CType(Me.StatusTime, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.StatusProgram, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.StatusDolphins, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlToolBar.SuspendLayout()
    Me.SuspendLayout()
    '
    'pnlMain
    '
    Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.pnlMain.BackgroundImage = CType(resources.GetObject("pnlMain.BackgroundImage"), System.Drawing.Bitmap)
    Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.pnlMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblBanner, Me.lbUnitsOut, Me.lbUnitsIn, Me.Label3, Me.lblTo, Me.lblResult, Me.lblInput, Me.lblResult1, Me.tbResults, Me.tbQtyIn, Me.Label1, Me.btnEqual, Me.grpConversionCategories})
    Me.pnlMain.Location = New System.Drawing.Point(0, 30)
    Me.pnlMain.Name = "pnlMain"
    Me.pnlMain.Size = New System.Drawing.Size(594, 500)
    Me.pnlMain.TabIndex = 0
    '
    'lblBanner
    '
    Me.lblBanner.BackColor = System.Drawing.Color.Transparent
    Me.lblBanner.Location = New System.Drawing.Point(27, 3)
    Me.lblBanner.Name = "lblBanner"
    Me.lblBanner.Size = New System.Drawing.Size(408, 16)
    Me.lblBanner.TabIndex = 28
    '
    'lbUnitsOut
    '
    Me.lbUnitsOut.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lbUnitsOut.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.lbUnitsOut.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbUnitsOut.HorizontalScrollbar = True
    Me.lbUnitsOut.IntegralHeight = False
    Me.lbUnitsOut.ItemHeight = 14
    Me.lbUnitsOut.Location = New System.Drawing.Point(300, 248)
    Me.lbUnitsOut.Name = "lbUnitsOut"
    Me.lbUnitsOut.Size = New System.Drawing.Size(286, 238)
    Me.lbUnitsOut.TabIndex = 3
    Me.lbUnitsOut.TabStop = False
    '
    'lbUnitsIn
    '
    Me.lbUnitsIn.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.lbUnitsIn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbUnitsIn.HorizontalScrollbar = True
    Me.lbUnitsIn.IntegralHeight = False
    Me.lbUnitsIn.ItemHeight = 14
    Me.lbUnitsIn.Location = New System.Drawing.Point(6, 248)
    Me.lbUnitsIn.Name = "lbUnitsIn"
    Me.lbUnitsIn.Size = New System.Drawing.Size(286, 238)
    Me.lbUnitsIn.TabIndex = 2
    Me.lbUnitsIn.TabStop = False
    '
    'Label3
    '
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(6, 206)
    Me.Label3.Name = "Label3"
    Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label3.Size = New System.Drawing.Size(36, 12)
    Me.Label3.TabIndex = 21
    Me.Label3.Text = "From:"
    '
    'lblTo
    '
    Me.lblTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblTo.BackColor = System.Drawing.Color.Transparent
    Me.lblTo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTo.Location = New System.Drawing.Point(315, 208)
    Me.lblTo.Name = "lblTo"
    Me.lblTo.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblTo.Size = New System.Drawing.Size(21, 12)
    Me.lblTo.TabIndex = 22
    Me.lblTo.Text = "To:"
    '
    'lblResult
    '
    Me.lblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblResult.BackColor = System.Drawing.Color.Transparent
    Me.lblResult.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblResult.Location = New System.Drawing.Point(300, 218)
    Me.lblResult.Name = "lblResult"
    Me.lblResult.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblResult.Size = New System.Drawing.Size(280, 30)
    Me.lblResult.TabIndex = 24
    '
    'lblInput
    '
    Me.lblInput.BackColor = System.Drawing.Color.Transparent
    Me.lblInput.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblInput.Location = New System.Drawing.Point(6, 218)
    Me.lblInput.Name = "lblInput"
    Me.lblInput.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblInput.Size = New System.Drawing.Size(284, 30)
    Me.lblInput.TabIndex = 23
    '
    'lblResult1
    '
    Me.lblResult1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblResult1.BackColor = System.Drawing.Color.Transparent
    Me.lblResult1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblResult1.Location = New System.Drawing.Point(330, 159)
    Me.lblResult1.Name = "lblResult1"
    Me.lblResult1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblResult1.Size = New System.Drawing.Size(46, 13)
    Me.lblResult1.TabIndex = 20
    Me.lblResult1.Text = "Result:"
    '
    'tbResults
    '
    Me.tbResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbResults.BackColor = System.Drawing.Color.White
    Me.tbResults.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.tbResults.ContextMenu = Me.CmnuMain
    Me.tbResults.Cursor = System.Windows.Forms.Cursors.Arrow
    Me.tbResults.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbResults.Location = New System.Drawing.Point(331, 175)
    Me.tbResults.Multiline = True
    Me.tbResults.Name = "tbResults"
    Me.tbResults.ReadOnly = True
    Me.tbResults.Size = New System.Drawing.Size(254, 18)
    Me.tbResults.TabIndex = 19
    Me.tbResults.TabStop = False
    Me.tbResults.Text = ""
    Me.tbResults.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'CmnuMain
    '
    Me.CmnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.CmnuCopy, Me.CmnuPaste, Me.CmnuPrint, Me.Sep1, Me.CmnuSort, Me.Sep2, Me.CmnuClearCalc, Me.CmnuOnTop, Me.Sep3, Me.CmnuCalcs, Me.Sep4, Me.CmnuHelp, Me.CmnuAbout, Me.Sep5, Me.CmnuExit})
    '
    'CmnuCopy
    '
    Me.CmnuCopy.Index = 0
    Me.CmnuCopy.OwnerDraw = True
    Me.CmnuCopy.Text = "Copy"
    '
    'CmnuPaste
    '
    Me.CmnuPaste.Index = 1
    Me.CmnuPaste.OwnerDraw = True
    Me.CmnuPaste.Text = "Paste"
    '
    'CmnuPrint
    '
    Me.CmnuPrint.Index = 2
    Me.CmnuPrint.OwnerDraw = True
    Me.CmnuPrint.Text = "Print"
    '
    'Sep1
    '
    Me.Sep1.Index = 3
    Me.Sep1.OwnerDraw = True
    Me.Sep1.Text = "-"
    '
    'CmnuSort
    '
    Me.CmnuSort.Index = 4
    Me.CmnuSort.OwnerDraw = True
    Me.CmnuSort.Text = "Sort Items"
    '
    'Sep2
    '
    Me.Sep2.Index = 5
    Me.Sep2.OwnerDraw = True
    Me.Sep2.Text = "-"
    '
    'CmnuClearCalc
    '
    Me.CmnuClearCalc.Index = 6
    Me.CmnuClearCalc.OwnerDraw = True
    Me.CmnuClearCalc.Text = "Clear Calculator"
    '
    'CmnuOnTop
    '
    Me.CmnuOnTop.Index = 7
    Me.CmnuOnTop.OwnerDraw = True
    Me.CmnuOnTop.Text = "Always Keep Visible"
    '
    'Sep3
    '
    Me.Sep3.Index = 8
    Me.Sep3.OwnerDraw = True
    Me.Sep3.Text = "-"
    '
    'CmnuCalcs
    '
    Me.CmnuCalcs.Index = 9
    Me.CmnuCalcs.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.CmnuMWinCalc, Me.Sep9, Me.CmnuMPICalc, Me.CmnuMDec2Frac, Me.Sep7, Me.CmnuMSIPrefixes, Me.CmnuMEquivalents})
    Me.CmnuCalcs.OwnerDraw = True
    Me.CmnuCalcs.Text = "Calculators"
    '
    'CmnuMWinCalc
    '
    Me.CmnuMWinCalc.Index = 0
    Me.CmnuMWinCalc.OwnerDraw = True
    Me.CmnuMWinCalc.Text = "Windows Calculator"
    '
    'Sep9
    '
    Me.Sep9.Index = 1
    Me.Sep9.OwnerDraw = True
    Me.Sep9.Text = "-"
    '
    'CmnuMPICalc
    '
    Me.CmnuMPICalc.Index = 2
    Me.CmnuMPICalc.OwnerDraw = True
    Me.CmnuMPICalc.Text = "PI Calculator"
    '
    'CmnuMDec2Frac
    '
    Me.CmnuMDec2Frac.Index = 3
    Me.CmnuMDec2Frac.OwnerDraw = True
    Me.CmnuMDec2Frac.Text = "Decimals and Fractions"
    '
    'Sep7
    '
    Me.Sep7.Index = 4
    Me.Sep7.OwnerDraw = True
    Me.Sep7.Text = "-"
    '
    'CmnuMSIPrefixes
    '
    Me.CmnuMSIPrefixes.Index = 5
    Me.CmnuMSIPrefixes.OwnerDraw = True
    Me.CmnuMSIPrefixes.Text = "SI Unit Prefixes"
    '
    'CmnuMEquivalents
    '
    Me.CmnuMEquivalents.Index = 6
    Me.CmnuMEquivalents.OwnerDraw = True
    Me.CmnuMEquivalents.Text = "Fraction and Decimal Equivalents"
    '
    'Sep4
    '
    Me.Sep4.Index = 10
    Me.Sep4.OwnerDraw = True
    Me.Sep4.Text = "-"
    '
    'CmnuHelp
    '
    Me.CmnuHelp.Index = 11
    Me.CmnuHelp.OwnerDraw = True
    Me.CmnuHelp.Text = "Help Topics"
    '
    'CmnuAbout
    '
    Me.CmnuAbout.Index = 12
    Me.CmnuAbout.OwnerDraw = True
    Me.CmnuAbout.Text = "About Conversions"
    '
    'Sep5
    '
    Me.Sep5.Index = 13
    Me.Sep5.OwnerDraw = True
    Me.Sep5.Text = "-"
    '
    'CmnuExit
    '
    Me.CmnuExit.Index = 14
    Me.CmnuExit.OwnerDraw = True
    Me.CmnuExit.Text = "Exit"
    '
    'tbQtyIn
    '
    Me.tbQtyIn.BackColor = System.Drawing.Color.White
    Me.tbQtyIn.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.tbQtyIn.ContextMenu = Me.CmnuMain
    Me.tbQtyIn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbQtyIn.Location = New System.Drawing.Point(6, 175)
    Me.tbQtyIn.Multiline = True
    Me.tbQtyIn.Name = "tbQtyIn"
    Me.tbQtyIn.Size = New System.Drawing.Size(254, 18)
    Me.tbQtyIn.TabIndex = 1
    Me.tbQtyIn.TabStop = False
    Me.tbQtyIn.Text = ""
    Me.tbQtyIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(6, 159)
    Me.Label1.Name = "Label1"
    Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label1.Size = New System.Drawing.Size(34, 13)
    Me.Label1.TabIndex = 15
    Me.Label1.Text = "Input:"
    '
    'btnEqual
    '
    Me.btnEqual.Image = CType(resources.GetObject("btnEqual.Image"), System.Drawing.Bitmap)
    Me.btnEqual.ImageIndex = 0
    Me.btnEqual.ImageList = Me.imgEqual
    Me.btnEqual.Location = New System.Drawing.Point(270, 159)
    Me.btnEqual.Name = "btnEqual"
    Me.btnEqual.Size = New System.Drawing.Size(52, 52)
    Me.btnEqual.TabIndex = 1
    '
    'imgEqual
    '
    Me.imgEqual.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
    Me.imgEqual.ImageSize = New System.Drawing.Size(52, 52)
    Me.imgEqual.ImageStream = CType(resources.GetObject("imgEqual.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.imgEqual.TransparentColor = System.Drawing.Color.Transparent
    '
    'grpConversionCategories
    '
    Me.grpConversionCategories.BackColor = System.Drawing.Color.Transparent
    Me.grpConversionCategories.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnViscosityDynamic, Me.btnViscosityKinematic, Me.btnVolume, Me.btnVelocity, Me.btnTelecommunications, Me.btnTorque, Me.btnPermeability, Me.btnPower, Me.btnPressure, Me.btnTime, Me.btnTemperature, Me.btnMass, Me.btnInductance, Me.btnIlluminance, Me.btnFlowVolume, Me.btnFlowMolar, Me.btnLinear, Me.btnLuminance, Me.btnFrequency, Me.btnCapacitance, Me.btnCharge, Me.btnCurrent, Me.btnDensity, Me.btnEnergy, Me.btnFlowMass, Me.btnArea, Me.btnAngularVelocity, Me.btnAngle, Me.btnAcceleration})
    Me.grpConversionCategories.ForeColor = System.Drawing.Color.SteelBlue
    Me.grpConversionCategories.Location = New System.Drawing.Point(27, 22)
    Me.grpConversionCategories.Name = "grpConversionCategories"
    Me.grpConversionCategories.Size = New System.Drawing.Size(540, 127)
    Me.grpConversionCategories.TabIndex = 0
    Me.grpConversionCategories.TabStop = False
    Me.grpConversionCategories.Text = "Conversion Categories"
    '
    'btnViscosityDynamic
    '
    Me.btnViscosityDynamic.BackColor = System.Drawing.Color.Transparent
    Me.btnViscosityDynamic.BackgroundImage = CType(resources.GetObject("btnViscosityDynamic.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnViscosityDynamic.BorderColor = System.Drawing.Color.Transparent
    Me.btnViscosityDynamic.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnViscosityDynamic.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnViscosityDynamic.Location = New System.Drawing.Point(461, 28)
    Me.btnViscosityDynamic.Name = "btnViscosityDynamic"
    Me.btnViscosityDynamic.Size = New System.Drawing.Size(73, 35)
    Me.btnViscosityDynamic.TabIndex = 31
    Me.btnViscosityDynamic.TabStop = False
    Me.btnViscosityDynamic.Text = "Viscosity Dynamic"
    Me.btnViscosityDynamic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnViscosityKinematic
    '
    Me.btnViscosityKinematic.BackColor = System.Drawing.Color.Transparent
    Me.btnViscosityKinematic.BackgroundImage = CType(resources.GetObject("btnViscosityKinematic.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnViscosityKinematic.BorderColor = System.Drawing.Color.Transparent
    Me.btnViscosityKinematic.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnViscosityKinematic.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnViscosityKinematic.Location = New System.Drawing.Point(461, 66)
    Me.btnViscosityKinematic.Name = "btnViscosityKinematic"
    Me.btnViscosityKinematic.Size = New System.Drawing.Size(73, 35)
    Me.btnViscosityKinematic.TabIndex = 30
    Me.btnViscosityKinematic.TabStop = False
    Me.btnViscosityKinematic.Text = "Viscosity Kinematic"
    Me.btnViscosityKinematic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnVolume
    '
    Me.btnVolume.BackColor = System.Drawing.Color.Transparent
    Me.btnVolume.BackgroundImage = CType(resources.GetObject("btnVolume.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnVolume.BorderColor = System.Drawing.Color.Transparent
    Me.btnVolume.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnVolume.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnVolume.Location = New System.Drawing.Point(461, 104)
    Me.btnVolume.Name = "btnVolume"
    Me.btnVolume.Size = New System.Drawing.Size(73, 16)
    Me.btnVolume.TabIndex = 27
    Me.btnVolume.TabStop = False
    Me.btnVolume.Text = "Volume"
    Me.btnVolume.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnVelocity
    '
    Me.btnVelocity.BackColor = System.Drawing.Color.Transparent
    Me.btnVelocity.BackgroundImage = CType(resources.GetObject("btnVelocity.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnVelocity.BorderColor = System.Drawing.Color.Transparent
    Me.btnVelocity.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnVelocity.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnVelocity.Location = New System.Drawing.Point(385, 104)
    Me.btnVelocity.Name = "btnVelocity"
    Me.btnVelocity.Size = New System.Drawing.Size(73, 16)
    Me.btnVelocity.TabIndex = 28
    Me.btnVelocity.TabStop = False
    Me.btnVelocity.Text = "Velocity"
    Me.btnVelocity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnTelecommunications
    '
    Me.btnTelecommunications.BackColor = System.Drawing.Color.Transparent
    Me.btnTelecommunications.BackgroundImage = CType(resources.GetObject("btnTelecommunications.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnTelecommunications.BorderColor = System.Drawing.Color.Transparent
    Me.btnTelecommunications.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnTelecommunications.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnTelecommunications.Location = New System.Drawing.Point(385, 85)
    Me.btnTelecommunications.Name = "btnTelecommunications"
    Me.btnTelecommunications.Size = New System.Drawing.Size(73, 16)
    Me.btnTelecommunications.TabIndex = 29
    Me.btnTelecommunications.TabStop = False
    Me.btnTelecommunications.Text = "Telecomm."
    Me.btnTelecommunications.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnTorque
    '
    Me.btnTorque.BackColor = System.Drawing.Color.Transparent
    Me.btnTorque.BackgroundImage = CType(resources.GetObject("btnTorque.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnTorque.BorderColor = System.Drawing.Color.Transparent
    Me.btnTorque.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnTorque.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnTorque.Location = New System.Drawing.Point(385, 66)
    Me.btnTorque.Name = "btnTorque"
    Me.btnTorque.Size = New System.Drawing.Size(73, 16)
    Me.btnTorque.TabIndex = 26
    Me.btnTorque.TabStop = False
    Me.btnTorque.Text = "Torque"
    Me.btnTorque.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnPermeability
    '
    Me.btnPermeability.BackColor = System.Drawing.Color.Transparent
    Me.btnPermeability.BackgroundImage = CType(resources.GetObject("btnPermeability.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnPermeability.BorderColor = System.Drawing.Color.Transparent
    Me.btnPermeability.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnPermeability.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnPermeability.Location = New System.Drawing.Point(309, 66)
    Me.btnPermeability.Name = "btnPermeability"
    Me.btnPermeability.Size = New System.Drawing.Size(73, 16)
    Me.btnPermeability.TabIndex = 25
    Me.btnPermeability.TabStop = False
    Me.btnPermeability.Text = "Permeability"
    Me.btnPermeability.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnPower
    '
    Me.btnPower.BackColor = System.Drawing.Color.Transparent
    Me.btnPower.BackgroundImage = CType(resources.GetObject("btnPower.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnPower.BorderColor = System.Drawing.Color.Transparent
    Me.btnPower.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnPower.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnPower.Location = New System.Drawing.Point(309, 85)
    Me.btnPower.Name = "btnPower"
    Me.btnPower.Size = New System.Drawing.Size(73, 16)
    Me.btnPower.TabIndex = 24
    Me.btnPower.TabStop = False
    Me.btnPower.Text = "Power"
    Me.btnPower.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnPressure
    '
    Me.btnPressure.BackColor = System.Drawing.Color.Transparent
    Me.btnPressure.BackgroundImage = CType(resources.GetObject("btnPressure.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnPressure.BorderColor = System.Drawing.Color.Transparent
    Me.btnPressure.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnPressure.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnPressure.Location = New System.Drawing.Point(309, 104)
    Me.btnPressure.Name = "btnPressure"
    Me.btnPressure.Size = New System.Drawing.Size(73, 16)
    Me.btnPressure.TabIndex = 23
    Me.btnPressure.TabStop = False
    Me.btnPressure.Text = "Pressure"
    Me.btnPressure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnTime
    '
    Me.btnTime.BackColor = System.Drawing.Color.Transparent
    Me.btnTime.BackgroundImage = CType(resources.GetObject("btnTime.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnTime.BorderColor = System.Drawing.Color.Transparent
    Me.btnTime.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnTime.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnTime.Location = New System.Drawing.Point(385, 47)
    Me.btnTime.Name = "btnTime"
    Me.btnTime.Size = New System.Drawing.Size(73, 16)
    Me.btnTime.TabIndex = 22
    Me.btnTime.TabStop = False
    Me.btnTime.Text = "Time"
    Me.btnTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnTemperature
    '
    Me.btnTemperature.BackColor = System.Drawing.Color.Transparent
    Me.btnTemperature.BackgroundImage = CType(resources.GetObject("btnTemperature.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnTemperature.BorderColor = System.Drawing.Color.Transparent
    Me.btnTemperature.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnTemperature.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnTemperature.Location = New System.Drawing.Point(385, 28)
    Me.btnTemperature.Name = "btnTemperature"
    Me.btnTemperature.Size = New System.Drawing.Size(73, 16)
    Me.btnTemperature.TabIndex = 21
    Me.btnTemperature.TabStop = False
    Me.btnTemperature.Text = "Temperature"
    Me.btnTemperature.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnMass
    '
    Me.btnMass.BackColor = System.Drawing.Color.Transparent
    Me.btnMass.BackgroundImage = CType(resources.GetObject("btnMass.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnMass.BorderColor = System.Drawing.Color.Transparent
    Me.btnMass.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnMass.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnMass.Location = New System.Drawing.Point(309, 47)
    Me.btnMass.Name = "btnMass"
    Me.btnMass.Size = New System.Drawing.Size(73, 16)
    Me.btnMass.TabIndex = 20
    Me.btnMass.TabStop = False
    Me.btnMass.Text = "Mass"
    Me.btnMass.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnInductance
    '
    Me.btnInductance.BackColor = System.Drawing.Color.Transparent
    Me.btnInductance.BackgroundImage = CType(resources.GetObject("btnInductance.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnInductance.BorderColor = System.Drawing.Color.Transparent
    Me.btnInductance.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnInductance.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnInductance.Location = New System.Drawing.Point(233, 85)
    Me.btnInductance.Name = "btnInductance"
    Me.btnInductance.Size = New System.Drawing.Size(73, 16)
    Me.btnInductance.TabIndex = 19
    Me.btnInductance.TabStop = False
    Me.btnInductance.Text = "Inductance"
    Me.btnInductance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnIlluminance
    '
    Me.btnIlluminance.BackColor = System.Drawing.Color.Transparent
    Me.btnIlluminance.BackgroundImage = CType(resources.GetObject("btnIlluminance.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnIlluminance.BorderColor = System.Drawing.Color.Transparent
    Me.btnIlluminance.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnIlluminance.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnIlluminance.Location = New System.Drawing.Point(233, 66)
    Me.btnIlluminance.Name = "btnIlluminance"
    Me.btnIlluminance.Size = New System.Drawing.Size(73, 16)
    Me.btnIlluminance.TabIndex = 18
    Me.btnIlluminance.TabStop = False
    Me.btnIlluminance.Text = "Illuminance"
    Me.btnIlluminance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnFlowVolume
    '
    Me.btnFlowVolume.BackColor = System.Drawing.Color.Transparent
    Me.btnFlowVolume.BackgroundImage = CType(resources.GetObject("btnFlowVolume.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnFlowVolume.BorderColor = System.Drawing.Color.Transparent
    Me.btnFlowVolume.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnFlowVolume.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnFlowVolume.Location = New System.Drawing.Point(157, 66)
    Me.btnFlowVolume.Name = "btnFlowVolume"
    Me.btnFlowVolume.Size = New System.Drawing.Size(73, 35)
    Me.btnFlowVolume.TabIndex = 17
    Me.btnFlowVolume.TabStop = False
    Me.btnFlowVolume.Text = "Flow Volume/Time"
    Me.btnFlowVolume.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnFlowMolar
    '
    Me.btnFlowMolar.BackColor = System.Drawing.Color.Transparent
    Me.btnFlowMolar.BackgroundImage = CType(resources.GetObject("btnFlowMolar.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnFlowMolar.BorderColor = System.Drawing.Color.Transparent
    Me.btnFlowMolar.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnFlowMolar.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnFlowMolar.Location = New System.Drawing.Point(157, 104)
    Me.btnFlowMolar.Name = "btnFlowMolar"
    Me.btnFlowMolar.Size = New System.Drawing.Size(73, 16)
    Me.btnFlowMolar.TabIndex = 16
    Me.btnFlowMolar.TabStop = False
    Me.btnFlowMolar.Text = "Flow Molar"
    Me.btnFlowMolar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnLinear
    '
    Me.btnLinear.BackColor = System.Drawing.Color.Transparent
    Me.btnLinear.BackgroundImage = CType(resources.GetObject("btnLinear.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnLinear.BorderColor = System.Drawing.Color.Transparent
    Me.btnLinear.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnLinear.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnLinear.Location = New System.Drawing.Point(233, 104)
    Me.btnLinear.Name = "btnLinear"
    Me.btnLinear.Size = New System.Drawing.Size(73, 16)
    Me.btnLinear.TabIndex = 15
    Me.btnLinear.TabStop = False
    Me.btnLinear.Text = "Linear"
    Me.btnLinear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnLuminance
    '
    Me.btnLuminance.BackColor = System.Drawing.Color.Transparent
    Me.btnLuminance.BackgroundImage = CType(resources.GetObject("btnLuminance.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnLuminance.BorderColor = System.Drawing.Color.Transparent
    Me.btnLuminance.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnLuminance.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnLuminance.Location = New System.Drawing.Point(309, 28)
    Me.btnLuminance.Name = "btnLuminance"
    Me.btnLuminance.Size = New System.Drawing.Size(73, 16)
    Me.btnLuminance.TabIndex = 14
    Me.btnLuminance.TabStop = False
    Me.btnLuminance.Text = "Luminance"
    Me.btnLuminance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnFrequency
    '
    Me.btnFrequency.BackColor = System.Drawing.Color.Transparent
    Me.btnFrequency.BackgroundImage = CType(resources.GetObject("btnFrequency.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnFrequency.BorderColor = System.Drawing.Color.Transparent
    Me.btnFrequency.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnFrequency.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnFrequency.Location = New System.Drawing.Point(233, 28)
    Me.btnFrequency.Name = "btnFrequency"
    Me.btnFrequency.Size = New System.Drawing.Size(73, 35)
    Me.btnFrequency.TabIndex = 13
    Me.btnFrequency.TabStop = False
    Me.btnFrequency.Text = "Frequency Wavelength"
    Me.btnFrequency.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnCapacitance
    '
    Me.btnCapacitance.BackColor = System.Drawing.Color.Transparent
    Me.btnCapacitance.BackgroundImage = CType(resources.GetObject("btnCapacitance.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnCapacitance.BorderColor = System.Drawing.Color.Transparent
    Me.btnCapacitance.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnCapacitance.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnCapacitance.Location = New System.Drawing.Point(81, 28)
    Me.btnCapacitance.Name = "btnCapacitance"
    Me.btnCapacitance.Size = New System.Drawing.Size(73, 16)
    Me.btnCapacitance.TabIndex = 12
    Me.btnCapacitance.TabStop = False
    Me.btnCapacitance.Text = "Capacitance"
    Me.btnCapacitance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnCharge
    '
    Me.btnCharge.BackColor = System.Drawing.Color.Transparent
    Me.btnCharge.BackgroundImage = CType(resources.GetObject("btnCharge.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnCharge.BorderColor = System.Drawing.Color.Transparent
    Me.btnCharge.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnCharge.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnCharge.Location = New System.Drawing.Point(81, 47)
    Me.btnCharge.Name = "btnCharge"
    Me.btnCharge.Size = New System.Drawing.Size(73, 16)
    Me.btnCharge.TabIndex = 11
    Me.btnCharge.TabStop = False
    Me.btnCharge.Text = "Charge"
    Me.btnCharge.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnCurrent
    '
    Me.btnCurrent.BackColor = System.Drawing.Color.Transparent
    Me.btnCurrent.BackgroundImage = CType(resources.GetObject("btnCurrent.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnCurrent.BorderColor = System.Drawing.Color.Transparent
    Me.btnCurrent.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnCurrent.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnCurrent.Location = New System.Drawing.Point(81, 66)
    Me.btnCurrent.Name = "btnCurrent"
    Me.btnCurrent.Size = New System.Drawing.Size(73, 16)
    Me.btnCurrent.TabIndex = 10
    Me.btnCurrent.TabStop = False
    Me.btnCurrent.Text = "Current"
    Me.btnCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnDensity
    '
    Me.btnDensity.BackColor = System.Drawing.Color.Transparent
    Me.btnDensity.BackgroundImage = CType(resources.GetObject("btnDensity.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnDensity.BorderColor = System.Drawing.Color.Transparent
    Me.btnDensity.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnDensity.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnDensity.Location = New System.Drawing.Point(81, 85)
    Me.btnDensity.Name = "btnDensity"
    Me.btnDensity.Size = New System.Drawing.Size(73, 16)
    Me.btnDensity.TabIndex = 9
    Me.btnDensity.TabStop = False
    Me.btnDensity.Text = "Density"
    Me.btnDensity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnEnergy
    '
    Me.btnEnergy.BackColor = System.Drawing.Color.Transparent
    Me.btnEnergy.BackgroundImage = CType(resources.GetObject("btnEnergy.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnEnergy.BorderColor = System.Drawing.Color.Transparent
    Me.btnEnergy.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnEnergy.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnEnergy.Location = New System.Drawing.Point(81, 104)
    Me.btnEnergy.Name = "btnEnergy"
    Me.btnEnergy.Size = New System.Drawing.Size(73, 16)
    Me.btnEnergy.TabIndex = 8
    Me.btnEnergy.TabStop = False
    Me.btnEnergy.Text = "Energy"
    Me.btnEnergy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnFlowMass
    '
    Me.btnFlowMass.BackColor = System.Drawing.Color.Transparent
    Me.btnFlowMass.BackgroundImage = CType(resources.GetObject("btnFlowMass.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnFlowMass.BorderColor = System.Drawing.Color.Transparent
    Me.btnFlowMass.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnFlowMass.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnFlowMass.Location = New System.Drawing.Point(157, 28)
    Me.btnFlowMass.Name = "btnFlowMass"
    Me.btnFlowMass.Size = New System.Drawing.Size(73, 35)
    Me.btnFlowMass.TabIndex = 7
    Me.btnFlowMass.TabStop = False
    Me.btnFlowMass.Text = "Flow Mass/Time"
    Me.btnFlowMass.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnArea
    '
    Me.btnArea.BackColor = System.Drawing.Color.Transparent
    Me.btnArea.BackgroundImage = CType(resources.GetObject("btnArea.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnArea.BorderColor = System.Drawing.Color.Transparent
    Me.btnArea.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnArea.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnArea.Location = New System.Drawing.Point(5, 104)
    Me.btnArea.Name = "btnArea"
    Me.btnArea.Size = New System.Drawing.Size(73, 16)
    Me.btnArea.TabIndex = 6
    Me.btnArea.TabStop = False
    Me.btnArea.Text = "Area"
    Me.btnArea.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnAngularVelocity
    '
    Me.btnAngularVelocity.BackColor = System.Drawing.Color.Transparent
    Me.btnAngularVelocity.BackgroundImage = CType(resources.GetObject("btnAngularVelocity.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnAngularVelocity.BorderColor = System.Drawing.Color.Transparent
    Me.btnAngularVelocity.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnAngularVelocity.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnAngularVelocity.Location = New System.Drawing.Point(5, 66)
    Me.btnAngularVelocity.Name = "btnAngularVelocity"
    Me.btnAngularVelocity.Size = New System.Drawing.Size(73, 35)
    Me.btnAngularVelocity.TabIndex = 5
    Me.btnAngularVelocity.TabStop = False
    Me.btnAngularVelocity.Text = "Angular Velocity"
    Me.btnAngularVelocity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnAngle
    '
    Me.btnAngle.BackColor = System.Drawing.Color.Transparent
    Me.btnAngle.BackgroundImage = CType(resources.GetObject("btnAngle.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnAngle.BorderColor = System.Drawing.Color.Transparent
    Me.btnAngle.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnAngle.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnAngle.Location = New System.Drawing.Point(5, 47)
    Me.btnAngle.Name = "btnAngle"
    Me.btnAngle.Size = New System.Drawing.Size(73, 16)
    Me.btnAngle.TabIndex = 4
    Me.btnAngle.TabStop = False
    Me.btnAngle.Text = "Angle"
    Me.btnAngle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnAcceleration
    '
    Me.btnAcceleration.BackColor = System.Drawing.Color.Transparent
    Me.btnAcceleration.BackgroundImage = CType(resources.GetObject("btnAcceleration.BackgroundImage"), System.Drawing.Bitmap)
    Me.btnAcceleration.BorderColor = System.Drawing.Color.Transparent
    Me.btnAcceleration.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnAcceleration.ForeColor = System.Drawing.Color.MidnightBlue
    Me.btnAcceleration.Location = New System.Drawing.Point(5, 28)
    Me.btnAcceleration.Name = "btnAcceleration"
    Me.btnAcceleration.Size = New System.Drawing.Size(73, 16)
    Me.btnAcceleration.TabIndex = 3
    Me.btnAcceleration.TabStop = False
    Me.btnAcceleration.Text = "Acceleration"
    Me.btnAcceleration.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'StatusBar1
    '
    Me.StatusBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
    Me.StatusBar1.Dock = System.Windows.Forms.DockStyle.None
    Me.StatusBar1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.StatusBar1.Location = New System.Drawing.Point(0, 531)
    Me.StatusBar1.Name = "StatusBar1"
    Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusTime, Me.StatusProgram, Me.StatusDolphins})
    Me.StatusBar1.ShowPanels = True
    Me.StatusBar1.Size = New System.Drawing.Size(594, 22)
    Me.StatusBar1.SizingGrip = False
    Me.StatusBar1.TabIndex = 1
    '
    'StatusTime
    '
    Me.StatusTime.Alignment = System.Windows.Forms.HorizontalAlignment.Center
    Me.StatusTime.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
    Me.StatusTime.ToolTipText = "Current System Time"
    Me.StatusTime.Width = 70
    '
    'StatusProgram
    '
    Me.StatusProgram.Alignment = System.Windows.Forms.HorizontalAlignment.Center
    Me.StatusProgram.ToolTipText = "Program Status"
    Me.StatusProgram.Width = 336
    '
    'StatusDolphins
    '
    Me.StatusDolphins.Alignment = System.Windows.Forms.HorizontalAlignment.Right
    Me.StatusDolphins.Icon = CType(resources.GetObject("StatusDolphins.Icon"), System.Drawing.Icon)
    Me.StatusDolphins.ToolTipText = "Dolphins Software web site"
    Me.StatusDolphins.Width = 190
    '
    'pnlToolBar
    '
    Me.pnlToolBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.pnlToolBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(208, Byte), Integer))
    Me.pnlToolBar.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblConversionCategory, Me.DotNetToolbar1})
    Me.pnlToolBar.Location = New System.Drawing.Point(1, 0)
    Me.pnlToolBar.Name = "pnlToolBar"
    Me.pnlToolBar.Size = New System.Drawing.Size(591, 28)
    Me.pnlToolBar.TabIndex = 29
    '
    'lblConversionCategory
    '
    Me.lblConversionCategory.Location = New System.Drawing.Point(7, 6)
    Me.lblConversionCategory.Name = "lblConversionCategory"
    Me.lblConversionCategory.Size = New System.Drawing.Size(257, 16)
    Me.lblConversionCategory.TabIndex = 4
    '
    'DotNetToolbar1
    '
    Me.DotNetToolbar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.DotNetToolbar1.BackColor = System.Drawing.Color.White
    Me.DotNetToolbar1.Buttons.Add(Me.btnCopy)
    Me.DotNetToolbar1.Buttons.Add(Me.btnPaste)
    Me.DotNetToolbar1.Buttons.Add(Me.btnPrint)
    Me.DotNetToolbar1.Buttons.Add(Me.btnSort)
    Me.DotNetToolbar1.Buttons.Add(Me.btnClearCalc)
    Me.DotNetToolbar1.Buttons.Add(Me.btnOnTop)
    Me.DotNetToolbar1.Buttons.Add(Me.btnCalculators)
    Me.DotNetToolbar1.Buttons.Add(Me.btnHelp)
    Me.DotNetToolbar1.Buttons.Add(Me.btnAbout)
    Me.DotNetToolbar1.Buttons.Add(Me.btnExit)
    Me.DotNetToolbar1.Cursor = System.Windows.Forms.Cursors.Default
    Me.DotNetToolbar1.Dock = System.Windows.Forms.DockStyle.None
    Me.DotNetToolbar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DotNetToolbar1.ImageList = Me.imgMenu
    Me.DotNetToolbar1.Location = New System.Drawing.Point(320, 1)
    Me.DotNetToolbar1.Name = "DotNetToolbar1"
    Me.DotNetToolbar1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.DotNetToolbar1.Size = New System.Drawing.Size(270, 26)
    Me.DotNetToolbar1.TabIndex = 3
    Me.DotNetToolbar1.TabStop = False
    '
    'btnCopy
    '
    Me.btnCopy.Enabled = False
    Me.btnCopy.ImageIndex = 3
    Me.btnCopy.MenuInvoke = Nothing
    Me.btnCopy.Text = ""
    Me.btnCopy.ToolTipText = "Copy"
    '
    'btnPaste
    '
    Me.btnPaste.Enabled = False
    Me.btnPaste.ImageIndex = 5
    Me.btnPaste.MenuInvoke = Nothing
    Me.btnPaste.Text = ""
    Me.btnPaste.ToolTipText = "Paste"
    '
    'btnPrint
    '
    Me.btnPrint.Enabled = False
    Me.btnPrint.ImageIndex = 15
    Me.btnPrint.MenuInvoke = Nothing
    Me.btnPrint.Text = ""
    Me.btnPrint.ToolTipText = "Print Results and Formula"
    '
    'btnSort
    '
    Me.btnSort.BeginGroup = True
    Me.btnSort.ImageIndex = 12
    Me.btnSort.MenuInvoke = Nothing
    Me.btnSort.Text = ""
    Me.btnSort.ToolTipText = "Sort Items"
    '
    'btnClearCalc
    '
    Me.btnClearCalc.BeginGroup = True
    Me.btnClearCalc.ImageIndex = 0
    Me.btnClearCalc.MenuInvoke = Nothing
    Me.btnClearCalc.Text = ""
    Me.btnClearCalc.ToolTipText = "Clear Calculator"
    '
    'btnOnTop
    '
    Me.btnOnTop.ImageIndex = 6
    Me.btnOnTop.MenuInvoke = Nothing
    Me.btnOnTop.Text = ""
    Me.btnOnTop.ToolTipText = "Always Keep Visible"
    '
    'btnCalculators
    '
    Me.btnCalculators.BeginGroup = True
    Me.btnCalculators.ImageIndex = 17
    Me.btnCalculators.MenuInvoke = Nothing
    Me.btnCalculators.Text = ""
    Me.btnCalculators.ToolTipText = "Open additional calculators"
    '
    'btnHelp
    '
    Me.btnHelp.BeginGroup = True
    Me.btnHelp.ImageIndex = 8
    Me.btnHelp.MenuInvoke = Nothing
    Me.btnHelp.Text = ""
    Me.btnHelp.ToolTipText = "Help Topics"
    '
    'btnAbout
    '
    Me.btnAbout.ImageIndex = 7
    Me.btnAbout.MenuInvoke = Nothing
    Me.btnAbout.Text = ""
    Me.btnAbout.ToolTipText = "About Conversions"
    '
    'btnExit
    '
    Me.btnExit.BeginGroup = True
    Me.btnExit.ImageIndex = 9
    Me.btnExit.MenuInvoke = Nothing
    Me.btnExit.Text = ""
    Me.btnExit.ToolTipText = "Close"
    '
    'imgMenu
    '
    Me.imgMenu.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
    Me.imgMenu.ImageSize = New System.Drawing.Size(16, 16)
    Me.imgMenu.ImageStream = CType(resources.GetObject("imgMenu.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.imgMenu.TransparentColor = System.Drawing.Color.Transparent
    '
    'lblWebLink
    '
    Me.lblWebLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblWebLink.BackColor = System.Drawing.SystemColors.Control
    Me.lblWebLink.DisabledLinkColor = System.Drawing.SystemColors.ControlDark
    Me.lblWebLink.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblWebLink.Location = New System.Drawing.Point(411, 537)
    Me.lblWebLink.Name = "lblWebLink"
    Me.lblWebLink.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblWebLink.Size = New System.Drawing.Size(148, 12)
    Me.lblWebLink.TabIndex = 30
    Me.lblWebLink.TabStop = True
    Me.lblWebLink.Text = "www.telvatro.com"
    Me.lblWebLink.TextAlign = System.Drawing.ContentAlignment.BottomRight
    Me.lblWebLink.VisitedLinkColor = System.Drawing.Color.Blue
    '
    'Timer1
    '
    Me.Timer1.Enabled = True
    '
    'CmnuCalculators
    '
    Me.CmnuCalculators.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.CmnuWinCalc, Me.Sep8, Me.CmnuPICalc, Me.CmnuDec2Frac, Me.Sep6, Me.CmnuSIPrefixes, Me.CmnuEquivalents})
    '
    'CmnuWinCalc
    '
    Me.CmnuWinCalc.Index = 0
    Me.CmnuWinCalc.OwnerDraw = True
    Me.CmnuWinCalc.Text = "Windows Calculator"
    '
    'Sep8
    '
    Me.Sep8.Index = 1
    Me.Sep8.OwnerDraw = True
    Me.Sep8.Text = "-"
    '
    'CmnuPICalc
    '
    Me.CmnuPICalc.Index = 2
    Me.CmnuPICalc.OwnerDraw = True
    Me.CmnuPICalc.Text = "PI Calculator"
    '
    'CmnuDec2Frac
    '
    Me.CmnuDec2Frac.Index = 3
    Me.CmnuDec2Frac.OwnerDraw = True
    Me.CmnuDec2Frac.Text = "Decimals and Fractions"
    '
    'Sep6
    '
    Me.Sep6.Index = 4
    Me.Sep6.OwnerDraw = True
    Me.Sep6.Text = "-"
    '
    'CmnuSIPrefixes
    '
    Me.CmnuSIPrefixes.Index = 5
    Me.CmnuSIPrefixes.OwnerDraw = True
    Me.CmnuSIPrefixes.Text = "SI Unit Prefixes"
    '
    'CmnuEquivalents
    '
    Me.CmnuEquivalents.Index = 6
    Me.CmnuEquivalents.OwnerDraw = True
    Me.CmnuEquivalents.Text = "Fraction and Decimal Equivalents"
    '
    'Timer2
    '
    '
    'lblTime
    '
    Me.lblTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.lblTime.BackColor = System.Drawing.Color.White
    Me.lblTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTime.Location = New System.Drawing.Point(1, 533)
    Me.lblTime.Name = "lblTime"
    Me.lblTime.Size = New System.Drawing.Size(68, 19)
    Me.lblTime.TabIndex = 31
    Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Form1
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(594, 553)
    Me.ContextMenu = Me.CmnuMain
    Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTime, Me.lblWebLink, Me.StatusBar1, Me.pnlMain, Me.pnlToolBar})
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.Name = "Form1"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Conversions"
    Me.pnlMain.ResumeLayout(False)
    Me.grpConversionCategories.ResumeLayout(False)
    CType(Me.StatusTime, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.StatusProgram, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.StatusDolphins, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlToolBar.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
