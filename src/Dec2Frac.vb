''' <summary>
''' Mode state is kept in the ImageIndex of the label "radio buttons": 2 marks the selected option
''' and is what the calculations test, 1 is the hover image, 0 is unselected, and 4 greys out the
''' exact/approximate pair while fixed denominators are on.
''' </summary>
Public Class Dec2Frac

#Region "Variables"

    ''' <summary>
    ''' True once a result or a leading-slash error is shown, so the next Enter or equals click
    ''' clears both boxes instead of recalculating; any edit, option change or Clear sets it back to
    ''' False.
    ''' </summary>
    Dim Ok2Clear As Boolean
    ''' <summary>
    ''' Only FixedDec2Frac uses this field; Calculate and CalcDegrees declare local strings with the
    ''' same name that hide it.
    ''' </summary>
    Dim Denominator As Double

#End Region

#Region " Constructor "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "Procedures"

#Region "Loading & Closing Calculator"

    Private Sub Dec2Frac_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form starts on top, but Dec2Frac_Deactivate drops that and minimizes the form on
        ' losing focus unless btnOnTop is pushed.
        Me.TopMost = True

        ' An empty menu replaces the text boxes' built-in cut, copy and paste menu.
        Me.txtValueIn.ContextMenu = New ContextMenu
        Me.txtResults.ContextMenu = New ContextMenu
        Me.btnClearCalc.Text = "    Clear" & vbCrLf & "Calculator"

        Me.lblInstructions.Text = "Decimal Formats:" & vbCrLf & ".xxxx or 0.xxxx or x.xxxx" & vbCrLf & vbCrLf & _
            "Fraction Formats:" & vbCrLf & " z y/x or y/x"

        ' Item strings, with their three leading spaces, must match exactly here, in Calculate and
        ' in FixedDec2Frac's Select Case, or no case is matched.
        Me.lstFixedDenominator.SelectedItem = "   1/16"
        Me.lstFixedDenominator.BackColor = Color.FromArgb(217, 226, 233)
        Me.lstFixedDenominator.Enabled = False
    End Sub

    Private Sub Dec2Frac_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' ENTER keystroke will automatically calculate results and place in top textbox
        If e.KeyChar = ControlChars.Cr Then
            If Ok2Clear = False Then
                Calculate()
            Else
                txtValueIn.Clear()
                txtResults.Clear()
            End If
            e.Handled = True
        End If

    End Sub

    Private Sub Dec2Frac_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' f1 keystroke will open help file
        ' ctrl+del will clear the input and paste field
        ' ctrl+c will copy the value in the results text box
        ' alt+q or ctrl+q will close the form and release the memory
        If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control Then
            btnClearCalc.PerformClick()
        ElseIf e.KeyCode = Keys.F1 Then
            Try
                Help.ShowHelp(Me, Application.StartupPath & "\Conversions.chm", HelpNavigator.Topic, "Using Decimals & Fractions.htm")
            Catch
                MessageBox.Show("Conversions.chm help file is either missing or corrupted" & vbCrLf & _
                    "    and can not be displayed")
            End Try
        ElseIf e.KeyCode = Keys.C And e.Modifiers = Keys.Control Then
            Clipboard.SetDataObject(txtResults.Text)
        ElseIf (e.KeyCode = Keys.Q And e.Modifiers = Keys.Alt) Or _
               (e.KeyCode = Keys.Q And e.Modifiers = Keys.Control) Then
            Me.Dispose()
        End If
    End Sub

    Private Sub txtValueIn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValueIn.KeyPress
        Dim Key As Char

        ' this code prevents the user from entering extra Decimal marks,
        ' allows only numbers and operators, and allows BACKSPACE to be used
        Key = e.KeyChar
        ' Allows digits, backspace, ".", "/" and space, and each of ".", "/" and space only once,
        ' so "2 3/8" and "2.375" can be typed but "1//2" cannot.
        If (Key > "/" And Key < ":") Or Key = vbBack Or Key = "." Or Key = "/" Or Key = " " Then
            If Key = "."c Or Key = "/"c Or Key = " "c Then
                If txtValueIn.Text.IndexOf(Key) >= 0 Then
                    e.Handled = True
                End If
            End If
        Else
            e.Handled = True
        End If
    End Sub

