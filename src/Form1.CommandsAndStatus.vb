' Routes the form's menu commands, toolbar clicks and hover feedback, and keeps the Copy, Print
' and Paste commands enabled or disabled to match the current state. Toolbar buttons call
' PerformClick on the matching menu item, so both paths end in CmnuMain_Click, which picks the
' action from the menu item's caption text. After most commands, Timer2 waits about 300 ms and
' then repaints the main panel and the category group. Mouse-enter handlers write a hint to the
' status bar and sometimes a tooltip, and mouse-leave handlers clear them again. CheckClipboard
' runs each time the form is activated and around Copy and Paste, so Paste is only enabled while
' the clipboard holds numeric text.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Friend WithEvents btnAcceleration As FlatButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents btnPaste As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents btnHelp As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents btnClearCalc As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents btnExit As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents btnCopy As DotNetWidgets.DotNetToolbarButtonItem
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents CmnuSort As System.Windows.Forms.MenuItem

#End Region

    ''' <summary>
    ''' The conversion state below is read in this code only by the Print command, which turns it
    ''' into a readable formula; the values are not recomputed here.
    ''' </summary>
    Dim ConversionType As String
    Dim Qty As Double
    Dim InFactor As Double
    Dim OutFactor As Double
    ''' <summary>
    ''' Holds the full printout text, built by the Print command just before PrintDocument1.Print is
    ''' called.
    ''' </summary>
    Dim textToPrint As String
    Dim TemperatureFormula As String
    Dim SpeedOfLight As Double
    ''' <summary>
    ''' Picks the Frequency formula shape when printing: values 1 and 2 use the wavelength form with
    ''' SpeedOfLight, and any other value uses the plain factor ratio.
    ''' </summary>
    Dim ConversionSide As Byte
    ''' <summary>
    ''' Counts Timer2 ticks; it is reset to 0 before the timer starts and after the sixth tick, so
    ''' it stays far below the Byte limit of 255.
    ''' </summary>
    Dim TimeCount As Byte

    ''' <summary>
    ''' One handler serves every listed menu item. It dispatches on sender.Text, which is resolved
    ''' at run time on an Object, so renaming a menu caption silently stops its command from
    ''' running.
    ''' </summary>
    Private Sub CmnuMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles CmnuCalcs.Click, CmnuDec2Frac.Click, CmnuPICalc.Click, CmnuWinCalc.Click, _
   CmnuExit.Click, CmnuOnTop.Click, CmnuHelp.Click, CmnuClearCalc.Click, CmnuCopy.Click, _
   CmnuPaste.Click, CmnuMDec2Frac.Click, CmnuMPICalc.Click, CmnuMWinCalc.Click, CmnuSIPrefixes.Click, _
   CmnuMSIPrefixes.Click, CmnuAbout.Click, CmnuPrint.Click, CmnuSort.Click, CmnuEquivalents.Click, _
   CmnuMEquivalents.Click
        Dim piCalculator As PI
        Dim fractionCalculator As Dec2Frac
        Dim aboutBox As About

        Select Case sender.Text

            Case "Copy"
                ' The cast requires the focused control to be a TextBox. Checking the clipboard
                ' right after copying lets Paste become enabled when the copied text is numeric.
                CType(ActiveControl, TextBox).Copy()
                CheckClipboard()

            Case "Paste"
                ' Refreshes the Paste state before pasting, because the clipboard may have changed
                ' since the form was last activated.
                CheckClipboard()
                CType(ActiveControl, TextBox).Paste()

            Case "Print"
                Dim PrintDialog1 As New PrintDialog
                Dim formula As String

                ' This only builds the formula text for the printout; nothing here computes the
                ' result. FlowVolume prints Out/In, while the default prints In/Out.
                ' For example, Qty 2, InFactor 1000 and OutFactor 1 prints "2 * (1000 / 1)" by
                ' default, but "2 * (1 / 1000)" for FlowVolume.
                If ConversionType = "Temperature" Then
                    formula = TemperatureFormula
                ElseIf ConversionType = "FlowVolume" Then
                    formula = Qty & " * (" & OutFactor.ToString & " / " & _
                            InFactor.ToString & ")"
                ElseIf ConversionType = "Frequency" Then
                    ' The wavelength form divides by the raw input text rather than by Qty. For
                    ' example, OutFactor 2 and InFactor 3 with input "5" prints "(2 * 3 * c) / 5",
                    ' where c is the current SpeedOfLight value.
                    If (ConversionSide = 1) Or (ConversionSide = 2) Then
                        formula = "(" & CStr(OutFactor) & " * " & CStr(InFactor) & _
                                " * " & CStr(SpeedOfLight) & ") / " & tbQtyIn.Text
                    Else
                        formula = Qty & " * (" & OutFactor.ToString & " / " & _
                                 InFactor.ToString & ")"
                    End If
                Else
                    formula = Qty & " * (" & InFactor.ToString & " / " & _
                           OutFactor.ToString & ")"
                End If

                textToPrint = lblConversionCategory.Text & vbNewLine & vbNewLine & tbQtyIn.Text & _
                    " " & lbUnitsIn.SelectedItem & " = " & tbResults.Text & " " & _
                    lbUnitsOut.SelectedItem & vbNewLine & vbNewLine & _
                    "Using the following formula:" & vbNewLine & formula & vbNewLine & _
                    vbNewLine & "Courtesy of Contoso Labs"

                ' Cancelling the dialog returns at once, which also skips the Timer2 restart at
                ' the end of this handler. A printing exception is shown in a message box and not
                ' passed on.
                Try
                    With PrintDialog1
                        .Document = PrintDocument1
                        Dim result As DialogResult = .ShowDialog()
                        If result = DialogResult.Cancel Then
                            Return
                        End If
                        PrintDocument1.Print()
                    End With
                Catch ex As Exception
                    MsgBox("Print operation failed " & vbCrLf & ex.Message)
                End Try

            Case "Sort Items"
                ' Setting Sorted back to False does not restore the original order of a ListBox,
                ' so SetupUnits is called to reload both lists in their unsorted order. Both lists
                ' always share one sort state, and the toolbar button shows it.
                If lbUnitsIn.Sorted = True Then
                    btnSort.Pushed = False
                    lbUnitsIn.Sorted = False
                    lbUnitsOut.Sorted = False
                    SetupUnits()
                Else
                    btnSort.Pushed = True
                    lbUnitsIn.Sorted = True
                    lbUnitsOut.Sorted = True
                End If

            Case "Clear Calculator"
                ' Clearing both boxes and moving focus back to the input lets a new value be typed
                ' at once.
                tbQtyIn.Clear()
                tbResults.Clear()
                ActiveControl = tbQtyIn

            Case "Always Keep Visible"
                ' The toolbar button's Pushed flag is treated as the source of truth for the
                ' on-top state, and this code toggles it together with TopMost.
                If btnOnTop.Pushed = True Then
                    TopMost = False
                    btnOnTop.Pushed = False
                Else
                    TopMost = True
                    btnOnTop.Pushed = True
                End If

            Case "Windows Calculator"
                ' Each command that opens another window first clears TopMost and the on-top
                ' button, so the new window is not held behind this form. Help Topics is the only
                ' help command that leaves TopMost unchanged.
                TopMost = False
                btnOnTop.Pushed = False
                System.Diagnostics.Process.Start("calc.exe")

            Case "PI Calculator"
                TopMost = False
                btnOnTop.Pushed = False
                piCalculator = New PI
                piCalculator.Show()

            Case "Decimals and Fractions"
                TopMost = False
                btnOnTop.Pushed = False
                fractionCalculator = New Dec2Frac
                fractionCalculator.Show()

            Case "SI Unit Prefixes"
                TopMost = False
                btnOnTop.Pushed = False
                Try
                    ' The help file is looked up next to the executable. Any failure, such as a
                    ' missing file, ends in the same message rather than an exception.
                    Help.ShowHelp(Me, Application.StartupPath & "\Conversions.chm", HelpNavigator.Topic, "SI Unit Prefixes.htm")
                Catch
                    MessageBox.Show("Conversions.chm help file is either missing or corrupted" & vbCrLf & "    and can not be displayed")
                End Try

            Case "Fraction and Decimal Equivalents"
                TopMost = False
                btnOnTop.Pushed = False
                Try
                    Help.ShowHelp(Me, Application.StartupPath & "\Conversions.chm", HelpNavigator.Topic, "FractionsDecimals.htm")
                Catch
                    MessageBox.Show("Conversions.chm help file is either missing or corrupted" & vbCrLf & "    and can not be displayed")
                End Try

            Case "Help Topics"
                Try
                    Help.ShowHelp(Me, Application.StartupPath & "\Conversions.chm", HelpNavigator.Topic, "Overview.htm")
                Catch
                    MessageBox.Show("Conversions.chm help file is either missing or corrupted" & vbCrLf & "    and can not be displayed")
                End Try

            Case "About Conversions"
                TopMost = False
                btnOnTop.Pushed = False
                aboutBox = New About
                ' ShowDialog blocks this handler until the About box closes, unlike the PI and
                ' fraction windows, which open without blocking.
                aboutBox.ShowDialog()

            Case "Exit"
                Me.Dispose()

        End Select
        ' Every command except the Windows Calculator starts Timer2, so the form's panels repaint
        ' shortly after the menu or dialog has closed.
        TimeCount = 0
        If sender.text <> "Windows Calculator" Then
            ' At 50 ms per tick, and with Timer2_Tick acting on the sixth tick, the repaint comes
            ' about 300 ms later.
            Timer2.Interval = 50
            Timer2.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Repaints the two containers once on the sixth tick, then resets the counter and stops the
    ''' timer, so each start gives exactly one repaint.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        TimeCount += 1
        If TimeCount = 6 Then
            pnlMain.Refresh()
            grpConversionCategories.Refresh()
            TimeCount = 0
            Timer2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each toolbar button is mapped to its menu item's PerformClick, so the toolbar and the menu
    ''' share one code path. The Calculators button is the exception and pops up the calculator menu
    ''' instead.
    ''' </summary>
    Private Sub DotNetToolbar1_ButtonClick(ByVal sender As System.Object, ByVal e As DotNetWidgets.DotNetToolbarItemClickEventArgs) Handles DotNetToolbar1.ButtonClick

        If e.Button Is btnCopy Then
            CmnuCopy.PerformClick()
        ElseIf e.Button Is btnPaste Then
            CmnuPaste.PerformClick()
        ElseIf e.Button Is btnPrint Then
            CmnuPrint.PerformClick()
        ElseIf e.Button Is btnSort Then
            CmnuSort.PerformClick()
        ElseIf e.Button Is btnClearCalc Then
            CmnuClearCalc.PerformClick()
        ElseIf e.Button Is btnOnTop Then
            CmnuOnTop.PerformClick()
        ElseIf e.Button Is btnCalculators Then
            ' The x position follows the form width. For example, a width of 602 gives x = 298,
            ' and a width of 702 gives x = 398, so the popup moves with the right side of the
            ' form.
            CmnuCalculators.Show(Me, New Point(298 + Int(Width - 602), 32))
        ElseIf e.Button Is btnHelp Then
            CmnuHelp.PerformClick()
        ElseIf e.Button Is btnAbout Then
            CmnuAbout.PerformClick()
        ElseIf e.Button Is btnExit Then
            CmnuExit.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Only the five input controls get a tooltip as well as the status text. The category buttons
    ''' and the web link get status text alone. The category group reacts to MouseHover, not
    ''' MouseEnter, so its hint appears only after the pointer rests.
    ''' </summary>
    Private Sub HandleSelect(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        btnAcceleration.MouseEnter, _
        btnEqual.MouseEnter, _
        btnAngle.MouseEnter, _
        btnAngularVelocity.MouseEnter, _
        btnArea.MouseEnter, _
        btnCapacitance.MouseEnter, _
        btnCharge.MouseEnter, _
        btnCurrent.MouseEnter, _
        btnDensity.MouseEnter, _
        btnEnergy.MouseEnter, _
        btnFlowMass.MouseEnter, _
        btnFlowMolar.MouseEnter, _
        btnFlowVolume.MouseEnter, _
        btnFrequency.MouseEnter, _
        btnLinear.MouseEnter, _
        btnIlluminance.MouseEnter, _
        btnInductance.MouseEnter, _
        btnLuminance.MouseEnter, _
        btnMass.MouseEnter, _
        btnTemperature.MouseEnter, _
        btnTime.MouseEnter, _
        btnPressure.MouseEnter, _
        btnPower.MouseEnter, _
        btnPermeability.MouseEnter, _
        btnTorque.MouseEnter, _
        btnVolume.MouseEnter, _
        btnVelocity.MouseEnter, _
        btnTelecommunications.MouseEnter, _
        btnViscosityKinematic.MouseEnter, _
        btnViscosityDynamic.MouseEnter, _
        tbQtyIn.MouseEnter, _
        tbResults.MouseEnter, _
        lbUnitsIn.MouseEnter, _
        lbUnitsOut.MouseEnter, _
        grpConversionCategories.MouseHover, _
        lblWebLink.MouseEnter

        ' The tooltip is switched back on at each entry because ClearStatusBar turns it off when
        ' the pointer leaves.
        ToolTip1.Active = True
        Dim statusText As String
        If sender Is tbQtyIn Then
            statusText = "Enter value to convert"
            ToolTip1.SetToolTip(sender, statusText)
        ElseIf sender Is tbResults Then
            statusText = "Converted value"
            ToolTip1.SetToolTip(sender, statusText)
        ElseIf sender Is lbUnitsOut Then
            statusText = "Select convert to unit"
            ToolTip1.SetToolTip(sender, statusText)
        ElseIf sender Is lbUnitsIn Then
            statusText = "Select convert from unit"
            ToolTip1.SetToolTip(sender, statusText)
        ElseIf sender Is btnEqual Then
            statusText = "Calculate conversion"
            ToolTip1.SetToolTip(sender, statusText)
        ElseIf sender Is grpConversionCategories Then
            statusText = "Select conversion catagories"
        ElseIf sender Is btnAcceleration Then
            statusText = "Acceleration catagory"
        ElseIf sender Is btnAngle Then
            statusText = "Angle catagory"
        ElseIf sender Is btnAngularVelocity Then
            statusText = "Angular Velocity catagory"
        ElseIf sender Is btnArea Then
            statusText = "Area catagory"
        ElseIf sender Is btnCapacitance Then
            statusText = "Capacitance catagory"
        ElseIf sender Is btnCharge Then
            statusText = "Charge catagory"
        ElseIf sender Is btnCurrent Then
            statusText = "Current catagory"
        ElseIf sender Is btnDensity Then
            statusText = "Density catagory"
        ElseIf sender Is btnEnergy Then
            statusText = "Energy catagory"
        ElseIf sender Is btnFlowMass Then
            statusText = "Flow Mass/Time catagory"
        ElseIf sender Is btnFlowMolar Then
            statusText = "Flow Molar catagory"
        ElseIf sender Is btnFlowVolume Then
            statusText = "Flow Volume/Time catagory"
        ElseIf sender Is btnFrequency Then
            statusText = "Frequency Wavelenght catagory"
        ElseIf sender Is btnIlluminance Then
            statusText = "Illuminance catagory"
        ElseIf sender Is btnInductance Then
            statusText = "Inductance catagory"
        ElseIf sender Is btnLinear Then
            statusText = "Linear catagory"
        ElseIf sender Is btnLuminance Then
            statusText = "Luminance catagory"
        ElseIf sender Is btnMass Then
            statusText = "Mass catagory"
        ElseIf sender Is btnPermeability Then
            statusText = "Permeability catagory"
        ElseIf sender Is btnPower Then
            statusText = "Power catagory"
        ElseIf sender Is btnPressure Then
            statusText = "Pressure catagory"
        ElseIf sender Is btnTemperature Then
            statusText = "Temperature catagory"
        ElseIf sender Is btnTime Then
            statusText = "Time catagory"
        ElseIf sender Is btnTorque Then
            statusText = "Torque catagory"
        ElseIf sender Is btnTelecommunications Then
            statusText = "Telecommunications catagory"
        ElseIf sender Is btnVelocity Then
            statusText = "Velocity catagory"
        ElseIf sender Is btnViscosityDynamic Then
            statusText = "Dynamic Viscosity catagory"
        ElseIf sender Is btnViscosityKinematic Then
            statusText = "Kinematic Viscosity catagory"
        ElseIf sender Is btnVolume Then
            statusText = "Volume catagory"
        ElseIf sender Is lblWebLink Then
            statusText = "Contoso Labs web site"
        ElseIf sender Is StatusBar1 Then
            statusText = "Status Bar, displayed program information"
        ElseIf sender Is pnlMain Then
            statusText = String.Empty
        Else
            statusText = String.Empty
        End If

        WriteToStatusBar(statusText)
    End Sub

    Private Sub WriteToStatusBar(ByVal Text As String)
        StatusProgram.Text = Text
    End Sub

    ''' <summary>
    ''' Only these five controls clear the status bar when the pointer leaves. A category button's
    ''' hint stays until another listed control replaces it.
    ''' </summary>
    Private Sub ClearStatus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles _
                 tbQtyIn.MouseLeave, _
                 tbResults.MouseLeave, _
                 lbUnitsIn.MouseLeave, _
                 lbUnitsOut.MouseLeave, _
                 lblWebLink.MouseLeave
        ClearStatusBar()
    End Sub

    ''' <summary>
    ''' Public, and it both blanks the status text and turns the tooltip off, so callers get a full
    ''' reset of hover feedback.
    ''' </summary>
    Public Sub ClearStatusBar()
        StatusProgram.Text = String.Empty
        ToolTip1.Active = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lblTime.Text = DateTime.Now.ToShortTimeString()
    End Sub

    ''' <summary>
    ''' Returns a fixed Decimal value. The D suffix keeps the literal in Decimal rather than Double.
    ''' </summary>
    Function PI() As [Decimal]
        Return 3.14159265358979D
    End Function


    ''' <summary>
    ''' Copy and Print are enabled and disabled together, so one call keeps the toolbar, its images
    ''' and the menu in step. Each state uses its own image index.
    ''' </summary>
    Private Sub EnableCopy()
        btnCopy.Enabled = True
        btnCopy.ImageIndex = 2
        CmnuCopy.Enabled = True
        btnPrint.Enabled = True
        btnPrint.ImageIndex = 14
        CmnuPrint.Enabled = True
    End Sub

    Private Sub DisableCopy()
        btnCopy.Enabled = False
        btnCopy.ImageIndex = 3
        CmnuCopy.Enabled = False
        btnPrint.Enabled = False
        btnPrint.ImageIndex = 15
        CmnuPrint.Enabled = False
    End Sub

    ''' <summary>
    ''' Paste is kept apart from Copy because its state depends on the clipboard, not on the form's
    ''' contents.
    ''' </summary>
    Private Sub EnablePaste()
        btnPaste.Enabled = True
        btnPaste.ImageIndex = 4
        CmnuPaste.Enabled = True
    End Sub

    Private Sub DisablePaste()
        btnPaste.Enabled = False
        btnPaste.ImageIndex = 5
        CmnuPaste.Enabled = False
    End Sub

    ''' <summary>
    ''' Paste is enabled only when the clipboard has text that IsNumeric accepts. For example,
    ''' "12.5" enables it, while "abc" or image data disables it.
    ''' </summary>
    Private Sub CheckClipboard()
        Dim iData As IDataObject = Clipboard.GetDataObject()
        Dim data As String

        If iData.GetDataPresent(DataFormats.Text) Then
            data = iData.GetData(DataFormats.Text).ToString()
            If IsNumeric(data) = True Then
                EnablePaste()
            Else
                DisablePaste()
            End If
        Else
            DisablePaste()
        End If

    End Sub

    ''' <summary>
    ''' The clipboard can change while another application is active, so its contents are checked
    ''' again each time this form regains focus.
    ''' </summary>
    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        CheckClipboard()
    End Sub

End Class
