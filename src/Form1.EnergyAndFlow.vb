' Part of Form1 that converts a quantity between energy units and between flow units, and switches
' the form into the flow categories. Each Convert method reads the selected items of lbUnitsIn and
' lbUnitsOut and maps each one to a factor against a single base unit. It then stores Qty times
' InFactor over OutFactor in Results. All of these are class members shared with the rest of the
' form. Each category button handler sets rect from the clicked button, repaints the category
' group, sets ConversionType and the label text, and then calls SetupUnits.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "energy"
    ''' <summary>
    ''' Energy factors are joules per unit, since "joule (J)" maps to 1. For 2 kW-h to kJ: InFactor
    ''' is 3600000 and OutFactor is 1000, so Results = (3600000 / 1000) * 2 = 7200.
    ''' </summary>
    Private Sub ConvertEnergy()
        ' SelectedItem is an Object compared against string literals, so each item must match the
        ' text put into the list character for character. If nothing matches, or nothing is
        ' selected, InFactor is not assigned and keeps the value from the previous conversion.
        Select Case lbUnitsIn.SelectedItem
            Case Is = "atmoic mass unit (chemical) (AMU(chemical))"
                InFactor = 1.49209479E-10
            Case Is = "atmoic mass unit (physical) (AMU(physical))"
                InFactor = 1.491687882E-10
            Case Is = "British thermal unit (39ºF) (Btu(39ºF))"
                InFactor = 1059.67
            Case Is = "British thermal unit (59ºF) (Btu(59ºF))"
                InFactor = 1054.8
            Case Is = "British thermal unit (60ºF) (Btu(60ºF))"
                InFactor = 1054.68
            Case Is = "British thermal unit (Intl) (Btu(Intl))"
                InFactor = 1055.056
            Case Is = "British thermal unit (mean) (Btu(mean))"
                InFactor = 1055.87
            Case Is = "British thermal unit (th) (Btu(th))"
                InFactor = 1054.35
            Case Is = "calorie (15ºC) (cal(15ºC))"
                InFactor = 4.1858
            Case Is = "calorie (20ºC) (cal(20ºC))"
                InFactor = 4.1819
            Case Is = "calorie (Intl) (cal(Intl))"
                InFactor = 4.1868
            Case Is = "calorie (mean) (cal(mean))"
                InFactor = 4.19002
            Case Is = "calorie (th) (cal(th))"
                InFactor = 4.184
            Case Is = "electronvolt (eV)"
                InFactor = 1.602177E-19
            ' Two list entries share one factor here because erg and dyne-centimeter are the same
            ' amount of energy.
            Case Is = "erg", "dyne-centimeter"
                InFactor = 0.0000001
            Case Is = "foot pound-force (ft-lbf)"
                InFactor = 1.355817948
            Case Is = "foot poundal (ft-pdl)"
                InFactor = 0.04214011
            Case Is = "horsepower-hour (metric) (hp-h(metric))"
                InFactor = 2647800
            Case Is = "horsepower-hour (U.K.) (hp-h(U.K.))"
                InFactor = 2684519.537
            Case Is = "megajoule (MJ)"
                InFactor = 1000000
            Case Is = "kilojoule (kJ)"
                InFactor = 1000
            ' Joule is the base unit, with factor 1; watt second shares it because one watt for
            ' one second is one joule.
            Case Is = "joule (J)", "watt second (W-s)"
                InFactor = 1
            Case Is = "millijoule (mJ)"
                InFactor = 0.001
            Case Is = "kilocalorie (Intl) (kcal(Intl))"
                InFactor = 4186.8
            Case Is = "kilocalorie (mean) (kcal(mean))"
                InFactor = 4190.02
            Case Is = "kilocalorie (th) (kcal(th))"
                InFactor = 4184
            Case Is = "kilowatt hour (kW-h)"
                InFactor = 3600000.0
            Case Is = "liter-atmosphere (l-atm)"
                InFactor = 101.327388
            Case Is = "therm (EC)"
                InFactor = 105505600.0
            Case Is = "therm (U.S.)"
                InFactor = 105480400.0
            Case Is = "thermies"
                InFactor = 4185500.0
            Case Is = "ton of TNT (nuclear equiv.)"
                InFactor = 4184000000.0
            Case Is = "volt-coulomb (Intl) (V-C(Intl))"
                InFactor = 1.000165
            Case Is = "watt hour (W-h)"
                InFactor = 3600
        End Select

        ' This table must stay identical to the InFactor table above. A mismatch would make a
        ' round trip from one unit to another and back give a result other than the starting
        ' quantity.
        Select Case lbUnitsOut.SelectedItem
            Case Is = "atmoic mass unit (chemical) (AMU(chemical))"
                OutFactor = 1.49209479E-10
            Case Is = "atmoic mass unit (physical) (AMU(physical))"
                OutFactor = 1.491687882E-10
            Case Is = "British thermal unit (39ºF) (Btu(39ºF))"
                OutFactor = 1059.67
            Case Is = "British thermal unit (59ºF) (Btu(59ºF))"
                OutFactor = 1054.8
            Case Is = "British thermal unit (60ºF) (Btu(60ºF))"
                OutFactor = 1054.68
            Case Is = "British thermal unit (Intl) (Btu(Intl))"
                OutFactor = 1055.056
            Case Is = "British thermal unit (mean) (Btu(mean))"
                OutFactor = 1055.87
            Case Is = "British thermal unit (th) (Btu(th))"
                OutFactor = 1054.35
            Case Is = "calorie (15ºC) (cal(15ºC))"
                OutFactor = 4.1858
            Case Is = "calorie (20ºC) (cal(20ºC))"
                OutFactor = 4.1819
            Case Is = "calorie (Intl) (cal(Intl))"
                OutFactor = 4.1868
            Case Is = "calorie (mean) (cal(mean))"
                OutFactor = 4.19002
            Case Is = "calorie (th) (cal(th))"
                OutFactor = 4.184
            Case Is = "electronvolt (eV)"
                OutFactor = 1.602177E-19
            Case Is = "erg", "dyne-centimeter"
                OutFactor = 0.0000001
            Case Is = "foot pound-force (ft-lbf)"
                OutFactor = 1.355817948
            Case Is = "foot poundal (ft-pdl)"
                OutFactor = 0.04214011
            Case Is = "horsepower-hour (metric) (hp-h(metric))"
                OutFactor = 2647800
            Case Is = "horsepower-hour (U.K.) (hp-h(U.K.))"
                OutFactor = 2684519.537
            Case Is = "megajoule (MJ)"
                OutFactor = 1000000
            Case Is = "kilojoule (kJ)"
                OutFactor = 1000
            Case Is = "joule (J)", "watt second (W-s)"
                OutFactor = 1
            Case Is = "millijoule (mJ)"
                OutFactor = 0.001
            Case Is = "kilocalorie (Intl) (kcal(Intl))"
                OutFactor = 4186.8
            Case Is = "kilocalorie (mean) (kcal(mean))"
                OutFactor = 4190.02
            Case Is = "kilocalorie (th) (kcal(th))"
                OutFactor = 4184
            Case Is = "kilowatt hour (kW-h)"
                OutFactor = 3600000.0
            Case Is = "liter-atmosphere (l-atm)"
                OutFactor = 101.327388
            Case Is = "therm (EC)"
                OutFactor = 105505600.0
            Case Is = "therm (U.S.)"
                OutFactor = 105480400.0
            Case Is = "thermies"
                OutFactor = 4185500.0
            Case Is = "ton of TNT (nuclear equiv.)"
                OutFactor = 4184000000.0
            Case Is = "volt-coulomb (Intl) (V-C(Intl))"
                OutFactor = 1.000165
            Case Is = "watt hour (W-h)"
                OutFactor = 3600
        End Select
        ' The input is converted to the base unit by multiplying by InFactor, then into the output
        ' unit by dividing by OutFactor. Selecting the same unit on both sides therefore returns
        ' Qty unchanged.
        Results = (InFactor / OutFactor) * Qty
    End Sub