#End Region

#Region "Toolbar Buttons"

    Private Sub Toolbar1_ButtonClick(ByVal sender As Object, ByVal e As DotNetWidgets.DotNetToolbarItemClickEventArgs) Handles Toolbar1.ButtonClick
        If e.Button Is btnOnTop Then
            ' Toggles pinning; Dec2Frac_Deactivate reads Pushed to decide whether to stay on top
            ' or minimize.
            If btnOnTop.Pushed Then
                btnOnTop.Pushed = False
                Me.TopMost = False
            Else
                btnOnTop.Pushed = True
                Me.TopMost = True
            End If
        ElseIf e.Button Is btnCopy Then
            ' copies the results to the clipboard so that they can be pasted in
            ' any Windows program, then calls the procedure that enables the paste button
            Clipboard.SetDataObject(txtResults.Text)
            CheckClipboard()
        ElseIf e.Button Is btnPaste Then
            ' pastes the text found on the clipboard into the input text box
            CheckClipboard()
            ' Setting Text raises txtValueIn_TextChanged, which clears the old result; pasted text
            ' does not pass through txtValueIn_KeyPress.
            txtValueIn.Text = Clipboard.GetDataObject.GetData(DataFormats.Text)
        ElseIf e.Button Is btnHelp Then
            Try
                Help.ShowHelp(Me, Application.StartupPath & "\Conversions.chm", HelpNavigator.Topic, "Using Decimals & Fractions.htm")
            Catch
                MessageBox.Show("Conversions.chm help file is either missing or corrupted" & vbCrLf & _
                    "    and can not be displayed")
            End Try
        ElseIf e.Button Is btnExit Then
            Me.Dispose()
        End If
    End Sub

#Region "Equals Button"

    Private Sub btnEqual_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEqual.MouseEnter
        ' highlights the 3D effect of the equals button
        btnEqual.ImageIndex = 1
    End Sub

    Private Sub btnEqual_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEqual.MouseLeave
        ' reverses the 3D effect of the equals button
        btnEqual.ImageIndex = 0
    End Sub

    Private Sub btnEqual_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEqual.MouseDown
        ' dents the equals button in indicate being pressed
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                btnEqual.ImageIndex = 2
        End Select
    End Sub

    Private Sub btnEqual_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEqual.MouseUp
        ' calculates the results when the equals button is pressed
        ' dents the equals button in then produces it as raised again
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                ' Returns to the hover image, not 0, since the pointer is still over the button.
                btnEqual.ImageIndex = 1
                If Ok2Clear = False Then
                    Calculate()
                Else
                    txtValueIn.Clear()
                    txtResults.Clear()
                End If
        End Select
    End Sub

#End Region

    Private Sub btnClearCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearCalc.Click
        ' clears errors, values and results
        ErrorProvider1.SetError(txtValueIn, "")
        txtValueIn.Clear()
        txtResults.Clear()
        DisableCopy()
        Ok2Clear = False
        Me.ActiveControl = txtValueIn
    End Sub

#End Region

