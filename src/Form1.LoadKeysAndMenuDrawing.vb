' Sets up the conversion form when it loads, handles its keyboard shortcuts, filters what can be
' typed as a quantity, and owner-draws its menu items. Form1_Load runs in a fixed order: it builds
' empty context menus, loads and sets up units, disables copy, sorts both unit lists, limits
' tabbing, builds the checksum and finally clicks the volume button. The Enter handler reads the
' shared Ok2Clear flag to choose between clearing and calculating. DrawMenus picks an icon from
' each item's caption and state, while MeasureMenus sizes the same items.
Imports System.Windows.forms
Imports System.Drawing
Imports Microsoft.Win32
Imports System.io
Imports DotNetWidgets
Imports System.Drawing.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, Enter clears the quantity and results boxes instead of calling Calculate.
    ''' </summary>
    Dim Ok2Clear As Boolean

#Region " Windows Form Designer generated code "

    Friend WithEvents btnEqual As System.Windows.Forms.Label
    Friend WithEvents btnOnTop As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents pnlToolBar As System.Windows.Forms.Panel

#End Region


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '++++ Build Context menu's ++++++++++++++++++++++++++++++
        pnlToolBar.ContextMenu = New ContextMenu
        ' Both controls get a new ContextMenu with no items.
        btnEqual.ContextMenu = New ContextMenu

        '++++ Load the conversions ++++++++++++++++++++++++++++++
        LoadConversionUnits()
        SetupUnits()

        '++++ Setup buttons ++++++++++++++++++++++++++++++++++++++++
        DisableCopy()

        '++++ Do a quick status bar welcome ++++++++++++++++++++++++
        StatusProgram.Text = " Welcome " & SystemInformation.UserName

        '++++ Sort the units ++++++++++++++++++++++++++++++
        btnSort.Pushed = True
        ' Both lists are sorted together to match the pushed sort button, and DrawMenus reads
        ' lbUnitsIn.Sorted to show icon 13 rather than 12.
        lbUnitsIn.Sorted = True
        lbUnitsOut.Sorted = True

        '++++ Disable tab on controls
        Dim ctl As Control
        ' Me.Controls holds only the form's direct children, so controls inside panels keep their
        ' own TabStop setting.
        For Each ctl In Me.Controls
            ctl.TabStop = False
        Next ctl

        '++++ Enable tab for Quantity field controls
        tbQtyIn.TabStop = True

        '++++ Build code checksum
        CheckCodeFile()

        '++++ Initial calculator
        btnVolume.PerformClick()

        Invalidate()

    End Sub

    Private Sub ConversionCalc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        '+++ Enter must calculate +++++++++++++++++++++++++++

        Select Case Asc(e.KeyChar)
            ' Asc gives the character code, so a carriage return (13) matches Keys.Enter, whose
            ' value is also 13.
            Case Keys.Enter
                If Ok2Clear Then
                    tbQtyIn.Clear()
                    tbResults.Clear()
                Else
                    Calculate()
                End If
                ' Marking the key handled stops Enter from being processed any further once it has
                ' cleared or calculated.
                e.Handled = True

        End Select

    End Sub

    ''' <summary>
    ''' Modifiers must equal the given key exactly, so Ctrl+Shift+Delete or Ctrl+Shift+C match no
    ''' branch.
    ''' </summary>
    Private Sub ConversionCalc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        '+++ Add hot key enter ctl-c private sub +++++++++++++++++

        If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control Then
            '+++ clear qty and result ++++++++++
            tbQtyIn.Clear()
            ' A press of F1 reaches the help item through PerformClick, so it runs the same code
            ' as choosing it from the menu.
            tbResults.Clear()

        ElseIf e.KeyCode = Keys.F1 Then
            '+++ display help ++++++++++++++++++++
            CmnuHelp.PerformClick()

        ElseIf e.KeyCode = Keys.C And e.Modifiers = Keys.Control Then
            '+++ Copy results ++++++++++++++++++++
            Clipboard.SetDataObject(tbResults.Text)

        ElseIf e.KeyCode = Keys.Q And e.Modifiers = Keys.Alt Or _
                e.KeyCode = Keys.Q And e.Modifiers = Keys.Control Then
            '+++ exit program ++++++++++++++++++
            Me.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Only digits, backspace, a point and a minus sign reach the box; any other character is
    ''' dropped by setting Handled.
    ''' </summary>
    Private Sub tbQtyIn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbQtyIn.KeyPress
        '+++ verify that data entered is okay ++++++++++++++++++++

        Select Case e.KeyChar
            ' The empty cases leave Handled False, so the character is typed.
            Case "0"c To "9"c
            Case ControlChars.Back
            Case "."c
            Case "-"c
            Case Else
                e.Handled = True

        End Select

        ' A point or minus sign is refused when the text already holds one, so after "1.5" a
        ' second "." is dropped, but a first "-" is still accepted after digits.
        If e.KeyChar = "."c Or e.KeyChar = "-"c Then
            If tbQtyIn.Text.IndexOf(e.KeyChar) >= 0 Then
                e.Handled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handles every listed menu item and separator, choosing an icon from the uppercased caption
    ''' and, for stateful items, from Enabled or Pushed; a disabled Copy draws with icon 3 and an
    ''' enabled one with 2.
    ''' </summary>
    Private Sub DrawMenus(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles _
    CmnuPrint.DrawItem, _
    CmnuCalcs.DrawItem, _
    CmnuClearCalc.DrawItem, _
    CmnuCopy.DrawItem, _
    CmnuDec2Frac.DrawItem, _
    CmnuWinCalc.DrawItem, _
    CmnuPICalc.DrawItem, _
    CmnuExit.DrawItem, _
    CmnuHelp.DrawItem, _
    CmnuOnTop.DrawItem, _
    CmnuPaste.DrawItem, _
    CmnuSIPrefixes.DrawItem, _
    CmnuMWinCalc.DrawItem, _
    CmnuMPICalc.DrawItem, _
    CmnuMDec2Frac.DrawItem, _
    CmnuMSIPrefixes.DrawItem, _
    CmnuSort.DrawItem, CmnuEquivalents.DrawItem, CmnuMEquivalents.DrawItem, _
    CmnuAbout.DrawItem, Sep1.DrawItem, Sep2.DrawItem, Sep3.DrawItem, Sep4.DrawItem, Sep5.DrawItem, Sep6.DrawItem, Sep7.DrawItem, Sep8.DrawItem, Sep9.DrawItem

        ' A Byte starts at 0, but each matched case assigns its own value before the index is
        ' used.
        Dim imageIndex As Byte
        'Mid size of image list is 18

        '+++file item menu ++++++++++++++++++++++++++++++++++++++
        ' 0 = clear calculator
        ' 1 = stop clear calculator
        ' 2 = Copy
        ' 3 = stop copy
        ' 4 = paste
        ' 5 = stop paste
        '14 = print
        '15 = stop print

        '+++ View item menu ++++++++++++++++++++++++++++++++++++++
        ' 6 = on top
        '10 = on top activated

        '+++ Help item +++++++++++++++++++++++++++++++++++++++++++
        ' 7 = about
        ' 8 = help topics
        ' 9 = exit

        '+++ tool bar images +++++++++++++++++++++++++++++++++++++
        '10 = on top activated
        '11 = pi calculator
        '12 = sort items,
        '13 = sort activated
        '16 = decimals and fractions
        '17 = Calculators
        '18 = Windows calculator

        Select Case UCase(sender.text)
            ' Captions are compared in uppercase, so the menu text's capitalisation does not
            ' affect the match.
            Case "COPY"
                If CmnuCopy.Enabled = True Then imageIndex = 2
                If CmnuCopy.Enabled = False Then imageIndex = 3
            Case "PASTE"
                If CmnuPaste.Enabled = True Then imageIndex = 4
                If CmnuPaste.Enabled = False Then imageIndex = 5
            Case "PRINT"
                If CmnuPrint.Enabled = True Then imageIndex = 14
                If CmnuPrint.Enabled = False Then imageIndex = 15
            Case "SORT ITEMS"
                If lbUnitsIn.Sorted = True Then imageIndex = 13
                If lbUnitsIn.Sorted = False Then imageIndex = 12
            Case "CLEAR CALCULATOR"
                If CmnuClearCalc.Enabled = True Then imageIndex = 0
                If CmnuClearCalc.Enabled = False Then imageIndex = 1
            Case "ALWAYS KEEP VISIBLE"
                ' The on-top icon follows the toolbar button's Pushed state, not the menu item's.
                If btnOnTop.Pushed = False Then imageIndex = 6
                If btnOnTop.Pushed = True Then imageIndex = 10
            Case "CALCULATORS"
                imageIndex = 17
            Case "WINDOWS CALCULATOR"
                imageIndex = 18
            Case "PI CALCULATOR"
                imageIndex = 11
            Case "DECIMALS AND FRACTIONS"
                imageIndex = 16
            Case "ABOUT CONVERSIONS"
                imageIndex = 7
            Case "HELP TOPICS"
                imageIndex = 8
            Case "EXIT"
                imageIndex = 9
            Case Else
                ' Separators and any caption not listed are drawn with Nothing as the image, and
                ' the sub ends early so the image list is never indexed for them.
                DrawItem(e, CType(sender, MenuItem), Nothing)
                Exit Sub
        End Select
        ' imageIndex selects the icon from imgMenu, whose numbering the list above describes.
        DrawItem(e, CType(sender, MenuItem), imgMenu.Images(imageIndex))

    End Sub

    Private Sub MeasureMenus(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles _
    CmnuPrint.MeasureItem, _
    CmnuCalcs.MeasureItem, _
    CmnuClearCalc.MeasureItem, _
    CmnuCopy.MeasureItem, _
    CmnuDec2Frac.MeasureItem, _
    CmnuWinCalc.MeasureItem, _
    CmnuPICalc.MeasureItem, _
    CmnuExit.MeasureItem, _
    CmnuHelp.MeasureItem, _
    CmnuOnTop.MeasureItem, _
    CmnuPaste.MeasureItem, _
    CmnuSIPrefixes.MeasureItem, _
    CmnuMWinCalc.MeasureItem, _
    CmnuMPICalc.MeasureItem, _
    CmnuMDec2Frac.MeasureItem, _
    CmnuMSIPrefixes.MeasureItem, _
    CmnuSort.MeasureItem, CmnuEquivalents.MeasureItem, CmnuMEquivalents.MeasureItem, _
    CmnuAbout.MeasureItem, Sep1.MeasureItem, Sep2.MeasureItem, Sep3.MeasureItem, Sep4.MeasureItem, Sep5.MeasureItem, Sep6.MeasureItem, Sep7.MeasureItem, Sep8.MeasureItem, Sep9.MeasureItem

        ' Each owner-drawn item handled by DrawMenus is also sized here, and MeasureItem does the
        ' work for all of them.
        MeasureItem(e, CType(sender, MenuItem))
    End Sub


End Class
