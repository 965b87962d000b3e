Imports System
Imports System.Windows.Forms
Imports System.Drawing.Size
Imports System.Drawing.Rectangle
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports DotNetWidgets

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Designer Generated Code"
#End Region

#Region " Kind Of Immense Code to Work the Conversions "

    ''' <summary>
    ''' Factors are in amperes, so Ampere is 1.0. The IN and OUT lists must hold the same names and
    ''' values, or a unit converts differently in each direction.
    ''' </summary>
    Private Sub ConvertCurrent()
        'IN
        ' Matching is exact text against the list box item, so a renamed or respaced item falls
        ' through with its factor left unchanged.
        Select Case lbUnitsIn.SelectedItem
            ' Ampere's factor of 1 makes it the base, so Ampere on both sides gives a ratio of 1
            ' and Results equals Qty unchanged.
            Case "Ampere (A)"
                InFactor = 1.0
            Case "kiloampere (kA)"
                InFactor = 1000.0
            ' The prefixed units are powers of ten of the base. For example, 5 mA to A gives
            ' (0.001 / 1) * 5 = 0.005, and 5 mA to kA gives (0.001 / 1000) * 5 = 0.000005.
            Case "milliampere (mA)"
                InFactor = 0.001
            ' Several names share one factor, and all of them stand for 10 A here.
            Case "boit (Bi)", "ESU of current (abampere)", "abampere"
                InFactor = 10.0
            ' The gilbert is the only current factor here that is not a power of ten. For example,
            ' 10 Gi to mA gives (0.7957747 / 0.001) * 10 = 7957.747.
            Case "gilbert (Gi)"
                InFactor = 0.7957747
            ' This factor is very small, so converting into statampere gives very large results.
            ' For example, 1 A to statampere gives 1 / 0.0000000003335641, about 2.998e9.
            Case "ESU of current (statampere)", "statampere"
                InFactor = 0.0000000003335641
        End Select

        'OUT
        Select Case lbUnitsOut.SelectedItem
            ' OutFactor is the divisor, so the unit picked here is the target. For example, 1 A to
            ' kA gives (1 / 1000) * 1 = 0.001.
            Case "Ampere (A)"
                OutFactor = 1.0
            Case "kiloampere (kA)"
                OutFactor = 1000.0
            Case "milliampere (mA)"
                OutFactor = 0.001
            Case "boit (Bi)", "ESU of current (abampere)", "abampere"
                OutFactor = 10.0
            Case "gilbert (Gi)"
                OutFactor = 0.7957747
            Case "ESU of current (statampere)", "statampere"
                OutFactor = 0.0000000003335641
        End Select

        ' Example: 2 kA to mA gives (1000 / 0.001) * 2 = 2,000,000.
        Results = (InFactor / OutFactor) * Qty
    End Sub

    ''' <summary>
    ''' Switches the form to the density category. The highlight, the label and ConversionType all
    ''' change before SetupUnits runs.
    ''' </summary>
    Private Sub btnDensity_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDensity.Click
        ' This grows the button bounds by one pixel at the top and left. A button at (10, 20)
        ' sized 80 by 30 gives (9, 19, 81, 31), whose right edge at 90 lines up with the button's.
        ' Coordinates are in the button's parent's space.
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        ' Invalidate only queues a repaint of the group box. rect is set first so it already holds
        ' the new bounds when that repaint runs.
        grpConversionCategories.Invalidate()
        ' ConversionType is a plain string, so any code that compares it must use exactly this
        ' spelling and case.
        ConversionType = "Density"
        lblConversionCategory.Text = "Density Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Factors are relative to pound per cubic foot, which is 1.0. The IN and OUT lists must stay
    ''' identical, name for name and value for value.
    ''' </summary>
    Private Sub ConvertDensity()
        'IN
        Select Case lbUnitsIn.SelectedItem
            ' Each grain factor is the matching pound factor divided by 7000. For example, gr/ft³
            ' is 1 / 7000, so 7000 gr/ft³ to lb/ft³ gives exactly 1.
            Case "grain per cubic centimeter (gr/cm³)"
                InFactor = 4.045263798857143
            Case "grain per cubic foot (gr/ft³)"
                InFactor = 0.00014285714285714287
            ' Per-cubic-inch factors are the per-cubic-foot factors times 1728. Here 1728 / 7000 ≈
            ' 0.246857.
            Case "grain per cubic inch (gr/in³)"
                InFactor = 0.24685714285714286
            Case "grain per cubic meter (gr/m³)"
                InFactor = 0.000004045263798857142
            Case "grain per cubic millimeter (gr/mm³)"
                InFactor = 4045.2637988571414
            Case "grain per cubic yard (gr/yd³)"
                InFactor = 0.000005291005291005291
            ' The metric factors are linked by powers of ten. The kg/m³ factor is the g/cm³ factor
            ' divided by 1000, so 1000 kg/m³ to g/cm³ gives (0.06242796 / 62.42796) * 1000 = 1.
            Case "gram per cubic centimeter (g/cm³)"
                InFactor = 62.427960580426806
            Case "gram per cubic foot (g/ft³)"
                InFactor = 0.002204622622
            Case "gram per cubic inch (g/in³)"
                InFactor = 3.809587890816
            Case "gram per cubic meter (g/m³)"
                InFactor = 0.00006242796058042678
            Case "gram per cubic millimeter (g/mm³)"
                InFactor = 62427.96058042678
            Case "gram per cubic yard (g/yd³)"
                InFactor = 0.0000816526897037037
            Case "kilogram per cubic centimeter (kg/cm³)"
                InFactor = 62427.96058042681
            Case "kilogram per cubic foot (kg/ft³)"
                InFactor = 2.204622622
            Case "kilogram per cubic inch (kg/in³)"
                InFactor = 3809.5878908160003
            Case "kilogram per cubic meter (kg/m³)"
                InFactor = 0.06242796058042678
            Case "kilogram per cubic millimeter (kg/mm³)"
                InFactor = 62427960.58042678
            Case "kilogram per cubic yard (kg/yd³)"
                InFactor = 0.0816526897037037
            Case "ounce per cubic centimeter (oz/cm³)"
                InFactor = 1769.802912
            ' The ounce factors are the pound factors divided by 16: oz/ft³ is 1 / 16 = 0.0625,
            ' and oz/in³ is 1728 / 16 = 108.
            Case "ounce per cubic foot (oz/ft³)"
                InFactor = 0.0625
            Case "ounce per cubic inch (oz/in³)"
                InFactor = 108.0
            Case "ounce per cubic meter (oz/m³)"
                InFactor = 0.0017698029119999994
            Case "ounce per cubic millimeter (oz/mm³)"
                InFactor = 1769802.9119999993
            Case "ounce per cubic yard (oz/yd³)"
                InFactor = 0.0023148148148148147
            Case "pound per cubic centimeter (lb/cm³)"
                InFactor = 28316.846592
            ' Pound per cubic foot is the reference unit. Every other density factor states how
            ' many lb/ft³ one unit of it equals.
            Case "pound per cubic foot (lb/ft³)"
                InFactor = 1.0
            Case "pound per cubic inch (lb/in³)"
                InFactor = 1728.0
            ' The lb/km³ factor is the lb/m³ factor divided by 1e9, the number of cubic meters in
            ' a cubic kilometer, which gives about 2.83e-11.
            Case "pound per cubic kilometer (lb/km³)"
                InFactor = 0.00000000002831684659199999
            Case "pound per cubic meter (lb/m³)"
                InFactor = 0.02831684659199999
            Case "pound per cubic millimeter (lb/mm³)"
                InFactor = 28316846.591999993
            ' One cubic yard is 27 cubic feet, so the lb/yd³ factor is 1 / 27 ≈ 0.037037.
            Case "pound per cubic yard (lb/yd³)"
                InFactor = 0.037037037037037035
            ' For example, 1 slug/ft³ to lb/in³ gives (32.17404856 / 1728) * 1 ≈ 0.018619.
            Case "slug per cubic foot (slug/ft³)"
                InFactor = 32.17404856
            ' The ton factors are the pound factors times the ton weight. The long ton per cubic
            ' meter is 2240 × 0.028316846592 ≈ 63.4297.
            Case "ton (long) per cubic meter (ton(long)/m³)"
                InFactor = 63.42973636607998
            ' Long ton per cubic yard is 2240 / 27 ≈ 82.963, and the short-ton rows below use 2000
            ' in place of 2240.
            Case "ton (long) per cubic yard (ton (long)/yd³)"
                InFactor = 82.96296296296296
            Case "ton (short) per cubic meter (ton (short)/m³)"
                InFactor = 56.63369318399998
            Case "ton (short) per cubic yard (ton (short)/yd³)"
                InFactor = 74.07407407407408
        End Select

        'OUT
        Select Case lbUnitsOut.SelectedItem
            ' The output list is the same table used as a divisor. For example, 1 lb/ft³ to kg/m³
            ' gives (1 / 0.06242796) * 1 ≈ 16.018.
            Case "grain per cubic centimeter (gr/cm³)"
                OutFactor = 4.045263798857143
            Case "grain per cubic foot (gr/ft³)"
                OutFactor = 0.00014285714285714287
            Case "grain per cubic inch (gr/in³)"
                OutFactor = 0.24685714285714286
            Case "grain per cubic meter (gr/m³)"
                OutFactor = 0.000004045263798857142
            Case "grain per cubic millimeter (gr/mm³)"
                OutFactor = 4045.2637988571414
            Case "grain per cubic yard (gr/yd³)"
                OutFactor = 0.000005291005291005291
            Case "gram per cubic centimeter (g/cm³)"
                OutFactor = 62.427960580426806
            Case "gram per cubic foot (g/ft³)"
                OutFactor = 0.002204622622
            Case "gram per cubic inch (g/in³)"
                OutFactor = 3.809587890816
            Case "gram per cubic meter (g/m³)"
                OutFactor = 0.00006242796058042678
            Case "gram per cubic millimeter (g/mm³)"
                OutFactor = 62427.96058042678
            Case "gram per cubic yard (g/yd³)"
                OutFactor = 0.0000816526897037037
            Case "kilogram per cubic centimeter (kg/cm³)"
                OutFactor = 62427.96058042681
            Case "kilogram per cubic foot (kg/ft³)"
                OutFactor = 2.204622622
            Case "kilogram per cubic inch (kg/in³)"
                OutFactor = 3809.5878908160003
            Case "kilogram per cubic meter (kg/m³)"
                OutFactor = 0.06242796058042678
            Case "kilogram per cubic millimeter (kg/mm³)"
                OutFactor = 62427960.58042678
            Case "kilogram per cubic yard (kg/yd³)"
                OutFactor = 0.0816526897037037
            Case "ounce per cubic centimeter (oz/cm³)"
                OutFactor = 1769.802912
            Case "ounce per cubic foot (oz/ft³)"
                OutFactor = 0.0625
            Case "ounce per cubic inch (oz/in³)"
                OutFactor = 108.0
            Case "ounce per cubic meter (oz/m³)"
                OutFactor = 0.0017698029119999994
            Case "ounce per cubic millimeter (oz/mm³)"
                OutFactor = 1769802.9119999993
            Case "ounce per cubic yard (oz/yd³)"
                OutFactor = 0.0023148148148148147
            Case "pound per cubic centimeter (lb/cm³)"
                OutFactor = 28316.846592
            ' With lb/ft³ as the target, Results is just InFactor * Qty. This makes the table easy
            ' to check one row at a time.
            Case "pound per cubic foot (lb/ft³)"
                OutFactor = 1.0
            Case "pound per cubic inch (lb/in³)"
                OutFactor = 1728.0
            Case "pound per cubic kilometer (lb/km³)"
                OutFactor = 0.00000000002831684659199999
            Case "pound per cubic meter (lb/m³)"
                OutFactor = 0.02831684659199999
            Case "pound per cubic millimeter (lb/mm³)"
                OutFactor = 28316846.591999993
            Case "pound per cubic yard (lb/yd³)"
                OutFactor = 0.037037037037037035
            Case "slug per cubic foot (slug/ft³)"
                OutFactor = 32.17404856
            Case "ton (long) per cubic meter (ton(long)/m³)"
                OutFactor = 63.42973636607998
            Case "ton (long) per cubic yard (ton (long)/yd³)"
                OutFactor = 82.96296296296296
            Case "ton (short) per cubic meter (ton (short)/m³)"
                OutFactor = 56.63369318399998
            Case "ton (short) per cubic yard (ton (short)/yd³)"
                OutFactor = 74.07407407407408
        End Select

        ' Example: 1 lb/in³ to lb/ft³ gives (1728 / 1) * 1 = 1728.
        Results = (InFactor / OutFactor) * Qty
    End Sub

    ''' <summary>
    ''' Switches the form to the energy category, following the same steps and order as the density
    ''' handler.
    ''' </summary>
    Private Sub btnEnergy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnergy.Click
        ' This uses the same one-pixel highlight rectangle as btnDensity_Click.
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        ' Invalidate runs after rect has been reassigned, so the queued repaint picks up the
        ' outline at the new button.
        grpConversionCategories.Invalidate()
        ' This string must match exactly whatever code reads ConversionType to choose the energy
        ' conversion.
        ConversionType = "Energy"
        lblConversionCategory.Text = "Energy Category"
        ' SetupUnits comes last, after ConversionType and the label already hold the energy
        ' values.
        SetupUnits()
    End Sub

#End Region

End Class