#Region "Calculations"

    ''' <summary>
    ''' Fractions (with "/") become decimals here; entries without "/" go to CalcDec2Frac, except
    ''' that fixed mode with 360° sends every entry to CalcDegrees.
    ''' </summary>
    Private Sub Calculate()
        Dim Results As Double, Whole As String, Numerator As String, Denominator As String

        txtResults.Clear()
        ' Repaints the cleared result box before the work starts.
        Me.Update()
        ' With the 360° item chosen, decimals and fractions alike are converted to degrees rather
        ' than to a fixed denominator.
        If rbFixed.ImageIndex = 2 And lstFixedDenominator.SelectedItem = "   360°" Then
            ' this case deals specifically with the dilemma of when one would want to
            ' use this calculator engine to find the equal degree 360ths when
            ' coverting section corners to PIs instead of points
            CalcDegrees()
            Exit Sub
        End If
        Dim SlashPos As Integer = txtValueIn.Text.IndexOf("/")
        Dim BlankPos As Integer = txtValueIn.Text.IndexOf(" ")
        If SlashPos > 0 Then
            ' shown above:  if the "/" operator is found and not in first position then
            ' check for decimal place (.).  If not found then at operator is found and Numerator is treated
            ' as a whole number integer.
            If BlankPos > 0 And BlankPos < SlashPos Then
                ' this fraction is preceded with a whole number
                Whole = txtValueIn.Text.Remove(BlankPos, txtValueIn.Text.Length - BlankPos)
                Denominator = txtValueIn.Text.Remove(0, BlankPos + 1)
                SlashPos = Denominator.IndexOf("/")
                Numerator = Denominator.Remove(SlashPos, Denominator.Length - SlashPos)
                Denominator = Denominator.Remove(0, SlashPos + 1)
                ' "3 1/4" gives 3 + 1/4 = 3.25.
                Results = CDbl(Whole) + Val(Numerator) / Val(Denominator)
                txtResults.Text = Results.ToString
                EnableCopy()
                Ok2Clear = True
                Exit Sub
            Else
                ' this is a pure fraction, a whole number is not input
                Numerator = txtValueIn.Text.Remove(SlashPos, txtValueIn.Text.Length - SlashPos)
                Denominator = txtValueIn.Text.Remove(0, SlashPos + 1)
                If Numerator.Length > 0 And Denominator.Length > 0 Then
                    ' Val returns Double, so a zero after the slash yields Infinity or NaN instead
                    ' of an error.
                    Results = Val(Numerator) / Val(Denominator)
                    txtResults.Text = Results.ToString
                    EnableCopy()
                    Ok2Clear = True
                Else
                    ' no numerator is input
                    txtResults.Text = ""
                    ErrorProvider1.SetError(txtValueIn, "Check Entry Format")
                End If
                Exit Sub
            End If
        ElseIf SlashPos = 0 Then
            ' this prevents errors with text in the Val function by not allowing
            ' entry to start with a "/"
            txtResults.Text = ""
            ErrorProvider1.SetError(txtValueIn, "Check Entry Format")
            ' Unlike the empty-part case above, this sets Ok2Clear, so the next Enter clears the
            ' bad entry.
            Ok2Clear = True
            Exit Sub
        Else
            ' continues to the next module
            CalcDec2Frac()
            pnlMain.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Splits at the dot: "2.375" gives Whole "2" and DecPortion ".375", shown as "2  3 / 8"; input
    ''' without a dot is echoed unchanged.
    ''' </summary>
    Private Sub CalcDec2Frac()
        Dim Whole As String, Dot As Integer, DecPortion As String
        Dot = txtValueIn.Text.IndexOf(".")
        If Dot > 0 Then
            ' shown above:  if the decimal point is found and not in the first place
            ' then remove decimal place and all believe is the whole number
            ' and enclose it in the friction:  Int. ( x y / x )
            Whole = txtValueIn.Text.Remove(Dot, txtValueIn.Text.Length - Dot)
            DecPortion = txtValueIn.Text.Remove(0, Dot)
            ' DecPortion keeps the dot, so length above 1 means at least one digit follows it;
            ' "4.000" fails the Val test and shows just "4".
            If DecPortion.Length > 1 And Val(DecPortion) > 0 Then
                ' removes the decimal place and calls the fractional calculation
                ' encloses the whole number portion of the decimal in the results
                ' handles input only of whole numbers by not displaying the term
                ' "0" in fronty of the fraction
                ' also calls the necessery fractional calculations and displays
                ' the proper fractional result
                ' also enables the copy function and notices the program that the
                ' results need to be cleared upon subsequent input
                If Whole = "0" Then
                    If rbVariable.ImageIndex = 2 Then
                        txtResults.Text = DotNetFracConvert(CDbl(DecPortion))
                    Else
                        txtResults.Text = FixedDec2Frac(CDbl(DecPortion))
                    End If
                Else
                    If rbVariable.ImageIndex = 2 Then
                        txtResults.Text = Whole & "  " & DotNetFracConvert(CDbl(DecPortion))
                    Else
                        txtResults.Text = Whole & "  " & FixedDec2Frac(CDbl(DecPortion))
                    End If
                End If
                EnableCopy()
            Else
                ' handles input of pure whole number by just displaying them as results
                txtResults.Text = Whole
                EnableCopy()
            End If
        ElseIf Dot = 0 Then
            ' no zoro place integer is displayed in front of a place because it leads
            ' to errors and is a natural human mistake when enterring number
            DecPortion = txtValueIn.Text.Remove(0, Dot)
            ' A lone "." has nothing after the dot and is flagged as a format error.
            If DecPortion.Length > 1 Then
                If rbVariable.ImageIndex = 2 Then
                    txtResults.Text = DotNetFracConvert(CDbl(DecPortion))
                Else
                    txtResults.Text = FixedDec2Frac(CDbl(DecPortion))
                End If
                EnableCopy()
            Else
                txtResults.Clear()
                ErrorProvider1.SetError(txtValueIn, "Check Entry Format")
            End If
        Else
            ' this handles all other pure whole numbers by just displaying
            ' them as the result
            txtResults.Text = txtValueIn.Text
            EnableCopy()
        End If
        ' Set even after a format error, so Enter then clears the input.
        Ok2Clear = True
    End Sub

    ''' <summary>
    ''' Builds continued-fraction convergents of Number until one is within Limit. Number is a
    ''' DecPortion such as .375, so it is below 1.
    ''' </summary>
    Private Function DotNetFracConvert(ByVal Number As Double) As String
        ' returns a string value that will convert the decimal passed from the 
        ' previous function into a proper fraction with the answer to the smallest number
        Dim D As Double, Limit As Double
        Dim Approx As Double, Approx_String As String
        Dim A(200) As Integer
        Dim N, Count As Integer
        Dim X As Double
        Dim Numerator As String, Denominator As String
        Dim Fraction(200) As Integer

        ' the limit is the largest difference allowed between the number
        ' and the fraction found
        If rbExact.ImageIndex = 2 Then
            ' an exact fraction must match the number completely
            Limit = 0
        ElseIf rbApproximate.ImageIndex = 2 Then
            ' evaluates the input precision so that the limit is half a unit
            ' of the last decimal place entered
            Approx_String = Number.ToString
            ' The string length minus the "0." prefix counts the decimals: "0.375" gives 10^-3, so
            ' Limit is 0.0005.
            Approx = 10 ^ -Val(Approx_String.Length - 2)
            Limit = Approx / 2
        End If
        X = Number

        ' Each pass adds the term pair (1, Int(1/X)) and X keeps the remainder. For 0.375 the
        ' terms are 2, 1, 2, giving 1/2, then 1/3, then 3/8, which matches.
        For N = 1 To 100
            Dim MaxLimit As Double
            D = 1 / X
            A(2 * N - 2) = 1
            A(2 * N - 1) = Int(D)
            For Count = 0 To 2 * N - 1
                Fraction(Count) = A(Count)
            Next
            If N > 1 Then
                ' Folds the terms from the back so Fraction(0) / Fraction(1) ends as the Nth
                ' convergent; with terms 2 and 3 this gives 3 / (2*3+1) = 3/7.
                For Count = N To 2 Step -1
                    Fraction(2 * Count - 3) = Fraction(2 * Count - 3) * Fraction(2 * Count - 1) + Fraction(2 * Count - 2)
                    Fraction(2 * Count - 4) = Fraction(2 * Count - 1)
                Next
            End If
            MaxLimit = Math.Abs(Number - (CDbl(Fraction(0)) / CDbl(Fraction(1))))
            ' With Limit 0 this ends only when the convergent equals Number as a Double, or at the
            ' 100th term.
            If MaxLimit <= Limit Or N = 100 Then
                Dim C, B, T As Integer
                Dim Results As Double
                C = Fraction(0)
                B = Fraction(1)
                ' Euclid's algorithm leaves the greatest common divisor of the two parts in C, and
                ' both are divided by it.
                While B > 0
                    T = C - B * Int(C / B)
                    C = B
                    B = T
                End While
                Results = CDbl(Fraction(0)) / C
                Numerator = Results.ToString
                Results = CDbl(Fraction(1)) / C
                Denominator = Results.ToString
                Return Numerator & " / " & Denominator
            End If
            X = D - Int(D)
        Next
    End Function

    ''' <summary>
    ''' Converts a fraction or decimal of a full turn to degrees, using the same parsing as
    ''' Calculate.
    ''' </summary>
    Private Sub CalcDegrees()
        Dim Degrees As String, Whole As String, Numerator As String, Denominator As String
        Dim SlashPos As Integer = txtValueIn.Text.IndexOf("/")
        Dim BlankPos As Integer = txtValueIn.Text.IndexOf(" ")
        If SlashPos > 0 Then
            ' shown above:  if the "/" operator is found and not in first position then
            ' check for decimal place (.).  If not found then at operator is found and Numerator is treated
            ' as a whole number integer.
            If BlankPos > 0 And BlankPos < SlashPos Then
                ' this fraction is preceded with a whole number
                Whole = txtValueIn.Text.Remove(BlankPos, txtValueIn.Text.Length - BlankPos)
                Denominator = txtValueIn.Text.Remove(0, BlankPos + 1)
                SlashPos = Denominator.IndexOf("/")
                Numerator = Denominator.Remove(SlashPos, Denominator.Length - SlashPos)
                Denominator = Denominator.Remove(0, SlashPos + 1)
                ' "1 1/2" gives 1.5, shown as 540°.
                Degrees = CDbl(Whole) + Val(Numerator) / Val(Denominator)
                txtResults.Text = CDbl(Degrees) * 360 & "°"
                EnableCopy()
                Ok2Clear = True
                Exit Sub
            Else
                ' this is a pure fraction, a whole number is not input
                Numerator = txtValueIn.Text.Remove(SlashPos, txtValueIn.Text.Length - SlashPos)
                Denominator = txtValueIn.Text.Remove(0, SlashPos + 1)
                If Numerator.Length > 0 And Denominator.Length > 0 Then
                    Degrees = Val(Numerator) / Val(Denominator)
                    txtResults.Text = CDbl(Degrees) * 360 & "°"
                    EnableCopy()
                    Ok2Clear = True
                Else
                    ' no numerator is input
                    txtResults.Text = ""
                    ErrorProvider1.SetError(txtValueIn, "Check Entry Format")
                End If
                Exit Sub
            End If
        ElseIf SlashPos = 0 Then
            ' this prevents errors with text in the Val function by not allowing
            ' entry to start with a "/"
            txtResults.Text = ""
            ErrorProvider1.SetError(txtValueIn, "Check Entry Format")
            Ok2Clear = True
            Exit Sub
        Else
            ' converts a decimal entry to degrees
            txtResults.Text = Val(txtValueIn.Text) * 360 & "°"
            EnableCopy()
            Ok2Clear = True
            pnlMain.Refresh()
        End If
    End Sub

