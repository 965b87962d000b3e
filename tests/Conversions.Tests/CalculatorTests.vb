Imports Conversions

''' <summary>
''' Tests of the PI calculator, the custom trackbar and the Dec2Frac decimal/fraction calculator,
''' each driven through its controls.
''' </summary>
Public Class CalculatorTests

    Private Shared Function OpenDec2Frac() As Dec2Frac
        ' A fresh trial state is set up before every Dec2Frac is created; DoEvents after Show lets
        ' the form finish loading before the test starts typing.
        Ui.FreshTrial()
        Dim calculator As New Dec2Frac
        calculator.Show()
        Application.DoEvents()
        Return calculator
    End Function

    Private Shared Function Enter(ByVal calculator As Dec2Frac, ByVal value As String) As String
        ' The calculation is triggered by pressing Enter (ChrW(13)) on the form, not by the text
        ' change, so the result box is read only after the key press.
        calculator.txtValueIn.Text = value
        Ui.Press(calculator, ChrW(13))
        Return calculator.txtResults.Text
    End Function

    Private Shared Sub Choose(ByVal choice As Label)
        ' A real pointer enters a label before clicking it, so the two events are raised in that
        ' order.
        Ui.Raise(choice, "OnMouseEnter", EventArgs.Empty)
        Ui.Raise(choice, "OnClick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub PiDigitsAreExactTruncatedDecimals()
        Ui.Run(Sub()
                   Dim calculator As New PI
                   ' PiDigits(n) returns n decimals that are truncated, not rounded; with 0
                   ' decimals there is no point at all.
                   Assert.Equal("3", calculator.PiDigits(0))
                   Assert.Equal("3.1", calculator.PiDigits(1))
                   Assert.Equal("3.14159265358979323846264338327950288419716939937510", calculator.PiDigits(50))
               End Sub)
    End Sub

    <Fact>
    Public Sub PiTrackbarDragSetsDigitsAndCopyTakesThem()
        Ui.Run(Sub()
                   Ui.StartMain().CmnuPICalc.PerformClick()
                   Dim calculator As PI = Application.OpenForms.OfType(Of PI)().Single()
                   Dim knob As PictureBox = calculator.trkDecimals.picButton
                   ' The mouse coordinates are relative to the knob: the press is at its centre
                   ' and the move is 100 pixels further right, which drags the knob.
                   Ui.Raise(knob, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, knob.Width \ 2, 5, 0))
                   Ui.Raise(knob, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, knob.Width \ 2 + 100, 5, 0))
                   Ui.Raise(knob, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, knob.Width \ 2 + 100, 5, 0))
                   Dim dragged As Integer = calculator.trkDecimals.value
                   ' The value reached depends on how wide the track is, so only a range is
                   ' checked; the text box must then hold exactly that many digits.
                   Assert.InRange(dragged, 1, 254)
                   Assert.Equal(calculator.PiDigits(dragged), calculator.txtPI.Text)
                   ' Once the button is up, moving over the knob no longer drags it.
                   Ui.Raise(knob, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, knob.Width, 5, 0))
                   Assert.Equal(dragged, calculator.trkDecimals.value)

                   Ui.ClickToolbar(calculator.Toolbar1, calculator.btnCopy)
                   Assert.Equal(calculator.txtPI.Text, Clipboard.GetText())
               End Sub)
    End Sub

    <Fact>
    Public Sub TrackbarWithAMinimumFollowsClickAndDrag()
        Ui.Run(Sub()
                   Dim bar As New myTrackBar With {.Min = 100}
                   ' travel is the distance the knob can move: the track width minus the knob
                   ' width.
                   Dim travel As Integer = bar.pnlTrack.Width - bar.picButton.Width
                   Ui.Raise(bar.pnlTrack, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, travel \ 2, 5, 0))
                   ' The value is mapped linearly from Min to 255 across travel; with a travel of
                   ' 200, a click at 100 gives 100 + 100 * 155 / 200 = 177.5, which CInt rounds to
                   ' 178.
                   Assert.Equal(CInt(100 + (travel \ 2) * 155 / travel), bar.value)
                   Ui.Raise(bar.pnlTrack, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, travel, 5, 0))
                   ' A move to the end of travel gives the top value, 255.
                   Assert.Equal(255, bar.value)
               End Sub)
    End Sub

    <Fact>
    Public Sub DecimalsBecomeFractionsApproximateOrExact()
        Ui.Run(Sub()
                   Dim calculator As Dec2Frac = OpenDec2Frac()
                   ' In the default approximate mode, a whole part is followed by two spaces, and
                   ' .333 is approximated to 1 / 3.
                   Assert.Equal("3 / 8", Enter(calculator, "0.375"))
                   Assert.Equal("2  3 / 8", Enter(calculator, "2.375"))
                   Assert.Equal("1 / 3", Enter(calculator, ".333"))
                   Choose(calculator.rbExact)
                   ' Exact mode keeps every entered digit, so .333 becomes 333 / 1000.
                   Assert.Equal("3 / 8", Enter(calculator, "0.375"))
                   Assert.Equal("333 / 1000", Enter(calculator, ".333"))
               End Sub)
    End Sub

    <Fact>
    Public Sub FixedDenominatorsAndDegreesRoundAsFixedDec2FracSays()
        Ui.Run(Sub()
                   Dim calculator As Dec2Frac = OpenDec2Frac()
                   ' Fixed mode enables the denominator list; with the default choice, 0.1 comes
                   ' out as 1 / 8.
                   Choose(calculator.rbFixed)
                   Assert.True(calculator.lstFixedDenominator.Enabled)
                   Assert.Equal("1 / 8", Enter(calculator, "0.1"))
                   calculator.lstFixedDenominator.SelectedItem = "   1/60"
                   ' With 60 as the denominator, 0.25 gives 15 sixtieths, and 0.1, which is 6
                   ' sixtieths, is reported as 3 / 30.
                   Assert.Equal("15 / 60", Enter(calculator, "0.25"))
                   Assert.Equal("3 / 30", Enter(calculator, "0.1"))
                   calculator.lstFixedDenominator.SelectedItem = "   360°"
                   ' The 360° choice reports degrees, so 1/4 gives 90°; the trailing space in "3/4
                   ' " is accepted.
                   Assert.Equal("90°", Enter(calculator, "1/4"))
                   Assert.Equal("270°", Enter(calculator, "3/4 "))
               End Sub)
    End Sub

    <Fact>
    Public Sub FractionsBecomeDecimalsAndBadFormatIsFlagged()
        Ui.Run(Sub()
                   Dim calculator As Dec2Frac = OpenDec2Frac()
                   ' Fraction input gives a decimal, and "3 1/4" is read as a mixed number;
                   ' comparing as Double ignores how the result is formatted.
                   Assert.Equal(3.25, CDbl(Enter(calculator, "3 1/4")))
                   Assert.Equal(0.75, CDbl(Enter(calculator, "3/4")))
                   Assert.Equal(0.75, CDbl(Enter(calculator, "3/4 ")))
                   ' With no numerator there is no result, and the ErrorProvider flags the input
                   ' box instead.
                   Assert.Equal("", Enter(calculator, "/4"))
                   Assert.Equal("Check Entry Format", calculator.ErrorProvider1.GetError(calculator.txtValueIn))
                   ' Pressing Enter again while the error shows empties the input box.
                   Ui.Press(calculator, ChrW(13))
                   Assert.Equal("", calculator.txtValueIn.Text)
                   ' Press returns True when the key was suppressed, so a letter is refused.
                   Assert.True(Ui.Press(calculator.txtValueIn, "x"c))
               End Sub)
    End Sub

    <Fact>
    Public Sub Dec2FracClearCopyPasteAndKeepVisible()
        Ui.Run(Sub()
                   Dim calculator As Dec2Frac = OpenDec2Frac()
                   Enter(calculator, "0.5")
                   Assert.True(calculator.btnCopy.Enabled)
                   Ui.ClickToolbar(calculator.Toolbar1, calculator.btnCopy)
                   Assert.Equal("1 / 2", Clipboard.GetText())
                   ' Paste stays disabled because the clipboard now holds "1 / 2", which is not a
                   ' plain number.
                   Assert.False(calculator.btnPaste.Enabled)
                   calculator.btnClearCalc.PerformClick()
                   Assert.Equal("", calculator.txtValueIn.Text & calculator.txtResults.Text)
                   Assert.False(calculator.btnCopy.Enabled)

                   Clipboard.SetText("0.25")
                   ' Raising Activated makes the form look at the clipboard again, which enables
                   ' Paste for the numeric "0.25".
                   Ui.Raise(calculator, "OnActivated", EventArgs.Empty)
                   Ui.ClickToolbar(calculator.Toolbar1, calculator.btnPaste)
                   Assert.Equal("0.25", calculator.txtValueIn.Text)

                   ' The on-top button toggles: the first click pushes it and sets TopMost, and
                   ' the second click releases it.
                   Ui.ClickToolbar(calculator.Toolbar1, calculator.btnOnTop)
                   Assert.True(calculator.btnOnTop.Pushed)
                   Assert.True(calculator.TopMost)
                   Ui.ClickToolbar(calculator.Toolbar1, calculator.btnOnTop)
                   Assert.False(calculator.btnOnTop.Pushed)
               End Sub)
    End Sub

End Class