#End Region 'energy conversion calculations

#Region "flow"
    ''' <summary>
    ''' Handler for the mass-per-time category button. Its steps mirror the other category handlers
    ''' so that every category leaves the form in the same state.
    ''' </summary>
    Private Sub btnFlowMass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlowMass.Click
        ' sender is typed as Object, so Location, Width and Height are resolved late at run time.
        ' The rectangle starts one pixel above and to the left of the button.
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        ' Invalidate causes the group box to repaint after rect has been changed.
        grpConversionCategories.Invalidate()
        ' ConversionType and the label are set before SetupUnits runs, so the unit setup happens
        ' after the category has been switched.
        ConversionType = "FlowMass"
        lblConversionCategory.Text = "Flow Mass/Time Category"
        SetupUnits()
    End Sub
    ''' <summary>
    ''' Mass flow factors are pounds per minute per unit, since "pound per minute (lb/min)" maps to
    ''' 1.0. For 3 lb/s to lb/h: (60 / (1/60)) * 3 = 10800.
    ''' </summary>
    Private Sub ConvertFlowMass()
        ' As in the energy tables, an unmatched or empty selection leaves InFactor at its earlier
        ' value.
        Select Case lbUnitsIn.SelectedItem
            Case Is = "gram per hour (g/h)"
                InFactor = 0.00003674371036414627
            Case Is = "gram per minute (g/min)"
                InFactor = 0.002204622621848776
            Case Is = "gram per second (g/s)"
                InFactor = 0.13227735731092655
            Case Is = "kilogram per hour (kg/h)"
                InFactor = 0.03674371036666667
            Case Is = "kilogram per minute (kg/min)"
                InFactor = 2.204622622
            Case Is = "kilogram per second (kg/s)"
                InFactor = 132.27735732
            Case Is = "pound per hour (lb/h)"
                ' In Visual Basic, / always divides as floating point, so 1 / 60 gives about
                ' 0.016667, not 0.
                InFactor = 1 / 60
            Case Is = "pound per minute (lb/min)"
                InFactor = 1.0
            Case Is = "pound per second (lb/s)"
                InFactor = 60
            Case Is = "ton,short per hour"
                ' A short ton is 2000 lb, so per hour it is 2000 lb spread over 60 minutes.
                InFactor = 2000 / 60
            Case Is = "ton,short per minute"
                InFactor = 2000
            Case Is = "ton,short per second"
                InFactor = 120000
            Case Is = "ton,long per hour"
                InFactor = 2240 / 60
            Case Is = "ton,long per minute"
                InFactor = 2240
            Case Is = "ton,long per second"
                ' 2240 lb per second times 60 seconds gives 134400 lb per minute, the long-ton
                ' counterpart of the short-ton 120000.
                InFactor = 2240 * 60
            Case Is = "ton,metric per hour"
                InFactor = 36.74371036666666
            Case Is = "ton,metric per minute"
                InFactor = 2204.622622
            Case Is = "ton,metric per second"
                InFactor = 132277.35732
        End Select
        ' The OutFactor entries repeat the InFactor values above and must be kept in step with
        ' them when either table is edited.
        Select Case lbUnitsOut.SelectedItem
            Case Is = "gram per hour (g/h)"
                OutFactor = 0.00003674371036414627
            Case Is = "gram per minute (g/min)"
                OutFactor = 0.002204622621848776
            Case Is = "gram per second (g/s)"
                OutFactor = 0.13227735731092655
            Case Is = "kilogram per hour (kg/h)"
                OutFactor = 0.03674371036666667
            Case Is = "kilogram per minute (kg/min)"
                OutFactor = 2.204622622
            Case Is = "kilogram per second (kg/s)"
                OutFactor = 132.27735732
            Case Is = "pound per hour (lb/h)"
                OutFactor = 1 / 60
            Case Is = "pound per minute (lb/min)"
                OutFactor = 1.0
            Case Is = "pound per second (lb/s)"
                OutFactor = 60
            Case Is = "ton,short per hour"
                OutFactor = 2000 / 60
            Case Is = "ton,short per minute"
                OutFactor = 2000
            Case Is = "ton,short per second"
                OutFactor = 120000
            Case Is = "ton,long per hour"
                OutFactor = 2240 / 60
            Case Is = "ton,long per minute"
                OutFactor = 2240
            Case Is = "ton,long per second"
                OutFactor = 2240 * 60
            Case Is = "ton,metric per hour"
                OutFactor = 36.74371036666666
            Case Is = "ton,metric per minute"
                OutFactor = 2204.622622
            Case Is = "ton,metric per second"
                OutFactor = 132277.35732
        End Select
        ' Results is computed exactly as in ConvertEnergy, so only the unit table differs between
        ' the categories.
        Results = (InFactor / OutFactor) * Qty
    End Sub
    ''' <summary>
    ''' Handler for the molar flow category; it follows the same sequence as btnFlowMass_Click with
    ''' its own type key and label.
    ''' </summary>
    Private Sub btnFlowMolar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlowMolar.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "FlowMolar"
        lblConversionCategory.Text = "Flow Molar Category"
        SetupUnits()
    End Sub
    ''' <summary>
    ''' Molar factors are moles per second per unit, with "moles per second (mol/s)" as 1. The day,
    ''' hour and minute entries divide by 86400, 3600 and 60 seconds.
    ''' </summary>
    Private Sub ConvertFlowMolar()
        Select Case lbUnitsIn.SelectedItem
            Case Is = "moles per second (mol/s)"
                InFactor = 1
            Case Is = "moles per minute (mol/min)"
                InFactor = 1 / 60
            Case Is = "moles per hour (mol/h)"
                InFactor = 1 / 3600
            Case Is = "moles per day (mol/d)"
                InFactor = 1 / 86400
            Case Is = "millimoles per second (mmol/s)"
                ' Milli entries scale mol/s by 1/1000, so mmol/min is 1/(1000*60) = 1/60000.
                InFactor = 1 / 1000
            Case Is = "millimoles per minute (mmol/min)"
                InFactor = 1 / 60000
            Case Is = "millimoles per hour (mmol/h)"
                InFactor = 1 / 3600000
            Case Is = "millimoles per day (mmol/d)"
                InFactor = 1 / 86400000
            Case Is = "kilomoles per second (kmol/s)"
                InFactor = 1000.0
            Case Is = "kilomoles per minute (kmol/min)"
                InFactor = 1000.0 / 60
            Case Is = "kilomoles per hour (kmol/h)"
                InFactor = 1000.0 / 3600
            Case Is = "kilomoles per day (kmol/d)"
                ' 1000 / 86400 is a floating-point division like the others, giving about 0.011574
                ' mol/s per kmol/d.
                InFactor = 1000 / 86400
        End Select
        ' These OutFactor entries mirror the InFactor entries, so kmol/h to mol/s gives
        ' (1000/3600)/1 times Qty.
        Select Case lbUnitsOut.SelectedItem
            Case Is = "moles per second (mol/s)"
                OutFactor = 1
            Case Is = "moles per minute (mol/min)"
                OutFactor = 1 / 60
            Case Is = "moles per hour (mol/h)"
                OutFactor = 1 / 3600
            Case Is = "moles per day (mol/d)"
                OutFactor = 1 / 86400
            Case Is = "millimoles per second (mmol/s)"
                OutFactor = 1 / 1000
            Case Is = "millimoles per minute (mmol/min)"
                OutFactor = 1 / 60000
            Case Is = "millimoles per hour (mmol/h)"
                OutFactor = 1 / 3600000
            Case Is = "millimoles per day (mmol/d)"
                OutFactor = 1 / 86400000
            Case Is = "kilomoles per second (kmol/s)"
                OutFactor = 1000.0
            Case Is = "kilomoles per minute (kmol/min)"
                OutFactor = 1000.0 / 60
            Case Is = "kilomoles per hour (kmol/h)"
                OutFactor = 1000.0 / 3600
            Case Is = "kilomoles per day (kmol/d)"
                OutFactor = 1000 / 86400
        End Select
        ' For 5 kmol/h to mmol/s: (1000/3600)/(1/1000) * 5 = about 1388.9.
        Results = (InFactor / OutFactor) * Qty
    End Sub
    ''' <summary>
    ''' Handler for the volume-per-time category; like the other handlers, it sets rect, repaints
    ''' the group, sets the category key and the label, and then calls SetupUnits.
    ''' </summary>
    Private Sub btnFlowVolume_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlowVolume.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "FlowVolume"
        lblConversionCategory.Text = "Flow Volume/Time Category"
        SetupUnits()
    End Sub
#End Region 'flow conversion calculations

End Class