#End Region

#Region " Check Copy and Paste "

    Private Sub EnableCopy()
        btnCopy.Enabled = True
        btnCopy.ImageIndex = 0
    End Sub

    Private Sub DisableCopy()
        btnCopy.Enabled = False
        btnCopy.ImageIndex = 1
    End Sub

    Private Sub EnablePaste()
        btnPaste.Enabled = True
        btnPaste.ImageIndex = 2
    End Sub

    Private Sub DisablePaste()
        btnPaste.Enabled = False
        btnPaste.ImageIndex = 3
    End Sub

    Private Sub CheckClipboard()
        Dim MyObject As IDataObject
        Dim MyString As String

        MyObject = Clipboard.GetDataObject
        ' Paste is enabled only for clipboard text that IsNumeric accepts.
        If MyObject.GetDataPresent(DataFormats.Text) Then
            MyString = MyObject.GetData(DataFormats.Text).ToString
            If IsNumeric(MyString) Then
                EnablePaste()
            Else
                DisablePaste()
            End If
        Else
            DisablePaste()
        End If
    End Sub

    ''' <summary>
    ''' Rechecks the clipboard each time the form regains focus, since another program may have
    ''' changed it.
    ''' </summary>
    Private Sub Dec2Frac_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        CheckClipboard()
        Me.TopMost = True
    End Sub

