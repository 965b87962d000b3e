Partial Class About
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(About))
        Me.rtbLicense = New System.Windows.Forms.RichTextBox()
        Me.rtbContactUs = New System.Windows.Forms.RichTextBox()
        Me.pnlCredits = New System.Windows.Forms.Panel()
        Me.lblCredits = New System.Windows.Forms.Label()
        Me.picConversions = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnOkay = New Global.Conversions.Gradient_Button()
        Me.btnContact = New Global.Conversions.Gradient_Button()
        Me.btnCredits = New Global.Conversions.Gradient_Button()
        Me.btnLicense = New Global.Conversions.Gradient_Button()
        Me.btnSysInfo = New Global.Conversions.Gradient_Button()
        Me.pnlDolphins = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lvwSystemInformation = New System.Windows.Forms.ListView()
        Me.colProperity = New System.Windows.Forms.ColumnHeader()
        Me.colValue = New System.Windows.Forms.ColumnHeader()
        Me.ScrollTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lblVersionPic = New System.Windows.Forms.Label()
        Me.btnRegister = New Global.Conversions.Gradient_Button()
        Me.pnlRegister = New System.Windows.Forms.Panel()
        Me.btnEnterCode = New Global.Conversions.Gradient_Button()
        Me.btnOnLine = New Global.Conversions.Gradient_Button()
        Me.txtRegCode4 = New System.Windows.Forms.TextBox()
        Me.txtRegCode3 = New System.Windows.Forms.TextBox()
        Me.txtRegCode2 = New System.Windows.Forms.TextBox()
        Me.txtRegCode1 = New System.Windows.Forms.TextBox()
        Me.lblEnterCode = New System.Windows.Forms.Label()
        Me.lblThanks = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlCredits.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlDolphins.SuspendLayout()
        Me.pnlRegister.SuspendLayout()
        Me.SuspendLayout()
        '
        'rtbLicense
        '
        Me.rtbLicense.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtbLicense.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rtbLicense.Location = New System.Drawing.Point(8, 8)
        Me.rtbLicense.Name = "rtbLicense"
        Me.rtbLicense.ReadOnly = True
        Me.rtbLicense.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbLicense.Size = New System.Drawing.Size(338, 208)
        Me.rtbLicense.TabIndex = 26
        Me.rtbLicense.TabStop = False
        Me.rtbLicense.Text = ""
        '
        'rtbContactUs
        '
        Me.rtbContactUs.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtbContactUs.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rtbContactUs.Location = New System.Drawing.Point(8, 8)
        Me.rtbContactUs.Name = "rtbContactUs"
        Me.rtbContactUs.ReadOnly = True
        Me.rtbContactUs.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbContactUs.Size = New System.Drawing.Size(338, 208)
        Me.rtbContactUs.TabIndex = 27
        Me.rtbContactUs.TabStop = False
        Me.rtbContactUs.Text = ""
        '
        'pnlCredits
        '
        Me.pnlCredits.BackgroundImage = CType(resources.GetObject("pnlCredits.BackgroundImage"), System.Drawing.Bitmap)
        Me.pnlCredits.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCredits.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCredits})
        Me.pnlCredits.Location = New System.Drawing.Point(8, 8)
        Me.pnlCredits.Name = "pnlCredits"
        Me.pnlCredits.Size = New System.Drawing.Size(338, 208)
        Me.pnlCredits.TabIndex = 28
        '
        'lblCredits
        '
        Me.lblCredits.BackColor = System.Drawing.Color.Transparent
        Me.lblCredits.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCredits.Location = New System.Drawing.Point(8, 8)
        Me.lblCredits.Name = "lblCredits"
        Me.lblCredits.Size = New System.Drawing.Size(318, 192)
        Me.lblCredits.TabIndex = 0
        Me.lblCredits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picConversions
        '
        Me.picConversions.BackgroundImage = CType(resources.GetObject("picConversions.BackgroundImage"), System.Drawing.Bitmap)
        Me.picConversions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picConversions.Location = New System.Drawing.Point(8, 8)
        Me.picConversions.Name = "picConversions"
        Me.picConversions.Size = New System.Drawing.Size(338, 208)
        Me.picConversions.TabIndex = 29
        Me.picConversions.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Bitmap)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblVersion, Me.Label3, Me.Label4})
        Me.Panel2.Location = New System.Drawing.Point(7, 224)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(423, 44)
        Me.Panel2.TabIndex = 30
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.lblVersion.Location = New System.Drawing.Point(0, 27)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(100, 14)
        Me.lblVersion.TabIndex = 11
        Me.lblVersion.Text = "Version 1.01"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(0, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(200, 26)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Conversions                                 TelvaTro Development Team"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(274, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(144, 38)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Copyright © 2003             TelvaTro, Inc.      All Rights Reserved"
        '
        'btnOkay
        '
        Me.btnOkay.FillColor = System.Drawing.Color.AliceBlue
        Me.btnOkay.FillColor_Gradient = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnOkay.FillColorDisabled = System.Drawing.Color.LightGray
        Me.btnOkay.FillColorDisabled_Gradient = System.Drawing.Color.Gray
        Me.btnOkay.FillColorHover = System.Drawing.Color.White
        Me.btnOkay.FillColorHover_Gradient = System.Drawing.Color.LightSteelBlue
        Me.btnOkay.Location = New System.Drawing.Point(354, 7)
        Me.btnOkay.Name = "btnOkay"
        Me.btnOkay.Size = New System.Drawing.Size(75, 24)
        Me.btnOkay.TabIndex = 1
        Me.btnOkay.Text = "Okay"
        Me.btnOkay.TextColor = System.Drawing.Color.SlateGray
        Me.btnOkay.TextColor_Gradient = System.Drawing.Color.MidnightBlue
        '
        'btnContact
        '
        Me.btnContact.FillColor = System.Drawing.Color.AliceBlue
        Me.btnContact.FillColor_Gradient = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnContact.FillColorDisabled = System.Drawing.Color.LightGray
        Me.btnContact.FillColorDisabled_Gradient = System.Drawing.Color.Gray
        Me.btnContact.FillColorHover = System.Drawing.Color.White
        Me.btnContact.FillColorHover_Gradient = System.Drawing.Color.LightSteelBlue
        Me.btnContact.Location = New System.Drawing.Point(354, 146)
        Me.btnContact.Name = "btnContact"
        Me.btnContact.Size = New System.Drawing.Size(75, 24)
        Me.btnContact.TabIndex = 3
        Me.btnContact.Text = "Contact Us"
        Me.btnContact.TextColor = System.Drawing.Color.SlateGray
        Me.btnContact.TextColor_Gradient = System.Drawing.Color.MidnightBlue
        '
        'btnCredits
        '
        Me.btnCredits.FillColor = System.Drawing.Color.AliceBlue
        Me.btnCredits.FillColor_Gradient = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnCredits.FillColorDisabled = System.Drawing.Color.LightGray
        Me.btnCredits.FillColorDisabled_Gradient = System.Drawing.Color.Gray
        Me.btnCredits.FillColorHover = System.Drawing.Color.White
        Me.btnCredits.FillColorHover_Gradient = System.Drawing.Color.LightSteelBlue
        Me.btnCredits.Location = New System.Drawing.Point(354, 170)
        Me.btnCredits.Name = "btnCredits"
        Me.btnCredits.Size = New System.Drawing.Size(75, 24)
        Me.btnCredits.TabIndex = 4
        Me.btnCredits.Text = "Credits"
        Me.btnCredits.TextColor = System.Drawing.Color.SlateGray
        Me.btnCredits.TextColor_Gradient = System.Drawing.Color.MidnightBlue
        '
        'btnLicense
        '
        Me.btnLicense.FillColor = System.Drawing.Color.AliceBlue
        Me.btnLicense.FillColor_Gradient = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnLicense.FillColorDisabled = System.Drawing.Color.LightGray
        Me.btnLicense.FillColorDisabled_Gradient = System.Drawing.Color.Gray
        Me.btnLicense.FillColorHover = System.Drawing.Color.White
        Me.btnLicense.FillColorHover_Gradient = System.Drawing.Color.LightSteelBlue
        Me.btnLicense.Location = New System.Drawing.Point(354, 194)
        Me.btnLicense.Name = "btnLicense"
        Me.btnLicense.Size = New System.Drawing.Size(75, 24)
        Me.btnLicense.TabIndex = 5
        Me.btnLicense.Text = "License"
        Me.btnLicense.TextColor = System.Drawing.Color.SlateGray
        Me.btnLicense.TextColor_Gradient = System.Drawing.Color.MidnightBlue
        '
        'btnSysInfo
        '
        Me.btnSysInfo.FillColor = System.Drawing.Color.AliceBlue
        Me.btnSysInfo.FillColor_Gradient = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnSysInfo.FillColorDisabled = System.Drawing.Color.LightGray
        Me.btnSysInfo.FillColorDisabled_Gradient = System.Drawing.Color.Gray
        Me.btnSysInfo.FillColorHover = System.Drawing.Color.White
        Me.btnSysInfo.FillColorHover_Gradient = System.Drawing.Color.LightSteelBlue
        Me.btnSysInfo.Location = New System.Drawing.Point(354, 121)
        Me.btnSysInfo.Name = "btnSysInfo"
        Me.btnSysInfo.Size = New System.Drawing.Size(75, 24)
        Me.btnSysInfo.TabIndex = 2
        Me.btnSysInfo.Text = "System Info"
        Me.btnSysInfo.TextColor = System.Drawing.Color.SlateGray
        Me.btnSysInfo.TextColor_Gradient = System.Drawing.Color.MidnightBlue
        '
        'pnlDolphins
        '
        Me.pnlDolphins.BackgroundImage = CType(resources.GetObject("pnlDolphins.BackgroundImage"), System.Drawing.Bitmap)
        Me.pnlDolphins.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDolphins.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1})
        Me.pnlDolphins.Location = New System.Drawing.Point(354, 33)
        Me.pnlDolphins.Name = "pnlDolphins"
        Me.pnlDolphins.Size = New System.Drawing.Size(75, 61)
        Me.pnlDolphins.TabIndex = 36
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "TelvaTro"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvwSystemInformation
        '
        Me.lvwSystemInformation.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colProperity, Me.colValue})
        Me.lvwSystemInformation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwSystemInformation.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwSystemInformation.Location = New System.Drawing.Point(8, 8)
        Me.lvwSystemInformation.Name = "lvwSystemInformation"
        Me.lvwSystemInformation.Size = New System.Drawing.Size(338, 208)
        Me.lvwSystemInformation.TabIndex = 37
        Me.lvwSystemInformation.TabStop = False
        Me.lvwSystemInformation.View = System.Windows.Forms.View.Details
        '
        'colProperity
        '
        Me.colProperity.Text = "Properity"
        Me.colProperity.Width = 118
        '
        'colValue
        '
        Me.colValue.Text = "Value"
        Me.colValue.Width = 257
        '
        'ScrollTimer
        '
        '
        'lblVersionPic
        '
        Me.lblVersionPic.BackColor = System.Drawing.Color.White
        Me.lblVersionPic.ForeColor = System.Drawing.Color.Gray
        Me.lblVersionPic.Location = New System.Drawing.Point(263, 193)
        Me.lblVersionPic.Name = "lblVersionPic"
        Me.lblVersionPic.Size = New System.Drawing.Size(80, 16)
        Me.lblVersionPic.TabIndex = 38
        Me.lblVersionPic.Text = "Version 1.01"
        Me.lblVersionPic.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'btnRegister
        '
        Me.btnRegister.FillColor = System.Drawing.Color.AliceBlue
        Me.btnRegister.FillColor_Gradient = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnRegister.FillColorDisabled = System.Drawing.Color.LightGray
        Me.btnRegister.FillColorDisabled_Gradient = System.Drawing.Color.Gray
        Me.btnRegister.FillColorHover = System.Drawing.Color.White
        Me.btnRegister.FillColorHover_Gradient = System.Drawing.Color.LightSteelBlue
        Me.btnRegister.Location = New System.Drawing.Point(354, 96)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(75, 24)
        Me.btnRegister.TabIndex = 39
        Me.btnRegister.Text = "Register"
        Me.btnRegister.TextColor = System.Drawing.Color.SlateGray
        Me.btnRegister.TextColor_Gradient = System.Drawing.Color.MidnightBlue
        '
        'pnlRegister
        '
        Me.pnlRegister.BackgroundImage = CType(resources.GetObject("pnlRegister.BackgroundImage"), System.Drawing.Bitmap)
        Me.pnlRegister.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRegister.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnEnterCode, Me.btnOnLine, Me.txtRegCode4, Me.txtRegCode3, Me.txtRegCode2, Me.txtRegCode1, Me.lblEnterCode, Me.lblThanks, Me.Label2})
        Me.pnlRegister.Location = New System.Drawing.Point(8, 8)
        Me.pnlRegister.Name = "pnlRegister"
        Me.pnlRegister.Size = New System.Drawing.Size(338, 208)
        Me.pnlRegister.TabIndex = 40
        '
        'btnEnterCode
        '
        Me.btnEnterCode.FillColor = System.Drawing.Color.OldLace
        Me.btnEnterCode.FillColor_Gradient = System.Drawing.Color.Tan
        Me.btnEnterCode.FillColorDisabled = System.Drawing.Color.LightGray
        Me.btnEnterCode.FillColorDisabled_Gradient = System.Drawing.Color.Gray
        Me.btnEnterCode.FillColorHover = System.Drawing.Color.White
        Me.btnEnterCode.FillColorHover_Gradient = System.Drawing.Color.Tan
        Me.btnEnterCode.Location = New System.Drawing.Point(190, 148)
        Me.btnEnterCode.Name = "btnEnterCode"
        Me.btnEnterCode.Size = New System.Drawing.Size(72, 32)
        Me.btnEnterCode.TabIndex = 36
        Me.btnEnterCode.Text = "Enter Code"
        Me.btnEnterCode.TextColor = System.Drawing.Color.DarkGoldenrod
        Me.btnEnterCode.TextColor_Gradient = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(61, Byte), Integer))
        '
        'btnOnLine
        '
        Me.btnOnLine.FillColor = System.Drawing.Color.OldLace
        Me.btnOnLine.FillColor_Gradient = System.Drawing.Color.Tan
        Me.btnOnLine.FillColorDisabled = System.Drawing.Color.LightGray
        Me.btnOnLine.FillColorDisabled_Gradient = System.Drawing.Color.Gray
        Me.btnOnLine.FillColorHover = System.Drawing.Color.White
        Me.btnOnLine.FillColorHover_Gradient = System.Drawing.Color.Tan
        Me.btnOnLine.Location = New System.Drawing.Point(83, 148)
        Me.btnOnLine.Name = "btnOnLine"
        Me.btnOnLine.Size = New System.Drawing.Size(72, 32)
        Me.btnOnLine.TabIndex = 35
        Me.btnOnLine.Text = "Register"
        Me.btnOnLine.TextColor = System.Drawing.Color.DarkGoldenrod
        Me.btnOnLine.TextColor_Gradient = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(61, Byte), Integer))
        '
        'txtRegCode4
        '
        Me.txtRegCode4.Location = New System.Drawing.Point(221, 117)
        Me.txtRegCode4.Name = "txtRegCode4"
        Me.txtRegCode4.Size = New System.Drawing.Size(40, 20)
        Me.txtRegCode4.TabIndex = 34
        Me.txtRegCode4.Text = ""
        '
        'txtRegCode3
        '
        Me.txtRegCode3.Location = New System.Drawing.Point(175, 117)
        Me.txtRegCode3.Name = "txtRegCode3"
        Me.txtRegCode3.Size = New System.Drawing.Size(40, 20)
        Me.txtRegCode3.TabIndex = 33
        Me.txtRegCode3.Text = ""
        '
        'txtRegCode2
        '
        Me.txtRegCode2.Location = New System.Drawing.Point(129, 117)
        Me.txtRegCode2.Name = "txtRegCode2"
        Me.txtRegCode2.Size = New System.Drawing.Size(40, 20)
        Me.txtRegCode2.TabIndex = 32
        Me.txtRegCode2.Text = ""
        '
        'txtRegCode1
        '
        Me.txtRegCode1.Location = New System.Drawing.Point(83, 117)
        Me.txtRegCode1.Name = "txtRegCode1"
        Me.txtRegCode1.Size = New System.Drawing.Size(40, 20)
        Me.txtRegCode1.TabIndex = 31
        Me.txtRegCode1.Text = ""
        '
        'lblEnterCode
        '
        Me.lblEnterCode.BackColor = System.Drawing.Color.Transparent
        Me.lblEnterCode.Location = New System.Drawing.Point(80, 86)
        Me.lblEnterCode.Name = "lblEnterCode"
        Me.lblEnterCode.Size = New System.Drawing.Size(200, 26)
        Me.lblEnterCode.TabIndex = 30
        Me.lblEnterCode.Text = "Please enter registration code"
        Me.lblEnterCode.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblThanks
        '
        Me.lblThanks.BackColor = System.Drawing.Color.Transparent
        Me.lblThanks.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThanks.Location = New System.Drawing.Point(61, 44)
        Me.lblThanks.Name = "lblThanks"
        Me.lblThanks.Size = New System.Drawing.Size(224, 28)
        Me.lblThanks.TabIndex = 29
        Me.lblThanks.Text = "The TelvaTro Development Team wishes to thank you for registering."
        Me.lblThanks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblThanks.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(76, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(206, 24)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Conversions Registration"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'About
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(438, 277)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnRegister, Me.lblVersionPic, Me.pnlDolphins, Me.btnSysInfo, Me.btnLicense, Me.btnCredits, Me.btnContact, Me.btnOkay, Me.Panel2, Me.pnlRegister, Me.picConversions, Me.pnlCredits, Me.lvwSystemInformation, Me.rtbContactUs, Me.rtbLicense})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(448, 306)
        Me.Name = "About"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About Conversions"
        Me.pnlCredits.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlDolphins.ResumeLayout(False)
        Me.pnlRegister.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlRegister As System.Windows.Forms.Panel
    Friend WithEvents btnLicense As Gradient_Button
    Friend WithEvents btnCredits As Gradient_Button
    Friend WithEvents btnSysInfo As Gradient_Button
    Friend WithEvents btnContact As Gradient_Button
    Friend WithEvents pnlDolphins As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOkay As Gradient_Button
    Friend WithEvents lvwSystemInformation As System.Windows.Forms.ListView
    Friend WithEvents colProperity As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents colValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ScrollTimer As System.Windows.Forms.Timer
    Friend WithEvents btnRegister As Gradient_Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblThanks As System.Windows.Forms.Label
    Friend WithEvents lblEnterCode As System.Windows.Forms.Label
    Friend WithEvents txtRegCode4 As System.Windows.Forms.TextBox
    Friend WithEvents picConversions As System.Windows.Forms.PictureBox
    Friend WithEvents txtRegCode3 As System.Windows.Forms.TextBox
    Friend WithEvents txtRegCode2 As System.Windows.Forms.TextBox
    Friend WithEvents txtRegCode1 As System.Windows.Forms.TextBox
    Friend WithEvents lblCredits As System.Windows.Forms.Label
    Friend WithEvents btnOnLine As Gradient_Button
    Friend WithEvents btnEnterCode As Gradient_Button
    Friend WithEvents lblVersionPic As System.Windows.Forms.Label
    Friend WithEvents pnlCredits As System.Windows.Forms.Panel
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents rtbContactUs As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbLicense As System.Windows.Forms.RichTextBox
End Class
