' Converts a quantity between units of area, capacitance or charge, and switches the form to
' another conversion category when a category button is clicked. Each Convert routine looks up the
' selected input and output unit names in lbUnitsIn and lbUnitsOut, turns each into a factor in
' one base unit (square metres, farads or coulombs, each with factor 1), and stores InFactor /
' OutFactor * Qty in Results. Qty must be set before a Convert routine runs. Each click handler
' records bounds around the clicked button, invalidates the category group, sets ConversionType
' and the category label, and then calls SetupUnits.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim Convert As String
    ''' <summary>
    ''' Each Convert routine overwrites this, so it holds only the most recent conversion.
    ''' </summary>
    Private Results As Double
    ''' <summary>
    ''' Holds the bounds recorded by the most recently clicked category button.
    ''' </summary>
    Dim rect As Rectangle

    ''' <summary>
    ''' The input unit's area in square metres is divided by the output unit's area in square
    ''' metres. For example, 2 acres to hectares gives 4046.8564224 / 10000 * 2 = 0.80937128448.
    ''' </summary>
    Private Sub ConvertArea()
        ' The selected item is compared against each label exactly. If nothing matches, for
        ' example because no item is selected, InFactor keeps whatever value an earlier conversion
        ' left in it.
        Select Case lbUnitsIn.SelectedItem
            Case "acre"
                InFactor = 4046.8564223999997
            Case "are (A)"
                InFactor = 100
            Case "barn (barn)"
                InFactor = 0.0000000000000000000000000001
            Case "circular inch (cir in)"
                ' A circular inch is the area of a circle one inch across. That is pi/4 times
                ' 0.0254², and 0.00064516 / 4 gives the 0.00016129 used here.
                InFactor = 0.00016129 * PI()
            Case "circular mil (cir mil)"
                InFactor = 0.0000000005067075
            Case "fermi"
                InFactor = 1.0E-26
            ' A hectare and a square hectometer are the same area, so both labels share one case.
            Case "hectare (ha)", "square hectometer (hm²)"
                InFactor = 10000
            Case "square centimeter (cm²)"
                InFactor = 0.0001
            Case "square chain (ch²)"
                InFactor = 404.6856422
            Case "square decimeter (dm²)"
                InFactor = 0.01
            Case "square dekameter (dam²)"
                InFactor = 100
            Case "square fathom (fath²)"
                InFactor = 3.3445094399999995
            Case "square foot (ft²)"
                InFactor = 0.09290303999999999
            Case "square furlong (fur²)"
                InFactor = 40468.564223999994
            Case "square inch (in²)"
                InFactor = 0.00064516
            Case "square kilometer (km²)"
                InFactor = 1000000
            Case "square league"
                InFactor = 23309893
            Case "square nanometer (nm²)"
                InFactor = 0.000000000000000001
            Case "square meter (m²)"
                InFactor = 1
            Case "square micrometer (µm²)"
                InFactor = 0.000000000001
            Case "square mil (mil²)"
                InFactor = 0.00000000064516
            Case "square mile (mi²)"
                InFactor = 2589988.1103359996
            Case "square millimeter (mm²)"
                InFactor = 0.000001
            Case "square parsec (pc²)"
                InFactor = 9.521725090705982E+32
            ' Rod, perch and pole name one area, 25.29285264 m², so they share a case.
            Case "square rod (rd²)", "square perch (perch²)", "square pole (pole²)"
                InFactor = 25.29285264
            Case "square yard (yd²)"
                InFactor = 0.8361273599999999
            Case "rood (rood)"
                InFactor = 1011.714106
            Case "section (sec)"
                InFactor = 2589988.11
            Case "township (twn)"
                InFactor = 93239571.97
            Case "plaza"
                InFactor = 6400
        End Select
        ' The output table repeats the input table entry for entry. A unit added to one list needs
        ' the same label and factor in the other, or OutFactor stays stale.
        Select Case lbUnitsOut.SelectedItem
            Case "acre"
                OutFactor = 4046.8564223999997
            Case "are (A)"
                OutFactor = 100
            Case "barn (barn)"
                OutFactor = 0.0000000000000000000000000001
            Case "circular inch (cir in)"
                OutFactor = 0.00016129 * PI()
            Case "circular mil (cir mil)"
                OutFactor = 0.0000000005067075
            Case "fermi"
                OutFactor = 1.0E-26
            Case "hectare (ha)", "square hectometer (hm²)"
                OutFactor = 10000
            Case "square centimeter (cm²)"
                OutFactor = 0.0001
            Case "square chain (ch²)"
                OutFactor = 404.6856422
            Case "square decimeter (dm²)"
                OutFactor = 0.01
            Case "square dekameter (dam²)"
                OutFactor = 100
            Case "square fathom (fath²)"
                OutFactor = 3.3445094399999995
            Case "square foot (ft²)"
                OutFactor = 0.09290303999999999
            Case "square furlong (fur²)"
                OutFactor = 40468.564223999994
            Case "square inch (in²)"
                OutFactor = 0.00064516
            Case "square kilometer (km²)"
                OutFactor = 1000000
            Case "square league"
                OutFactor = 23309893
            Case "square nanometer (nm²)"
                OutFactor = 0.000000000000000001
            Case "square meter (m²)"
                OutFactor = 1
            Case "square micrometer (µm²)"
                OutFactor = 0.000000000001
            Case "square mil (mil²)"
                OutFactor = 0.00000000064516
            Case "square mile (mi²)"
                OutFactor = 2589988.1103359996
            Case "square millimeter (mm²)"
                OutFactor = 0.000001
            Case "square parsec (pc²)"
                OutFactor = 9.521725090705982E+32
            Case "square rod (rd²)", "square perch (perch²)", "square pole (pole²)"
                OutFactor = 25.29285264
            Case "square yard (yd²)"
                OutFactor = 0.8361273599999999
            Case "rood (rood)"
                OutFactor = 1011.714106
            Case "section (sec)"
                OutFactor = 2589988.11
            Case "township (twn)"
                OutFactor = 93239571.97
            Case "plaza"
                OutFactor = 6400
        End Select
        ' Scaling by InFactor gives square metres, and dividing by OutFactor gives output units.
        ' Every factor in the table is nonzero, so a match can never divide by zero.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' sender is typed Object, so Location, Width and Height are resolved late-bound at run time.
    ''' </summary>
    Private Sub btnCapacitance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCapacitance.Click
        ' The rectangle starts one pixel left of and above the button and ends at its right and
        ' bottom edges. A button at (10,20) sized 80x25 gives (9,19,81,26).
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        ' Invalidate only queues a repaint, so the assignments below still run before the group is
        ' redrawn.
        grpConversionCategories.Invalidate()
        ConversionType = "Capacitance"
        lblConversionCategory.Text = "Capacitance Category"
        ' SetupUnits is called last, after ConversionType holds the new category.
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Farad is the base unit here. For example, 470 µF to mF gives 0.000001 / 0.001 * 470 = 0.47.
    ''' </summary>
    Private Sub ConvertCapacitance()
        Select Case lbUnitsIn.SelectedItem
            Case "gigafarad (GF)"
                InFactor = 1000000000
            Case "megafarad (MF)"
                InFactor = 1000000
            Case "kilofarad (kF)"
                InFactor = 1000
            Case "hectofarad (hF)"
                InFactor = 100
            Case "dekafarad (daF)"
                InFactor = 10
            Case "farad (F)"
                InFactor = 1
            Case "decifarad (dF)"
                InFactor = 0.1
            Case "centifarad (cF)"
                InFactor = 0.01
            Case "millifarad (mF)"
                InFactor = 0.001
            Case "microfarad (µF)"
                InFactor = 0.000001
            Case "picofarad (pF)"
                InFactor = 0.000000000001
        End Select
        ' This table mirrors the input table, and both must list the same labels.
        Select Case lbUnitsOut.SelectedItem
            Case "gigafarad (GF)"
                OutFactor = 1000000000
            Case "megafarad (MF)"
                OutFactor = 1000000
            Case "kilofarad (kF)"
                OutFactor = 1000
            Case "hectofarad (hF)"
                OutFactor = 100
            Case "dekafarad (daF)"
                OutFactor = 10
            Case "farad (F)"
                OutFactor = 1
            Case "decifarad (dF)"
                OutFactor = 0.1
            Case "centifarad (cF)"
                OutFactor = 0.01
            Case "millifarad (mF)"
                OutFactor = 0.001
            Case "microfarad (µF)"
                OutFactor = 0.000001
            Case "picofarad (pF)"
                OutFactor = 0.000000000001
        End Select
        ' An input or output label missing from its table leaves the factor from an earlier call
        ' in place.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Follows the same sequence as the capacitance button, but selects the Charge category.
    ''' </summary>
    Private Sub btnCharge_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCharge.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Charge"
        lblConversionCategory.Text = "Charge Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Coulomb is the base unit here. For example, 2 A-h to coulombs gives 3600 / 1 * 2 = 7200.
    ''' </summary>
    Private Sub ConvertCharge()
        Select Case lbUnitsIn.SelectedItem
            ' Labels are matched character for character, so each must be spelled exactly as its
            ' list entry is, including spacing and case.
            Case "gigacoulomd (GC)"
                InFactor = 1000000000
            Case "megacoulomb (MC)"
                InFactor = 1000000
            Case "kilocoulomb (kC)"
                InFactor = 1000
            ' An ampere second is one coulomb, so both labels use factor 1.
            Case "Coulomb (Cb)", "Amphere second (A-s)"
                InFactor = 1
            Case "millicoulomb (mC)"
                InFactor = 0.001
            Case "microcoulomb(µC)"
                InFactor = 0.000001
            Case "nanocoulomb (nC)"
                InFactor = 0.000000001
            Case "picocoulomb (pC)"
                InFactor = 0.000000000001
            Case "abcoulomb (abCb)"
                InFactor = 10
            ' An ampere hour is 3600 ampere seconds, and an ampere minute is 60, so both factors
            ' count seconds.
            Case "Amphere hour (A-h)"
                InFactor = 3600
            Case "Amphere minute (A-min)"
                InFactor = 60
            ' The faraday factor is the charge of one mole of electrons in coulombs. Its milli to
            ' pico forms divide it by successive powers of 1000.
            Case "Faraday (carbon 12 based)(F)"
                InFactor = 96485.31
            Case "millifaraday (carbon 12 based)(mF)"
                InFactor = 96.48531
            Case "microfaraday (carbon 12 based)(µF)"
                InFactor = 0.09648531
            Case "nanofaraday (carbon 12 based)(nF)"
                InFactor = 0.00009648531
            Case "picofaraday (carbon 12 based)(pF)"
                InFactor = 0.00000009648531
            ' Franklin and statcoulomb name the same unit, so both labels share one factor.
            Case "Franklin (fr)", "statcoulomb (sCb)"
                InFactor = 0.0000000003335641
        End Select
        ' The output side repeats the input labels and factors. Both Select blocks must change
        ' together.
        Select Case lbUnitsOut.SelectedItem
            Case "gigacoulomd (GC)"
                OutFactor = 1000000000
            Case "megacoulomb (MC)"
                OutFactor = 1000000
            Case "kilocoulomb (kC)"
                OutFactor = 1000
            Case "Coulomb (Cb)", "Amphere second (A-s)"
                OutFactor = 1
            Case "millicoulomb (mC)"
                OutFactor = 0.001
            Case "microcoulomb(µC)"
                OutFactor = 0.000001
            Case "nanocoulomb (nC)"
                OutFactor = 0.000000001
            Case "picocoulomb (pC)"
                OutFactor = 0.000000000001
            Case "abcoulomb (abCb)"
                OutFactor = 10
            Case "Amphere hour (A-h)"
                OutFactor = 3600
            Case "Amphere minute (A-min)"
                OutFactor = 60
            Case "Faraday (carbon 12 based)(F)"
                OutFactor = 96485.31
            Case "millifaraday (carbon 12 based)(mF)"
                OutFactor = 96.48531
            Case "microfaraday (carbon 12 based)(µF)"
                OutFactor = 0.09648531
            Case "nanofaraday (carbon 12 based)(nF)"
                OutFactor = 0.00009648531
            Case "picofaraday (carbon 12 based)(pF)"
                OutFactor = 0.00000009648531
            Case "Franklin (fr)", "statcoulomb (sCb)"
                OutFactor = 0.0000000003335641
        End Select
        ' For example, 1 Faraday to kilocoulombs gives 96485.31 / 1000 * 1 = 96.48531.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Follows the same highlight, invalidate, label and SetupUnits sequence as the other category
    ''' buttons, with ConversionType set to Current.
    ''' </summary>
    Private Sub btnCurrent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCurrent.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Current"
        lblConversionCategory.Text = "Current Category"
        SetupUnits()
    End Sub

End Class