#End Region

#Region "Handle Radio Buttons"

    Private Sub RadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles rbApproximate.Click, rbExact.Click, lblApproximate.Click, lblExact.Click
        If sender Is rbApproximate Or sender Is lblApproximate Then
            ' Switches only from the hover image 1, so clicks on an already selected option or on
            ' the greyed image 4 do nothing.
            If rbApproximate.ImageIndex = 1 Then
                rbApproximate.ImageIndex = 2
                rbExact.ImageIndex = 0
            End If
        ElseIf sender Is rbExact Or sender Is lblExact Then
            If rbExact.ImageIndex = 1 Then
                rbExact.ImageIndex = 2
                rbApproximate.ImageIndex = 0
            End If
        End If
        txtResults.Clear()
        DisableCopy()
        Ok2Clear = False
    End Sub

    Private Sub RadioButton_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbApproximate.MouseEnter, rbExact.MouseEnter, lblApproximate.MouseEnter, lblExact.MouseEnter
        If sender Is rbApproximate Or sender Is lblApproximate Then
            If rbApproximate.ImageIndex = 0 Then
                rbApproximate.ImageIndex = 1
            End If
            If rbApproximate.ImageIndex <> 4 Then
                lblApproximate.ForeColor = Color.Black
            End If
        ElseIf sender Is rbExact Or sender Is lblExact Then
            If rbExact.ImageIndex = 0 Then
                rbExact.ImageIndex = 1
            End If
            If rbExact.ImageIndex <> 4 Then
                lblExact.ForeColor = Color.Black
            End If
        End If
    End Sub

    Private Sub RadioButton_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbApproximate.MouseLeave, rbExact.MouseLeave, lblApproximate.MouseLeave, lblExact.MouseLeave
        If sender Is rbApproximate Or sender Is lblApproximate Then
            If rbApproximate.ImageIndex = 1 Then
                rbApproximate.ImageIndex = 0
            End If
            If rbApproximate.ImageIndex <> 4 Then
                lblApproximate.ForeColor = Color.SteelBlue
            End If
        ElseIf sender Is rbExact Or sender Is lblExact Then
            If rbExact.ImageIndex = 1 Then
                rbExact.ImageIndex = 0
            End If
            If rbExact.ImageIndex <> 4 Then
                lblExact.ForeColor = Color.SteelBlue
            End If
        End If
        pnlMain.Invalidate()
    End Sub

