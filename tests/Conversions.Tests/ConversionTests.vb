Imports Conversions

''' <summary>
''' Checks one conversion for each row of data, going through the main window's category buttons,
''' unit lists and Calculate step, as a user would.
''' </summary>
Public Class ConversionTests

    ''' <summary>One known pair a category (Energy also its AMU and electronvolt factors, and Charge,
    ''' Current and Volume their franklin, statampere, cubic kilometre and U.K. fluid ounce
    ''' factors), temperature both ways across the offset and frequency to wavelength and
    ''' back.</summary>
    <Theory>
    <InlineData("Acceleration", 1, "free fall, gravity (g)", "meter per second squared (m/s²)", 9.80665)>
    <InlineData("Angle", 1, "revolution (r)", "degree (º)", 360)>
    <InlineData("AngularVelocity", 1, "revolutions per second (rps)", "revolutions per minute (rpm)", 60)>
    <InlineData("Area", 1, "acre", "square meter (m²)", 4046.8564224)>
    <InlineData("Capacitance", 1, "microfarad (µF)", "picofarad (pF)", 1000000)>
    <InlineData("Charge", 1, "Amphere hour (A-h)", "Coulomb (Cb)", 3600)>
    <InlineData("Charge", 1, "Franklin (fr)", "Coulomb (Cb)", 0.0000000003335641)>
    <InlineData("Current", 2, "kiloampere (kA)", "milliampere (mA)", 2000000)>
    <InlineData("Current", 1, "statampere", "Ampere (A)", 0.0000000003335641)>
    <InlineData("Density", 1, "pound per cubic inch (lb/in³)", "pound per cubic foot (lb/ft³)", 1728)>
    <InlineData("Energy", 1, "kilowatt hour (kW-h)", "joule (J)", 3600000)>
    <InlineData("Energy", 1, "atmoic mass unit (chemical) (AMU(chemical))", "joule (J)", 0.000000000149209479)>
    <InlineData("Energy", 1, "electronvolt (eV)", "joule (J)", 1.602177E-19)>
    <InlineData("FlowMass", 1, "kilogram per minute (kg/min)", "pound per minute (lb/min)", 2.204622622)>
    <InlineData("FlowMolar", 36, "kilomoles per hour (kmol/h)", "moles per second (mol/s)", 10)>
    <InlineData("FlowVolume", 1, "cubic meter per second (m³/s)", "liter per second (L/s)", 1000)>
    <InlineData("Frequency", 1, "megahertz (MHz)", "wavelength in meters (m)", 299.792458)>
    <InlineData("Frequency", 299792458, "wavelength in meters (m)", "Hertz (Hz)", 1)>
    <InlineData("Illuminance", 1, "phot (ph)", "lux (lx)", 10000)>
    <InlineData("Inductance", 1, "kilohenry (kH)", "Henry (H)", 1000)>
    <InlineData("Linear", 1, "mile (mi)", "meter (m)", 1609.344)>
    <InlineData("Luminance", 1, "stilb (sb)", "candela per square meter (cd/m²)", 10000)>
    <InlineData("Mass", 1, "pound (avdp) (lb)", "kilogram (kg)", 0.45359237)>
    <InlineData("Permeability", 1, "permeability (OºC)(perm)", "kilogram per pascal second square meter (kg)(Pa·s·m²)", 0.0000000000572135)>
    <InlineData("Power", 1, "horsepower, metric (hp)", "watt (W)", 735.49875)>
    <InlineData("Pressure", 1, "atmosphere, standard (atm)", "pascal (Pa)", 101325)>
    <InlineData("Telecommunications", 1, "T1: Digital Signal 1 (signal)(T1)", "kilobits per second (by SI def.)(kbps(SI))", 1544)>
    <InlineData("Temperature", 100, "degree Celsius (ºC)", "degree Fahrenheit (ºF)", 212)>
    <InlineData("Temperature", -40, "degree Fahrenheit (ºF)", "Kelvin", 233.15)>
    <InlineData("Time", 1, "fortnight (fn)", "day (d)", 14)>
    <InlineData("Torque", 1, "kilogram force meter (kgf·m)", "Newton meter (N·m)", 9.80665)>
    <InlineData("Velocity", 1, "miles per hour (mph)", "meters per second (m/s)", 0.44704)>
    <InlineData("ViscosityDynamic", 1, "poise", "pascal second (Pa·S)", 0.1)>
    <InlineData("ViscosityKinematic", 1, "square inch per second (in²/s)", "meter squared per second (m²/s)", 0.00064516)>
    <InlineData("Volume", 1, "gallon, U.S. (gal)", "litre (L)", 3.785411784)>
    <InlineData("Volume", 1, "cubic kilometer (k³)", "litre (L)", 1000000000000.0)>
    <InlineData("Volume", 1, "gallon, U.K. (gal)", "fluid ounces, U.K. (oz)", 160)>
    Public Sub ConvertsAKnownPair(ByVal category As String, ByVal qty As Double, ByVal unitIn As String, ByVal unitOut As String, ByVal expected As Double)
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.StartMain()
                   ' Category buttons are fetched by field name, "_btn" plus the category (for
                   ' example "_btnVolume"), and clicking one loads that category's units into both
                   ' lists.
                   CType(Ui.Field(main, "_btn" & category), FlatButton).PerformClick()
                   ' The worked pairs in the data include 36 kmol/h, which is 36000 mol in 3600 s,
                   ' or 10 mol/s, and 1 MHz, which gives 299792458 / 1000000 = 299.792458 metres
                   ' of wavelength.
                   Ui.Calculate(main, unitIn, unitOut, CStr(qty))
                   ' The selections are asserted so that a unit name in the data which the list
                   ' does not hold fails here, instead of the result of some other pair being
                   ' compared.
                   Assert.Equal(unitIn, main.lbUnitsIn.SelectedItem)
                   Assert.Equal(unitOut, main.lbUnitsOut.SelectedItem)
                   ' The tolerance is one part in a billion of the expected value; for example
                   ' 233.15 K allows about 2.3e-7. Abs keeps it positive for negative results, but
                   ' an expected 0 would require exact equality.
                   Assert.Equal(expected, CDbl(main.tbResults.Text), Math.Abs(expected) * 0.000000001)
               End Sub)
    End Sub

End Class
