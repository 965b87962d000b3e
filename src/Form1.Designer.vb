Partial Class Form1
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents imgEqual As System.Windows.Forms.ImageList
    Friend WithEvents btnViscosityDynamic As FlatButton
    Friend WithEvents tbQtyIn As System.Windows.Forms.TextBox
    Friend WithEvents tbResults As System.Windows.Forms.TextBox
    Friend WithEvents lblInput As System.Windows.Forms.Label
    Friend WithEvents CmnuDec2Frac As System.Windows.Forms.MenuItem
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents lbUnitsIn As System.Windows.Forms.ListBox
    Friend WithEvents lbUnitsOut As System.Windows.Forms.ListBox
    Friend WithEvents CmnuPICalc As System.Windows.Forms.MenuItem
    Friend WithEvents DotNetToolbar1 As DotNetWidgets.DotNetToolbar
    Friend WithEvents btnAbout As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents imgMenu As System.Windows.Forms.ImageList
    Friend WithEvents CmnuWinCalc As System.Windows.Forms.MenuItem
    Friend WithEvents lblConversionCategory As System.Windows.Forms.Label
    Friend WithEvents grpConversionCategories As System.Windows.Forms.GroupBox
    Friend WithEvents StatusTime As System.Windows.Forms.StatusBarPanel
    Friend WithEvents CmnuCalculators As System.Windows.Forms.ContextMenu
    Friend WithEvents StatusProgram As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusDolphins As System.Windows.Forms.StatusBarPanel
    Friend WithEvents lblWebLink As System.Windows.Forms.LinkLabel
    Friend WithEvents btnCalculators As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CmnuMain As System.Windows.Forms.ContextMenu
    Friend WithEvents CmnuCopy As System.Windows.Forms.MenuItem
    Friend WithEvents CmnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents CmnuPaste As System.Windows.Forms.MenuItem
    Friend WithEvents CmnuClearCalc As System.Windows.Forms.MenuItem
    Friend WithEvents CmnuOnTop As System.Windows.Forms.MenuItem
    Friend WithEvents btnPrint As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents CmnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents CmnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents Sep1 As System.Windows.Forms.MenuItem
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Sep2 As System.Windows.Forms.MenuItem
    Friend WithEvents CmnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents Sep3 As System.Windows.Forms.MenuItem
    Friend WithEvents Sep5 As System.Windows.Forms.MenuItem
    Friend WithEvents Sep4 As System.Windows.Forms.MenuItem
    Friend WithEvents lblBanner As System.Windows.Forms.Label
    Friend WithEvents btnSort As DotNetWidgets.DotNetToolbarButtonItem

End Class