#End Region

    Private Sub txtValueIn_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValueIn.TextChanged
        txtResults.Clear()
        ErrorProvider1.SetError(txtValueIn, "")
        DisableCopy()
        Ok2Clear = False
    End Sub

#Region "Fixed Denominator Calculations"

    ''' <summary>
    ''' Rounds x to the chosen denominator, then reduces: 0.375 at 1/16 rounds to 6/16 and halves to
    ''' 3 / 8. Math.Round rounds halves to even, so 0.03125 at 1/16 gives 0 / 16.
    ''' </summary>
    Private Function FixedDec2Frac(ByVal x As Double) As String
        Select Case lstFixedDenominator.SelectedItem
            Case "   1/16"
                Denominator = 16
            Case "   1/32"
                Denominator = 32
            Case "   1/64"
                Denominator = 64
            Case "   1/128"
                Denominator = 128
            Case "   1/60"
                Denominator = 60
        End Select
        ' Halves while the rounded numerator is even and not zero; the list denominators are 16 to
        ' 128 and 60, so halving stops at an odd numerator (60 stops at 15). A value that rounds
        ' to zero keeps the full denominator.
        Do While Math.Round(x * Denominator) Mod 2 = 0 And Math.Round(x * Denominator) <> 0
            Denominator /= 2
        Loop
        Dim Numerator As Double
        Numerator = Math.Round(x * Denominator)
        Return (Numerator.ToString & " / " & Denominator.ToString)
    End Function

    Private Sub lstFixedDenominator_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFixedDenominator.SelectedIndexChanged
        txtResults.Clear()
        DisableCopy()
        Ok2Clear = False
    End Sub

    Private Sub lstFixedDenominator_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFixedDenominator.MouseWheel
        If e.Delta > 0 Then
            ' Wraps around at either end, with wheel up moving to the next item.
            If sender.SelectedIndex = sender.Items.Count - 1 Then
                sender.SelectedIndex = 0
            Else
                sender.SelectedIndex = sender.SelectedIndex + 1
            End If
        ElseIf e.Delta < 0 Then
            If sender.SelectedIndex = 0 Then
                sender.SelectedIndex = sender.Items.Count - 1
            Else
                sender.SelectedIndex = sender.SelectedIndex - 1
            End If
        End If
    End Sub

    Private Sub lstFixedDenominator_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFixedDenominator.MouseEnter
        ' Focus follows the pointer so the list gets wheel input; leaving gives focus back to the
        ' input box.
        Me.ActiveControl = sender
    End Sub

    Private Sub lstFixedDenominator_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFixedDenominator.MouseLeave
        Me.ActiveControl = txtValueIn
    End Sub

