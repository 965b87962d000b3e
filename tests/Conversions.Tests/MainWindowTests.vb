Imports Conversions

''' <summary>
''' Tests of the main converter window, covering the trial file, category loading, calculation,
''' keys, clipboard, sorting, layout, printing and the launching of other calculators.
''' </summary>
Public Class MainWindowTests

    Private Shared Function TrialFile() As String
        ' The trial state is kept in winsetdc.ini under the folder named by SystemRoot, so the
        ' tests read and write that file directly.
        Return Path.Combine(Environment.GetEnvironmentVariable("SystemRoot"), "winsetdc.ini")
    End Function

    <Fact>
    Public Sub FreshStartWritesTodaysCodeAndOpensOnVolume()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.StartMain()
                   ' On a fresh start the file holds today's yyMMdd taken as a number, times 60,
                   ' plus 14; Val reads both sides as numbers, so the file's exact text formatting
                   ' does not matter.
                   Assert.Equal(Val(Now.ToString("yyMMdd")) * 60 + 14, Val(File.ReadAllText(TrialFile())))
                   Assert.False(Form1.Time2Register)
                   Assert.Equal("Volume Category", main.lblConversionCategory.Text)
                   ' Volume is the opening category, and both lists hold its 52 units.
                   Assert.Equal(52, main.lbUnitsIn.Items.Count)
                   Assert.Equal(52, main.lbUnitsOut.Items.Count)
               End Sub)
    End Sub

    ''' <summary>An old date code, of this decade or of 2000-2009 (its zero dropped by Val), ends the trial.</summary>
    <Theory>
    <InlineData(30)>
    <InlineData(6000)>
    Public Sub ExpiredTrialOpensAboutOnRegisterPanel(ByVal daysAgo As Integer)
        Ui.Run(Sub()
                   Dim folder As String = Ui.FreshTrial()
                   ' The code is written exactly as on a fresh start but for a past date, 30 days
                   ' back or 6000 days back (more than sixteen years).
                   File.WriteAllText(TrialFile(), CStr(Val(Now.AddDays(-daysAgo).ToString("yyMMdd")) * 60 + 14))
                   Dim onRegister As Boolean, closeAll As Boolean
                   ' The handler has to exist before the form is shown, because showing an expired
                   ' main window opens About; the values are captured inside the handler because
                   ' the dialog is closed before the assertions run.
                   Ui.OnDialog(Of About)(Sub(about)
                                             onRegister = about.pnlRegister.Parent.Controls.GetChildIndex(about.pnlRegister) = 0
                                             closeAll = Form1.CloseAll
                                             ' Closing with CloseAll set ends the process, so the test clears it first.
                                             Form1.CloseAll = False
                                             about.Close()
                                         End Sub)
                   ' A new Form1 is created here, instead of calling Ui.StartMain, so the
                   ' back-dated file is what the window reads when shown.
                   Dim main As New Form1
                   main.Show()
                   Assert.True(Form1.Time2Register)
                   Assert.True(onRegister)
                   Assert.True(closeAll)
               End Sub)
    End Sub

    <Fact>
    Public Sub CategoryButtonsFillListsCaptionAndStatus()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.StartMain()
                   ' The sets keep only distinct texts, so the final counts show whether any two
                   ' buttons share a caption or a status message.
                   Dim captions As New HashSet(Of String), statuses As New HashSet(Of String)
                   For Each category As FlatButton In main.grpConversionCategories.Controls.OfType(Of FlatButton)()
                       category.PerformClick()
                       ' Every category must load at least two units, with the same number in both
                       ' lists; the button's name is the failure message.
                       Assert.True(main.lbUnitsIn.Items.Count > 1, category.Name)
                       Assert.Equal(main.lbUnitsIn.Items.Count, main.lbUnitsOut.Items.Count)
                       Assert.EndsWith(" Category", main.lblConversionCategory.Text)
                       captions.Add(main.lblConversionCategory.Text)
                       ' The status-bar text for a category is set on mouse entry, not on click.
                       Ui.Raise(category, "OnMouseEnter", EventArgs.Empty)
                       statuses.Add(main.StatusProgram.Text)
                   Next
                   Assert.Equal(29, captions.Count)
                   Assert.Equal(29, statuses.Count)
               End Sub)
    End Sub

    Private Shared Function Solid(ByVal colour As Color) As Bitmap
        ' A 1×1 bitmap of a single colour lets the shown image be checked by reading just one
        ' pixel back.
        Dim image As New Bitmap(1, 1)
        image.SetPixel(0, 0, colour)
        Return image
    End Function

    ''' <summary>A category button shows its newest image, softened, and a button's DialogResult
    ''' closes a modal dialog with that result.</summary>
    <Fact>
    Public Sub FlatButtonShowsItsNewImageAndGivesADialogItsResult()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.StartMain()
                   Dim category As FlatButton = CType(Ui.Field(main, "_btnVolume"), FlatButton)
                   category.Image = Solid(Color.Red)
                   category.Image = Solid(Color.Blue)
                   ' Blue was assigned, yet red and green read 76 instead of 0 while blue stays
                   ' 255, so the picture box holds a lightened copy of the newest image, not the
                   ' red one.
                   Assert.Equal(Color.FromArgb(76, 76, 255).ToArgb(), CType(category.picture.Image, Bitmap).GetPixel(0, 0).ToArgb())
                   category.Image = Nothing
                   Assert.Null(category.picture.Image)

                   Dim dialog As New Form
                   ' A bare form with one FlatButton whose DialogResult is OK shows that the
                   ' button alone ends the modal dialog.
                   Dim okay As New FlatButton With {.DialogResult = DialogResult.OK}
                   dialog.Controls.Add(okay)
                   Ui.OnDialog(Of Form)(Sub(shown)
                                            okay.PerformClick()
                                            ' If the click did not set a result, the form is
                                            ' closed anyway, so ShowDialog returns and the
                                            ' assertion fails instead of hanging.
                                            If shown.DialogResult = DialogResult.None Then shown.Close()
                                        End Sub, main)
                   Assert.Equal(DialogResult.OK, dialog.ShowDialog())
               End Sub)
    End Sub

    <Fact>
    Public Sub EnterCalculatesThenClearsAndEditsClearTheResult()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.StartMain()
                   ' 2 litres gives 2000 millilitres; the labels repeat the chosen unit names.
                   Ui.Calculate(main, "litre (L)", "millilitre (mL)", "2")
                   Assert.Equal(2000, CDbl(main.tbResults.Text))
                   Assert.True(main.btnCopy.Enabled)
                   Assert.Equal("litre (L)", main.lblInput.Text)
                   Assert.Equal("millilitre (mL)", main.lblResult.Text)
                   ' Pressing Enter while a result is showing clears both boxes instead of
                   ' recalculating.
                   Ui.Press(main, ChrW(13))
                   Assert.Equal("", main.tbQtyIn.Text)
                   Assert.Equal("", main.tbResults.Text)

                   Ui.Calculate(main, "litre (L)", "millilitre (mL)", "3")
                   ' Changing the output unit clears the stale result and disables Copy; clicking
                   ' the equals button then computes 3 L as 300 cL.
                   main.lbUnitsOut.SelectedItem = "centilitre (cL)"
                   Assert.Equal("", main.tbResults.Text)
                   Assert.False(main.btnCopy.Enabled)
                   Ui.LeftClick(main.btnEqual)
                   Assert.Equal(300, CDbl(main.tbResults.Text))
                   ' Editing the quantity also clears the result.
                   main.tbQtyIn.Text = "4"
                   Assert.Equal("", main.tbResults.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub QuantityBoxTakesDigitsAndOneDotAndOneMinus()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.StartMain()
                   ' Press returns False when the key goes through and True when it is suppressed:
                   ' digits pass and letters are refused.
                   Assert.False(Ui.Press(main.tbQtyIn, "7"c))
                   Assert.True(Ui.Press(main.tbQtyIn, "a"c))
                   main.tbQtyIn.Text = "-1.5"
                   ' With "-1.5" already in the box, a second dot and a second minus are both
                   ' refused.
                   Assert.True(Ui.Press(main.tbQtyIn, "."c))
                   Assert.True(Ui.Press(main.tbQtyIn, "-"c))
               End Sub)
    End Sub

    <Fact>
    Public Sub SortItemsTogglesSortedAndListOrder()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.StartMain()
                   Assert.True(main.lbUnitsIn.Sorted)
                   ' The sorted list begins with acre-foot; turning sorting off shows both lists
                   ' in their loaded order, which begins with teralitre, and the toolbar button
                   ' follows the menu.
                   Assert.Equal("acre-foot", main.lbUnitsIn.Items(0))
                   main.CmnuSort.PerformClick()
                   Assert.False(main.lbUnitsIn.Sorted)
                   Assert.False(main.btnSort.Pushed)
                   Assert.Equal("teralitre (TL)", main.lbUnitsIn.Items(0))
                   Assert.Equal("teralitre (TL)", main.lbUnitsOut.Items(0))
                   main.CmnuSort.PerformClick()
                   Assert.True(main.lbUnitsOut.Sorted)
                   Assert.True(main.btnSort.Pushed)
               End Sub)
    End Sub

    <Fact>
    Public Sub CopyThenPasteOnlyForNumericClipboardText()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.StartMain()
                   Ui.Calculate(main, "litre (L)", "millilitre (mL)", "1.5")
                   ' Copy takes the selected text of the active box, so the result box is made
                   ' active and fully selected first.
                   main.ActiveControl = main.tbResults
                   main.tbResults.SelectAll()
                   Ui.ClickToolbar(main.DotNetToolbar1, main.btnCopy)
                   Assert.Equal("1500", Clipboard.GetText())
                   ' Paste becomes enabled because the copied text, "1500", is numeric.
                   Assert.True(main.btnPaste.Enabled)
                   main.ActiveControl = main.tbQtyIn
                   main.tbQtyIn.Clear()
                   Ui.ClickToolbar(main.DotNetToolbar1, main.btnPaste)
                   Assert.Equal("1500", main.tbQtyIn.Text)

                   Clipboard.SetText("abc")
                   ' Activated makes the window look at the clipboard again; non-numeric text
                   ' disables both the Paste button and the Paste menu item.
                   Ui.Raise(main, "OnActivated", EventArgs.Empty)
                   Assert.False(main.btnPaste.Enabled)
                   Assert.False(main.CmnuPaste.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClearCalculatorAndCtrlDelEmptyBothBoxes()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.StartMain()
                   Ui.Calculate(main, "litre (L)", "millilitre (mL)", "1")
                   ' The menu item and Ctrl+Del each empty both the quantity box and the result
                   ' box.
                   main.CmnuClearCalc.PerformClick()
                   Assert.Equal("", main.tbQtyIn.Text & main.tbResults.Text)
                   Ui.Calculate(main, "litre (L)", "millilitre (mL)", "1")
                   Ui.KeyDown(main, Keys.Control Or Keys.Delete)
                   Assert.Equal("", main.tbQtyIn.Text & main.tbResults.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ResizingKeepsListsInProportionInWholeRows()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.StartMain()
                   ' At 700×650 the input list is 308 pixels high and 335 wide; the output list
                   ' has the same size and sits 8 pixels to its right.
                   main.Size = New Size(700, 650)
                   Assert.Equal(308, main.lbUnitsIn.Height)
                   Assert.Equal(286 + 49, main.lbUnitsIn.Width)
                   Assert.Equal(main.lbUnitsIn.Size, main.lbUnitsOut.Size)
                   Assert.Equal(main.lbUnitsIn.Right + 8, main.lbUnitsOut.Left)
               End Sub)
    End Sub

    <Fact>
    Public Sub AlwaysKeepVisibleTogglesTopMostAndButton()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.StartMain()
                   ' Each click of the menu item flips TopMost and the toolbar button together.
                   main.CmnuOnTop.PerformClick()
                   Assert.True(main.TopMost)
                   Assert.True(main.btnOnTop.Pushed)
                   main.CmnuOnTop.PerformClick()
                   Assert.False(main.TopMost)
                   Assert.False(main.btnOnTop.Pushed)
               End Sub)
    End Sub

    ''' <summary>The Print case builds the text and formula; PrintPage lays it out on one page.</summary>
    <Theory>
    <InlineData("btnTemperature", "degree Celsius (ºC)", "degree Fahrenheit (ºF)", "100", "212", "100 * 9 / 5 + 32")>
    <InlineData("btnDensity", "pound per cubic inch (lb/in³)", "pound per cubic foot (lb/ft³)", "2", "3456", "2 * (1728 / 1)")>
    Public Sub PrintShowsResultAndTheFormulaThatGaveIt(ByVal category As String, ByVal unitIn As String, ByVal unitOut As String, ByVal qty As String, ByVal result As String, ByVal formula As String)
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.StartMain()
                   ' The theory data already begins with "btn", so only the underscore is added to
                   ' form the field name.
                   CType(Ui.Field(main, "_" & category), FlatButton).PerformClick()
                   Ui.Calculate(main, unitIn, unitOut, qty)
                   ' Printing shows a dialog first; the handler closes it, and the text built for
                   ' printing is then read from the private textToPrint field.
                   Ui.OnDialog(Of Form)(Sub(dialog) dialog.Close(), main)
                   main.CmnuPrint.PerformClick()
                   Dim printed As String = CStr(Ui.Field(main, "textToPrint"))
                   ' The formula is shown exactly as it is evaluated: 100 * 9 / 5 + 32 = 212, and
                   ' 2 * (1728 / 1) = 3456.
                   Assert.Contains(qty & " " & unitIn & " = " & result & " " & unitOut, printed)
                   Assert.Contains("Using the following formula:" & vbNewLine & formula & vbNewLine, printed)

                   ' PreviewPrintController renders the pages into memory without a printer, so
                   ' the number of pages can be counted; it must be exactly one.
                   Dim preview As New System.Drawing.Printing.PreviewPrintController
                   main.PrintDocument1.PrintController = preview
                   main.PrintDocument1.Print()
                   Assert.Single(preview.GetPreviewPageInfo())
               End Sub)
    End Sub

    ''' <summary>Mono names a program that a script started by its path (/usr/bin/xcalc).</summary>
    Private Shared Function IsXcalc(ByVal candidate As Process) As Boolean
        Try
            ' GetFileName keeps only the last part of the process name, so a name given as a full
            ' path still matches.
            Return Path.GetFileName(candidate.ProcessName) = "xcalc"
        Catch ex As InvalidOperationException ' it has ended meanwhile
            Return False
        End Try
    End Function

    <Fact>
    Public Sub CalculatorsAndHelpTopicsOpenFromTheMenus()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.StartMain()
                   ' xcalcs returns the IDs of the running xcalc processes; the list taken before
                   ' the clicks keeps any earlier xcalc out of the count.
                   Dim xcalcs As Func(Of Integer()) = Function() Process.GetProcesses().Where(AddressOf IsXcalc).Select(Function(p) p.Id).ToArray()
                   Dim before As Integer() = xcalcs()
                   ' The Windows calculator item starts an external program, while the PI and
                   ' Dec2Frac items open forms, each of which must be open exactly once.
                   main.CmnuWinCalc.PerformClick()
                   main.CmnuPICalc.PerformClick()
                   main.CmnuMDec2Frac.PerformClick()
                   main.CmnuHelp.PerformClick()
                   main.CmnuSIPrefixes.PerformClick()
                   main.CmnuMEquivalents.PerformClick()
                   Assert.Single(Application.OpenForms.OfType(Of PI)())
                   Assert.Single(Application.OpenForms.OfType(Of Dec2Frac)())
                   ' The project's stubs/bin/calc.exe, on the PATH that tests/run.sh sets, hands on to xcalc.
                   Dim started As Integer() = {}
                   Dim deadline As Date = Now.AddSeconds(10)
                   ' The external program starts on its own schedule, so the loop checks every 100
                   ' ms, for up to ten seconds, for a new xcalc ID.
                   While started.Length = 0 AndAlso Now < deadline
                       Threading.Thread.Sleep(100)
                       started = xcalcs().Except(before).ToArray()
                   End While
                   Assert.Single(started)
                   ' The new xcalc is killed so that it does not outlive the test.
                   Process.GetProcessById(started(0)).Kill()
               End Sub)
    End Sub

End Class