#Region "Handle Denominator Radio Buttons"

    Private Sub rbVariable_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFixed.MouseEnter, rbVariable.MouseEnter, lblFixed.MouseEnter, lblVariable.MouseEnter
        If sender Is rbVariable Or sender Is lblVariable Then
            If rbVariable.ImageIndex = 0 Then
                rbVariable.ImageIndex = 1
            End If
            lblVariable.ForeColor = Color.Black
        ElseIf sender Is rbFixed Or sender Is lblFixed Then
            If rbFixed.ImageIndex = 0 Then
                rbFixed.ImageIndex = 1
            End If
            lblFixed.ForeColor = Color.Black
        End If
    End Sub

    Private Sub rbVariable_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFixed.MouseLeave, rbVariable.MouseLeave, lblFixed.MouseLeave, lblVariable.MouseLeave
        If sender Is rbVariable Or sender Is lblVariable Then
            If rbVariable.ImageIndex = 1 Then
                rbVariable.ImageIndex = 0
            End If
            lblVariable.ForeColor = Color.SteelBlue
        ElseIf sender Is rbFixed Or sender Is lblFixed Then
            If rbFixed.ImageIndex = 1 Then
                rbFixed.ImageIndex = 0
            End If
            lblFixed.ForeColor = Color.SteelBlue
        End If
        pnlMain.Invalidate()
    End Sub

    Private Sub rbVariable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles rbVariable.Click, rbFixed.Click, lblVariable.Click, lblFixed.Click
        If sender Is rbVariable Or sender Is lblVariable Then
            rbVariable.ImageIndex = 2
            rbFixed.ImageIndex = 0
            lstFixedDenominator.BackColor = Color.FromArgb(217, 226, 233)
            lstFixedDenominator.Enabled = False
            lblApproximate.ForeColor = Color.SteelBlue
            lblExact.ForeColor = Color.SteelBlue
            ' Returning to varying denominators always restores approximate as the selected
            ' option.
            rbApproximate.ImageIndex = 2
            rbExact.ImageIndex = 0
        ElseIf sender Is rbFixed Or sender Is lblFixed Then
            rbFixed.ImageIndex = 2
            rbVariable.ImageIndex = 0
            lstFixedDenominator.BackColor = Color.White
            lstFixedDenominator.Enabled = True
            Me.ActiveControl = lstFixedDenominator
            lblApproximate.ForeColor = Color.Gray
            lblExact.ForeColor = Color.Gray
            ' Image 4 greys both options, and RadioButton_Click ignores them until variable mode
            ' is picked again.
            rbApproximate.ImageIndex = 4
            rbExact.ImageIndex = 4
        End If
        txtResults.Text = ""
        DisableCopy()
        Ok2Clear = False
    End Sub

#End Region

    Private Sub Dec2Frac_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Unless pinned, the form minimizes whenever another window takes focus.
        If btnOnTop.Pushed Then
            Me.TopMost = True
        Else
            Me.TopMost = False
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub

#End Region

#End Region

End Class
