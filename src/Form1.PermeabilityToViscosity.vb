Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each category button handler does the same four steps in order: record the clicked button's
    ''' bounds in rect, invalidate the category group box, set ConversionType and the category
    ''' caption, then call SetupUnits. sender is an Object used late-bound through Location, Width
    ''' and Height, so the handler works only when it is wired to a control that has those members.
    ''' </summary>
    Private Sub btnPermeability_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPermeability.Click
        ' The rectangle starts one pixel left of and above the button. Width and height each grow
        ' by one, so its right and bottom edges land on X + Width and Y + Height. For a button at
        ' (10, 20) sized 80 by 24 this gives (9, 19, 81, 25).
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        ' rect is assigned before Invalidate, so the group box's next repaint sees the new
        ' button's bounds rather than those of the button clicked before.
        grpConversionCategories.Invalidate()
        ' ConversionType is a plain string key. Its spelling must agree with whatever code
        ' compares it to choose this category's converter and unit lists.
        ConversionType = "Permeability"
        lblConversionCategory.Text = "Permeability Category"
        ' SetupUnits is called last, after ConversionType and the caption have been set, so it
        ' runs against the new category.
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between permeability units; factors are in kilograms per pascal second square
    ''' meter, and the perm inch factors are the NIST values in kilograms per pascal second meter.
    ''' </summary>
    Private Sub ConvertPermeability()
        ' Each unit caption maps to its size in the base unit named in the summary. The lookup
        ' matches lbUnitsIn.SelectedItem against these literal captions. A caption edited in the
        ' unit list but not here matches no case, and neither does an empty selection, and either
        ' way InFactor keeps whatever value it held before the call.
        Select Case lbUnitsIn.SelectedItem
            Case "kilogram per pascal second square meter (kg)(Pa·s·m²)"
                InFactor = 1
            Case "permeability (OºC)(perm)"
                InFactor = 0.0000000000572135
            Case "permeability (23ºC)(perm)"
                InFactor = 0.0000000000574525
            Case "permeability inches (0ºC)(perm inch)"
                InFactor = 0.00000000000145322
            Case "permeability inches (23ºC)(perm inch)"
                InFactor = 0.00000000000145929
        End Select
        ' The output table must list the same captions with the same factors as the input table
        ' above. A unit present in only one of the two tables converts in one direction only.
        Select Case lbUnitsOut.SelectedItem
            Case "kilogram per pascal second square meter (kg)(Pa·s·m²)"
                OutFactor = 1
            Case "permeability (OºC)(perm)"
                OutFactor = 0.0000000000572135
            Case "permeability (23ºC)(perm)"
                OutFactor = 0.0000000000574525
            Case "permeability inches (0ºC)(perm inch)"
                OutFactor = 0.00000000000145322
            Case "permeability inches (23ºC)(perm inch)"
                OutFactor = 0.00000000000145929
        End Select
        ' Qty times InFactor gives the amount in the base unit, and dividing by OutFactor
        ' expresses it in the target unit; the ratio is taken first, then scaled by Qty. For 1
        ' perm (0ºC) to kilogram per pascal second square meter: 0.0000000000572135 / 1 * 1 =
        ' 5.72135e-11. Between the two perm temperatures the ratio is 0.0000000000574525 /
        ' 0.0000000000572135, about 1.00418.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Same steps as the other category buttons, with the Power key and caption.
    ''' </summary>
    Private Sub btnPower_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPower.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Power"
        lblConversionCategory.Text = "Power Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between power units; factors are in watts. BTU is the International Table
    ''' Btu and calorie is the thermochemical calorie (4.184 J).
    ''' </summary>
    Private Sub ConvertPower()
        ' Per-minute and per-hour rates divide the per-second energy by 60 or 3600, so each family
        ' of three entries differs only in that divisor. For example, joule per hour is 1 / 3600,
        ' about 0.000277778 W.
        Select Case lbUnitsIn.SelectedItem
            Case "gigajoule per second (GJ/s)"
                InFactor = 1000000000
            Case "megajoule per second (MJ/s)"
                InFactor = 1000000
            Case "kilojoule per second (kJ/s)"
                InFactor = 1000
            Case "joule per second (J/s)"
                InFactor = 1
            Case "centijoule per second (cJ/s)"
                InFactor = 0.01
            Case "millijoule per second (mJ/s)"
                InFactor = 0.001
            Case "microjoule per second (µJ/s)"
                InFactor = 0.000001
            Case "nanojoule per second (nJ/s)"
                InFactor = 0.000000001
            Case "joule per minute (J/min)"
                InFactor = 1 / 60
            Case "joule per hour (J/h)"
                InFactor = 1 / 3600
            Case "kilojoule per minute (kJ/min)"
                InFactor = 1000 / 60
            Case "kilojoule per hour (kJ/h)"
                InFactor = 1000 / 3600
            ' 1055.05585262 is the joule value of one BTU, so BTU per hour is 1055.05585262 /
            ' 3600, about 0.293071 W.
            Case "BTU per hour (BTU/h)"
                InFactor = 1055.05585262 / 3600
            Case "BTU per minute (BTU/min)"
                InFactor = 1055.05585262 / 60
            Case "BTU per second (BTU/s)"
                InFactor = 1055.05585262
            Case "calories per hour (cal/h)"
                InFactor = 4.184 / 3600
            Case "calories per minute (cal/min)"
                InFactor = 4.184 / 60
            Case "calories per second (cal/s)"
                InFactor = 4.184
            Case "kilocalories, Calories per hour (kcal/h)"
                InFactor = 4184 / 3600
            Case "kilocalories, Calories per minute (kcal/min)"
                InFactor = 4184 / 60
            Case "kilocalories, Calories per second (kcal/sec)"
                InFactor = 4184
            ' Foot-pound-force rates are force in newtons (4.4482216152605 per pound-force) times
            ' distance in meters (0.3048 per foot), about 1.35582 W per ft·lbf/s. These three
            ' entries carry the same factors as the foot pound-force entries further down, so
            ' converting between the two spellings returns Qty unchanged.
            Case "pound foot per hour (ft·lbf/h)"
                InFactor = 4.4482216152605 * 0.3048 / 3600
            Case "pound foot per minute (ft·lbf/m)"
                InFactor = 4.4482216152605 * 0.3048 / 60
            Case "pound foot per second (ft·lbf/s)"
                InFactor = 4.4482216152605 * 0.3048
            ' Poundal rates use 0.138254954376 N per poundal times 0.3048 m per foot, about
            ' 0.0421401 W per ft·pdl/s.
            Case "foot poundal per hour (ft·pdl/h)"
                InFactor = 0.138254954376 * 0.3048 / 3600
            Case "foot poundal per minute (ft·pdl/min)"
                InFactor = 0.138254954376 * 0.3048 / 60
            Case "foot poundal per second (ft·pdl/s)"
                InFactor = 0.138254954376 * 0.3048
            ' An erg is 0.0000001 J, so an erg per second is 0.0000001 W.
            Case "erg per second (erg/s)"
                InFactor = 0.0000001
            Case "terawatt (TW)"
                InFactor = 1000000000000
            Case "gigawatt (GW)"
                InFactor = 1000000000
            Case "megawatt (MW)"
                InFactor = 1000000
            Case "kilowatt (kW)"
                InFactor = 1000
            Case "watt (W)"
                InFactor = 1
            Case "centiwatt (cW)"
                InFactor = 0.01
            Case "milliwatt (mW)"
                InFactor = 0.001
            Case "nanowatt (nW)"
                InFactor = 0.000000001
            ' Pferdestärke and metric horsepower share 735.49875 W, so converting one to the other
            ' returns Qty unchanged.
            Case "pherdestärke (ps)(CV)"
                InFactor = 735.49875
            ' 550 ft·lbf/s comes to 550 × 4.4482216152605 × 0.3048, about 745.700 W. So 1 hp of
            ' this kind converts to about 0.7457 kilowatts.
            Case "horsepower, 550 ft*lbf/s(hp)"
                InFactor = 550 * 4.4482216152605 * 0.3048
            Case "horsepower, boiler (hp)"
                InFactor = 9809.5
            Case "horsepower, electric (hp)"
                InFactor = 746
            Case "horsepower, metric (hp)"
                InFactor = 735.49875
            Case "horsepower, U.K. (hp)"
                InFactor = 745.7
            Case "horsepower, water (hp)"
                InFactor = 746.043
            ' A refrigerative ton is taken as 12000 BTU per hour: 12000 × 1055.05585262 / 3600,
            ' about 3516.85 W.
            Case "refrigerative ton (ton)"
                InFactor = 12000 * 1055.05585262 / 3600
            ' Kilogram-force meter rates use 9.80665 N per kilogram-force over one meter, divided
            ' by 60 or 3600 for the per-minute and per-hour forms.
            Case "kilogram-force meter per hour (kgf·m/h)"
                InFactor = 9.80665 / 3600
            Case "kilogram-force meter per minute (kgf·m/min)"
                InFactor = 9.80665 / 60
            Case "kilogram-force meter per second (kgf·m/s)"
                InFactor = 9.80665
            Case "foot pound-force per hour (ft·lbf/h)"
                InFactor = 4.4482216152605 * 0.3048 / 3600
            Case "foot pound-force per minute (ft·lbf/min)"
                InFactor = 4.4482216152605 * 0.3048 / 60
            Case "foot pound-force per second (ft·lbf/s)"
                InFactor = 4.4482216152605 * 0.3048
        End Select
        ' This mirrors the input table. Every caption here must carry the same factor as its
        ' counterpart above, or converting from one unit to another and back would not return the
        ' starting Qty.
        Select Case lbUnitsOut.SelectedItem
            Case "gigajoule per second (GJ/s)"
                OutFactor = 1000000000
            Case "megajoule per second (MJ/s)"
                OutFactor = 1000000
            Case "kilojoule per second (kJ/s)"
                OutFactor = 1000
            Case "joule per second (J/s)"
                OutFactor = 1
            Case "centijoule per second (cJ/s)"
                OutFactor = 0.01
            Case "millijoule per second (mJ/s)"
                OutFactor = 0.001
            Case "microjoule per second (µJ/s)"
                OutFactor = 0.000001
            Case "nanojoule per second (nJ/s)"
                OutFactor = 0.000000001
            Case "joule per minute (J/min)"
                OutFactor = 1 / 60
            Case "joule per hour (J/h)"
                OutFactor = 1 / 3600
            Case "kilojoule per minute (kJ/min)"
                OutFactor = 1000 / 60
            Case "kilojoule per hour (kJ/h)"
                OutFactor = 1000 / 3600
            Case "BTU per hour (BTU/h)"
                OutFactor = 1055.05585262 / 3600
            Case "BTU per minute (BTU/min)"
                OutFactor = 1055.05585262 / 60
            Case "BTU per second (BTU/s)"
                OutFactor = 1055.05585262
            Case "calories per hour (cal/h)"
                OutFactor = 4.184 / 3600
            Case "calories per minute (cal/min)"
                OutFactor = 4.184 / 60
            Case "calories per second (cal/s)"
                OutFactor = 4.184
            Case "kilocalories, Calories per hour (kcal/h)"
                OutFactor = 4184 / 3600
            Case "kilocalories, Calories per minute (kcal/min)"
                OutFactor = 4184 / 60
            Case "kilocalories, Calories per second (kcal/sec)"
                OutFactor = 4184
            Case "pound foot per hour (ft·lbf/h)"
                OutFactor = 4.4482216152605 * 0.3048 / 3600
            Case "pound foot per minute (ft·lbf/m)"
                OutFactor = 4.4482216152605 * 0.3048 / 60
            Case "pound foot per second (ft·lbf/s)"
                OutFactor = 4.4482216152605 * 0.3048
            Case "foot poundal per hour (ft·pdl/h)"
                OutFactor = 0.138254954376 * 0.3048 / 3600
            Case "foot poundal per minute (ft·pdl/min)"
                OutFactor = 0.138254954376 * 0.3048 / 60
            Case "foot poundal per second (ft·pdl/s)"
                OutFactor = 0.138254954376 * 0.3048
            Case "erg per second (erg/s)"
                OutFactor = 0.0000001
            Case "terawatt (TW)"
                OutFactor = 1000000000000
            Case "gigawatt (GW)"
                OutFactor = 1000000000
            Case "megawatt (MW)"
                OutFactor = 1000000
            Case "kilowatt (kW)"
                OutFactor = 1000
            Case "watt (W)"
                OutFactor = 1
            Case "centiwatt (cW)"
                OutFactor = 0.01
            Case "milliwatt (mW)"
                OutFactor = 0.001
            Case "nanowatt (nW)"
                OutFactor = 0.000000001
            Case "pherdestärke (ps)(CV)"
                OutFactor = 735.49875
            Case "horsepower, 550 ft*lbf/s(hp)"
                OutFactor = 550 * 4.4482216152605 * 0.3048
            Case "horsepower, boiler (hp)"
                OutFactor = 9809.5
            Case "horsepower, electric (hp)"
                OutFactor = 746
            Case "horsepower, metric (hp)"
                OutFactor = 735.49875
            Case "horsepower, U.K. (hp)"
                OutFactor = 745.7
            Case "horsepower, water (hp)"
                OutFactor = 746.043
            Case "refrigerative ton (ton)"
                OutFactor = 12000 * 1055.05585262 / 3600
            Case "kilogram-force meter per hour (kgf·m/h)"
                OutFactor = 9.80665 / 3600
            Case "kilogram-force meter per minute (kgf·m/min)"
                OutFactor = 9.80665 / 60
            Case "kilogram-force meter per second (kgf·m/s)"
                OutFactor = 9.80665
            Case "foot pound-force per hour (ft·lbf/h)"
                OutFactor = 4.4482216152605 * 0.3048 / 3600
            Case "foot pound-force per minute (ft·lbf/min)"
                OutFactor = 4.4482216152605 * 0.3048 / 60
            Case "foot pound-force per second (ft·lbf/s)"
                OutFactor = 4.4482216152605 * 0.3048
        End Select
        ' Worked case: 2 horsepower, electric to kilowatts gives 746 / 1000 * 2 = 1.492.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Same steps as the other category buttons, with the Pressure key and caption.
    ''' </summary>
    Private Sub btnPressure_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPressure.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Pressure"
        lblConversionCategory.Text = "Pressure Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between pressure units; factors are in pascals. Tons are short tons-force
    ''' (2000 lbf) and kilograms are kilograms-force.
    ''' </summary>
    Private Sub ConvertPressure()
        ' Metric prefixes scale the pascal directly. The bar entries scale 100000 Pa, so a kilobar
        ' is 100000000 Pa and a microbar is 0.1 Pa.
        Select Case lbUnitsIn.SelectedItem
            Case "terapascal (TPa)"
                InFactor = 1000000000000
            Case "gigapascal (GPa)"
                InFactor = 1000000000
            Case "megapascal (MPa)"
                InFactor = 1000000
            Case "kilopascal (kPa)"
                InFactor = 1000
            Case "pascal (Pa)"
                InFactor = 1
            Case "centipascal (cPa)"
                InFactor = 0.01
            Case "millipascal (mPa)"
                InFactor = 0.001
            Case "micropascal (µPa)"
                InFactor = 0.000001
            Case "nanopascal (nPa)"
                InFactor = 0.000000001
            Case "megabar (Mbar)"
                InFactor = 100000000000
            Case "kilobar (kbar)"
                InFactor = 100000000
            Case "bar (bar)"
                InFactor = 100000
            Case "millibar (mbar)"
                InFactor = 100
            Case "microbar (µbar)"
                InFactor = 0.1
            ' The standard atmosphere is 101325 Pa. The technical atmosphere is one kilogram-force
            ' per square centimeter, 98066.5 Pa, which is why the later kg/cm² entry has the same
            ' factor and the two convert to each other as 1.
            Case "atmosphere, standard (atm)"
                InFactor = 101325
            Case "atmosphere, technical (at)"
                InFactor = 98066.5
            ' Mercury columns at a stated temperature use fixed pascal values. The conventional
            ' ones compute density × gravity × height: 13595.1 kg/m³ × 9.80665 m/s² × 0.0254 m,
            ' about 3386.39 Pa per inch. The centimeter and millimeter forms change only the
            ' height term, to 0.01 or 0.001 m.
            Case "inch of Mercury 0ºC"
                InFactor = 3386.38
            Case "inch of Mercury 15.5ºC"
                InFactor = 3376.85
            Case "inch of Mercury, conventional (inHg)"
                InFactor = 13595.1 * 9.80665 * 0.0254
            Case "centimeters of Mercury 0ºC (cmHg)"
                InFactor = 1333.22
            Case "centimeters of Mercury, conventional (cmHg)"
                InFactor = 13595.1 * 9.80665 * 0.01
            Case "millimeters of Mercury, 0ºC (mmHg)"
                InFactor = 133.322
            Case "millimeters of Mercury, conventional (mmHg)"
                InFactor = 13595.1 * 9.80665 * 0.001
            ' The 15.5ºC water columns all come from the inch value of 248.84 Pa: dividing by 25.4
            ' gives the millimeter (about 9.79685 Pa) and multiplying by 12 gives the foot
            ' (2986.08 Pa). The conventional column takes 9.80665 Pa per millimeter, times 25.4
            ' for an inch and 304.8 for a foot.
            Case "millimeter of water, 4ºC"
                InFactor = 9.80638
            Case "millimeter of water, 15.5ºC"
                InFactor = 248.84 / 25.4
            Case "millimeter of water, conventional (mmH20)"
                InFactor = 9.80665
            Case "inch of water, 4ºC"
                InFactor = 249.082
            Case "inch of water, 15.5ºC"
                InFactor = 248.84
            Case "inch of water, conventional (inH20)"
                InFactor = 9.80665 * 25.4
            Case "foot of water, 4ºC"
                InFactor = 2988.98
            Case "foot of water, 15.5ºC"
                InFactor = 248.84 * 12
            Case "foot of water, conventional (ftH20)"
                InFactor = 9.80665 * 304.8
            ' Force-per-area units divide newtons by square meters. One pound-force is
            ' 4.4482216152605 N, a square inch is 0.00064516 m² and a square foot is 0.09290304
            ' m², so 1 psi is about 6894.76 Pa. The ton entries multiply by 2000 pounds-force and
            ' the kip entry by 1000.
            Case "pounds per square inch (psi)"
                InFactor = 4.4482216152605 / 0.00064516
            Case "pounds per square foot (lb/ft²)"
                InFactor = 4.4482216152605 / 0.09290304
            Case "tons per square inch (ton/in²)"
                InFactor = 2000 * 4.4482216152605 / 0.00064516
            Case "tons per square foot (ton/ft²)"
                InFactor = 2000 * 4.4482216152605 / 0.09290304
            ' Kilogram entries are kilograms-force at 9.80665 N each. Per square centimeter that
            ' is 9.80665 / 0.0001 = 98066.5 Pa.
            Case "kilograms per square inch (kg/in²)"
                InFactor = 9.80665 / 0.00064516
            Case "kilograms per centimeter squared (kg/cm²)"
                InFactor = 98066.5
            Case "kilograms per meter squared (kg/m²)"
                InFactor = 9.80665
            Case "grams per meter squared (g/m²)"
                InFactor = 0.00980665
            ' A newton per square meter is the pascal itself, so it carries 1 and converts to
            ' pascals unchanged. A dyne per square centimeter is 0.00001 N over 0.0001 m², which
            ' is 0.1 Pa.
            Case "Newtons per meter squared (N/m²)"
                InFactor = 1
            Case "Dynes per centimeter squared (dyn/cm²)"
                InFactor = 0.1
            ' A torr is 1/760 of the standard atmosphere, 101325 / 760, about 133.322 Pa. To the
            ' shown digits this equals the 0ºC millimeter of mercury entry.
            Case "torr (torr)"
                InFactor = 101325 / 760
            Case "kip per inch squared"
                InFactor = 1000 * 4.4482216152605 / 0.00064516
        End Select
        ' This is the output side of the same table, so a caption added above needs an identical
        ' entry here.
        Select Case lbUnitsOut.SelectedItem
            Case "terapascal (TPa)"
                OutFactor = 1000000000000
            Case "gigapascal (GPa)"
                OutFactor = 1000000000
            Case "megapascal (MPa)"
                OutFactor = 1000000
            Case "kilopascal (kPa)"
                OutFactor = 1000
            Case "pascal (Pa)"
                OutFactor = 1
            Case "centipascal (cPa)"
                OutFactor = 0.01
            Case "millipascal (mPa)"
                OutFactor = 0.001
            Case "micropascal (µPa)"
                OutFactor = 0.000001
            Case "nanopascal (nPa)"
                OutFactor = 0.000000001
            Case "megabar (Mbar)"
                OutFactor = 100000000000
            Case "kilobar (kbar)"
                OutFactor = 100000000
            Case "bar (bar)"
                OutFactor = 100000
            Case "millibar (mbar)"
                OutFactor = 100
            Case "microbar (µbar)"
                OutFactor = 0.1
            Case "atmosphere, standard (atm)"
                OutFactor = 101325
            Case "atmosphere, technical (at)"
                OutFactor = 98066.5
            Case "inch of Mercury 0ºC"
                OutFactor = 3386.38
            Case "inch of Mercury 15.5ºC"
                OutFactor = 3376.85
            Case "inch of Mercury, conventional (inHg)"
                OutFactor = 13595.1 * 9.80665 * 0.0254
            Case "centimeters of Mercury 0ºC (cmHg)"
                OutFactor = 1333.22
            Case "centimeters of Mercury, conventional (cmHg)"
                OutFactor = 13595.1 * 9.80665 * 0.01
            Case "millimeters of Mercury, 0ºC (mmHg)"
                OutFactor = 133.322
            Case "millimeters of Mercury, conventional (mmHg)"
                OutFactor = 13595.1 * 9.80665 * 0.001
            Case "millimeter of water, 4ºC"
                OutFactor = 9.80638
            Case "millimeter of water, 15.5ºC"
                OutFactor = 248.84 / 25.4
            Case "millimeter of water, conventional (mmH20)"
                OutFactor = 9.80665
            Case "inch of water, 4ºC"
                OutFactor = 249.082
            Case "inch of water, 15.5ºC"
                OutFactor = 248.84
            Case "inch of water, conventional (inH20)"
                OutFactor = 9.80665 * 25.4
            Case "foot of water, 4ºC"
                OutFactor = 2988.98
            Case "foot of water, 15.5ºC"
                OutFactor = 248.84 * 12
            Case "foot of water, conventional (ftH20)"
                OutFactor = 9.80665 * 304.8
            Case "pounds per square inch (psi)"
                OutFactor = 4.4482216152605 / 0.00064516
            Case "pounds per square foot (lb/ft²)"
                OutFactor = 4.4482216152605 / 0.09290304
            Case "tons per square inch (ton/in²)"
                OutFactor = 2000 * 4.4482216152605 / 0.00064516
            Case "tons per square foot (ton/ft²)"
                OutFactor = 2000 * 4.4482216152605 / 0.09290304
            Case "kilograms per square inch (kg/in²)"
                OutFactor = 9.80665 / 0.00064516
            Case "kilograms per centimeter squared (kg/cm²)"
                OutFactor = 98066.5
            Case "kilograms per meter squared (kg/m²)"
                OutFactor = 9.80665
            Case "grams per meter squared (g/m²)"
                OutFactor = 0.00980665
            Case "Newtons per meter squared (N/m²)"
                OutFactor = 1
            Case "Dynes per centimeter squared (dyn/cm²)"
                OutFactor = 0.1
            Case "torr (torr)"
                OutFactor = 101325 / 760
            Case "kip per inch squared"
                OutFactor = 1000 * 4.4482216152605 / 0.00064516
        End Select
        ' Worked case: 1 standard atmosphere to psi gives 101325 / (4.4482216152605 / 0.00064516)
        ' * 1, about 14.6959.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Same steps as the other category buttons, with the Telecommunications key and caption.
    ''' </summary>
    Private Sub btnTelecommunications_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTelecommunications.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Telecommunications"
        lblConversionCategory.Text = "Telecommunications Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between data rates; factors are in bits per second. Payloads without B8ZS
    ''' use 56 kbps channels; "by SI def." multiples are powers of 1000 and the others powers
    ''' of 1024.
    ''' </summary>
    Private Sub ConvertTelecommunications()
        ' Signal entries are full line rates. Payload entries multiply a channel count by the
        ' per-channel rate, which is 56000 bit/s without B8ZS and 64000 with it. A T1 payload is
        ' therefore 24 × 56000 = 1344000 bit/s against a 1544000 bit/s signal, and the B8ZS
        ' payload is 24 × 64000 = 1536000.
        Select Case lbUnitsIn.SelectedItem
            Case "T0: Digital Signal Zero (payload) (T0)"
                InFactor = 56000
            Case "T0: Digital Signal Zero (B8ZS payload)(T0)"
                InFactor = 64000
            Case "T1: Digital Signal 1 (signal)(T1)"
                InFactor = 1544000
            Case "T1: Digital Signal 1 (payload)(T1)"
                InFactor = 24 * 56000
            Case "T1Z: B8ZS Digital Signal 1 (payload)(T1Z)"
                InFactor = 24 * 64000
            Case "T1C: Digital Signal 1C (signal)(T1C)"
                InFactor = 3152000
            Case "T1C: Digital Signal 1C (payload)(T1C)"
                InFactor = 48 * 56000
            Case "T2: Digital Signal 2 (signal)(T2)"
                InFactor = 6312000
            Case "T3: Digital Signal 3 (signal)(T3)"
                InFactor = 44736000
            Case "T3: Digital Signal 3 (payload)(T3)"
                InFactor = 672 * 56000
            Case "T3Z: B8ZS Digital Signal 3 (payload)(T3Z)"
                InFactor = 672 * 64000
            Case "T4: Digital Signal 4 (signal)(T4)"
                InFactor = 274176000
            ' Each E-carrier payload in this table uses 64000 bit/s channels: 30 for E1, 120 for
            ' E2 and 480 for E3, giving 1920000, 7680000 and 30720000 bit/s.
            Case "E1: E.P.T.A. signal 1 (signal)(E1)"
                InFactor = 2048000
            Case "E1: E.P.T.A. signal 1 (payload)(E1)"
                InFactor = 30 * 64000
            Case "E2: E.P.T.A. signal 2 (signal)(E2)"
                InFactor = 8448000
            Case "E2: E.P.T.A. signal 2 (payload)(E2)"
                InFactor = 120 * 64000
            Case "E3: E.P.T.A. signal 3 (signal)(E3)"
                InFactor = 34368000
            Case "E3: E.P.T.A. signal 3 (payload)(E3)"
                InFactor = 480 * 64000
            Case "H0: Digital Broadband Channel (H0)"
                InFactor = 384000
            Case "H4: Digital Broadband Channel(H4)"
                InFactor = 135168000
            Case "H11: Digital Broadband Channel(H11)"
                InFactor = 1536000
            Case "H12: Digital Broadband Channel(H12)"
                InFactor = 1920000
            ' Each virtual tributary payload equals a DS or E signal rate listed above; V1.5
            ' carries 1544000 and V2 carries 2048000. Converting a V payload to that matching
            ' signal therefore yields exactly 1.
            Case "Virtual Tributary 1 (signal)(V1.5)"
                InFactor = 1728000
            Case "Virtual Tributary 1 (payload)(V1.5)"
                InFactor = 1544000
            Case "Virtual Tributary 2 (signal)(V2)"
                InFactor = 2304000
            Case "Virtual Tributary 2 (payload)(V2)"
                InFactor = 2048000
            Case "Virtual Tributary 3 (signal)(V3)"
                InFactor = 3456000
            Case "Virtual Tributary 3 (payload)(V3)"
                InFactor = 3152000
            Case "Virtual Tributary 6 (signal)(V6)"
                InFactor = 6912000
            Case "Virtual Tributary 6 (payload)(V6)"
                InFactor = 6312000
            ' The STS3 payload is three STS1 payloads, 3 × 49536000 = 148608000 bit/s, while the
            ' concatenated STS3c payload is the larger 149760000. STS, STM and OC signal entries
            ' that share a line rate convert to one another as 1; for example, STS3, STM1 and OC3
            ' all carry 155520000.
            Case "STS1: Sychronous Transmission Signal level 1 (signal)(STS1)"
                InFactor = 51840000
            Case "STS1: Sychronous Transmission Signal level 1 (payload)(STS1)"
                InFactor = 49536000
            Case "STS3: Sychronous Transmission Signal level 2 (signal)(STS3)"
                InFactor = 155520000
            Case "STS3: Sychronous Transmission Signal level 2 (payload)(STS3)"
                InFactor = 3 * 49536000
            Case "STS3c: Concatenated Sychronous Transmission Signal level 2 (signal)(STS3c)"
                InFactor = 155520000
            Case "STS3c: Concatenated Sychronous Transmission Signal level 2 (payload)(STS3c)"
                InFactor = 149760000
            Case "STS12: Sychronous Transmission Signal level 12 (signal)(STS12)"
                InFactor = 622080000
            Case "STS24: Sychronous Transmission Signal level 24 (signal)(STS24)"
                InFactor = 1244160000
            Case "STS48: Sychronous Transmission Signal level 48 (signal)(STS48)"
                InFactor = 2488320000
            Case "STS192: Sychronous Transmission Signal level 192 (signal)(STS192)"
                InFactor = 9953280000
            Case "STM1: Sychronous Transport Module 1 (signal)(STM-1)"
                InFactor = 155520000
            Case "STM4: Sychronous Transport Module 4 (signal)(STM-4)"
                InFactor = 622080000
            Case "STM16: Sychronous Transport Module 16 (signal)(STM-16)"
                InFactor = 2488320000
            Case "STM64: Sychronous Transport Module 64 (signal)(STM-64)"
                InFactor = 9953280000
            Case "OC1: Optical Carrier 1 (signal)(OC1)"
                InFactor = 51840000
            Case "OC3: Optical Carrier 3 (signal)(OC3)"
                InFactor = 155520000
            Case "OC12: Optical Carrier 12 (signal)(OC12)"
                InFactor = 622080000
            Case "OC24: Optical Carrier 24 (signal)(OC24)"
                InFactor = 1244160000
            Case "OC48: Optical Carrier 48 (signal)(OC48)"
                InFactor = 2488320000
            Case "OC192: Optical Carrier 192 (signal)(OC192)"
                InFactor = 9953280000
            Case "OC768: Optical Carrier 768 (signal)(OC768)"
                InFactor = 39813120000
            ' Each SI entry scales bits by a power of 1000 and its partner by a power of 1024. For
            ' example, Mbps(SI) is 1000000 while Mbps is 1048576, which is 1024².
            Case "terabits per second (by SI def.)(Tbps(SI))"
                InFactor = 1000000000000
            Case "terabits per second (Tbps)"
                InFactor = 1099511627776
            Case "gigabits per second (by SI def.)(Gbps(SI))"
                InFactor = 1000000000
            Case "gigabits per second (Gbps)"
                InFactor = 1073741824
            Case "megabits per second (by SI def.)(Mbps(SI))"
                InFactor = 1000000
            Case "megabits per second (Mbps)"
                InFactor = 1048576
            Case "kilobits per second (by SI def.)(kbps(SI))"
                InFactor = 1000
            Case "kilobits per second (kbps)"
                InFactor = 1024
            Case "bits per second (bps)"
                InFactor = 1
            ' Byte rates are the matching bit rates times 8. For example, 1 kBps is 8 × 1024 =
            ' 8192 bit/s and 1 TBps is 8 × 1024⁴ = 8796093022208.
            Case "terabytes per second (by SI def.)(TBps(SI))"
                InFactor = 8000000000000
            Case "terabytes per second (TBps)"
                InFactor = 8796093022208
            Case "gigabytes per second (by SI def.)(GBps(SI))"
                InFactor = 8000000000
            Case "gigabytes per second (GBps)"
                InFactor = 8589934592
            Case "megabytes per second (by SI def.)(MBps(SI))"
                InFactor = 8000000
            Case "megabytes per second (MBps)"
                InFactor = 8388608
            Case "kilobytes per second (by SI def.)(kBps(SI))"
                InFactor = 8000
            Case "kilobytes per second (kBps)"
                InFactor = 8192
            Case "bytes per second (Bps)"
                InFactor = 8
        End Select
        ' Output side of the same table; its captions and factors must match the input side entry
        ' for entry.
        Select Case lbUnitsOut.SelectedItem
            Case "T0: Digital Signal Zero (payload) (T0)"
                OutFactor = 56000
            Case "T0: Digital Signal Zero (B8ZS payload)(T0)"
                OutFactor = 64000
            Case "T1: Digital Signal 1 (signal)(T1)"
                OutFactor = 1544000
            Case "T1: Digital Signal 1 (payload)(T1)"
                OutFactor = 24 * 56000
            Case "T1Z: B8ZS Digital Signal 1 (payload)(T1Z)"
                OutFactor = 24 * 64000
            Case "T1C: Digital Signal 1C (signal)(T1C)"
                OutFactor = 3152000
            Case "T1C: Digital Signal 1C (payload)(T1C)"
                OutFactor = 48 * 56000
            Case "T2: Digital Signal 2 (signal)(T2)"
                OutFactor = 6312000
            Case "T3: Digital Signal 3 (signal)(T3)"
                OutFactor = 44736000
            Case "T3: Digital Signal 3 (payload)(T3)"
                OutFactor = 672 * 56000
            Case "T3Z: B8ZS Digital Signal 3 (payload)(T3Z)"
                OutFactor = 672 * 64000
            Case "T4: Digital Signal 4 (signal)(T4)"
                OutFactor = 274176000
            Case "E1: E.P.T.A. signal 1 (signal)(E1)"
                OutFactor = 2048000
            Case "E1: E.P.T.A. signal 1 (payload)(E1)"
                OutFactor = 30 * 64000
            Case "E2: E.P.T.A. signal 2 (signal)(E2)"
                OutFactor = 8448000
            Case "E2: E.P.T.A. signal 2 (payload)(E2)"
                OutFactor = 120 * 64000
            Case "E3: E.P.T.A. signal 3 (signal)(E3)"
                OutFactor = 34368000
            Case "E3: E.P.T.A. signal 3 (payload)(E3)"
                OutFactor = 480 * 64000
            Case "H0: Digital Broadband Channel (H0)"
                OutFactor = 384000
            Case "H4: Digital Broadband Channel(H4)"
                OutFactor = 135168000
            Case "H11: Digital Broadband Channel(H11)"
                OutFactor = 1536000
            Case "H12: Digital Broadband Channel(H12)"
                OutFactor = 1920000
            Case "Virtual Tributary 1 (signal)(V1.5)"
                OutFactor = 1728000
            Case "Virtual Tributary 1 (payload)(V1.5)"
                OutFactor = 1544000
            Case "Virtual Tributary 2 (signal)(V2)"
                OutFactor = 2304000
            Case "Virtual Tributary 2 (payload)(V2)"
                OutFactor = 2048000
            Case "Virtual Tributary 3 (signal)(V3)"
                OutFactor = 3456000
            Case "Virtual Tributary 3 (payload)(V3)"
                OutFactor = 3152000
            Case "Virtual Tributary 6 (signal)(V6)"
                OutFactor = 6912000
            Case "Virtual Tributary 6 (payload)(V6)"
                OutFactor = 6312000
            Case "STS1: Sychronous Transmission Signal level 1 (signal)(STS1)"
                OutFactor = 51840000
            Case "STS1: Sychronous Transmission Signal level 1 (payload)(STS1)"
                OutFactor = 49536000
            Case "STS3: Sychronous Transmission Signal level 2 (signal)(STS3)"
                OutFactor = 155520000
            Case "STS3: Sychronous Transmission Signal level 2 (payload)(STS3)"
                OutFactor = 3 * 49536000
            Case "STS3c: Concatenated Sychronous Transmission Signal level 2 (signal)(STS3c)"
                OutFactor = 155520000
            Case "STS3c: Concatenated Sychronous Transmission Signal level 2 (payload)(STS3c)"
                OutFactor = 149760000
            Case "STS12: Sychronous Transmission Signal level 12 (signal)(STS12)"
                OutFactor = 622080000
            Case "STS24: Sychronous Transmission Signal level 24 (signal)(STS24)"
                OutFactor = 1244160000
            Case "STS48: Sychronous Transmission Signal level 48 (signal)(STS48)"
                OutFactor = 2488320000
            Case "STS192: Sychronous Transmission Signal level 192 (signal)(STS192)"
                OutFactor = 9953280000
            Case "STM1: Sychronous Transport Module 1 (signal)(STM-1)"
                OutFactor = 155520000
            Case "STM4: Sychronous Transport Module 4 (signal)(STM-4)"
                OutFactor = 622080000
            Case "STM16: Sychronous Transport Module 16 (signal)(STM-16)"
                OutFactor = 2488320000
            Case "STM64: Sychronous Transport Module 64 (signal)(STM-64)"
                OutFactor = 9953280000
            Case "OC1: Optical Carrier 1 (signal)(OC1)"
                OutFactor = 51840000
            Case "OC3: Optical Carrier 3 (signal)(OC3)"
                OutFactor = 155520000
            Case "OC12: Optical Carrier 12 (signal)(OC12)"
                OutFactor = 622080000
            Case "OC24: Optical Carrier 24 (signal)(OC24)"
                OutFactor = 1244160000
            Case "OC48: Optical Carrier 48 (signal)(OC48)"
                OutFactor = 2488320000
            Case "OC192: Optical Carrier 192 (signal)(OC192)"
                OutFactor = 9953280000
            Case "OC768: Optical Carrier 768 (signal)(OC768)"
                OutFactor = 39813120000
            Case "terabits per second (by SI def.)(Tbps(SI))"
                OutFactor = 1000000000000
            Case "terabits per second (Tbps)"
                OutFactor = 1099511627776
            Case "gigabits per second (by SI def.)(Gbps(SI))"
                OutFactor = 1000000000
            Case "gigabits per second (Gbps)"
                OutFactor = 1073741824
            Case "megabits per second (by SI def.)(Mbps(SI))"
                OutFactor = 1000000
            Case "megabits per second (Mbps)"
                OutFactor = 1048576
            Case "kilobits per second (by SI def.)(kbps(SI))"
                OutFactor = 1000
            Case "kilobits per second (kbps)"
                OutFactor = 1024
            Case "bits per second (bps)"
                OutFactor = 1
            Case "terabytes per second (by SI def.)(TBps(SI))"
                OutFactor = 8000000000000
            Case "terabytes per second (TBps)"
                OutFactor = 8796093022208
            Case "gigabytes per second (by SI def.)(GBps(SI))"
                OutFactor = 8000000000
            Case "gigabytes per second (GBps)"
                OutFactor = 8589934592
            Case "megabytes per second (by SI def.)(MBps(SI))"
                OutFactor = 8000000
            Case "megabytes per second (MBps)"
                OutFactor = 8388608
            Case "kilobytes per second (by SI def.)(kBps(SI))"
                OutFactor = 8000
            Case "kilobytes per second (kBps)"
                OutFactor = 8192
            Case "bytes per second (Bps)"
                OutFactor = 8
        End Select
        ' Worked cases: a T1 signal to Mbps(SI) is 1544000 / 1000000 * 1 = 1.544, and 1 MBps to
        ' Mbps is 8388608 / 1048576 = 8.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Same steps as the other category buttons, with the Temperature key and caption.
    ''' </summary>
    Private Sub btnTemperature_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTemperature.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Temperature"
        lblConversionCategory.Text = "Temperature Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between temperature scales through degrees Celsius, and sets TemperatureFormula
    ''' to the arithmetic used, e.g. "(212 - 32) * 5 / 9" for 212 ºF to ºC.
    ''' </summary>
    Private Sub ConvertTemperature()
        ' Celsius is the pivot scale. The first Select converts Qty to it and the second converts
        ' it to the output scale, so each scale needs one formula in each direction rather than
        ' one per pair. Scales with offsets cannot be handled by a single ratio, and this
        ' converter never reads or sets InFactor or OutFactor.
        Dim Celsius As Double
        ' Both strings start empty. If the input caption matches no case, Celsius stays 0 and the
        ' formula built below holds only the output part.
        Dim CelsiusFormula As String = String.Empty
        ' CelsiusTerm is CelsiusFormula wrapped in parentheses whenever it holds an expression, so
        ' the output step can append operators without changing precedence. A plain Celsius input
        ' is a single number and needs no parentheses.
        Dim CelsiusTerm As String = String.Empty

        Select Case lbUnitsIn.SelectedItem
            Case "degree Celsius (ºC)"
                Celsius = Qty
                ' CStr and & turn Qty into text in the current culture's number format, so the
                ' formula can show a comma as the decimal separator.
                CelsiusFormula = CStr(Qty)
                CelsiusTerm = CelsiusFormula
            ' For Qty = 212: Celsius = (212 - 32) * 5 / 9 = 100, and CelsiusFormula = "(212 - 32)
            ' * 5 / 9".
            Case "degree Fahrenheit (ºF)"
                Celsius = (Qty - 32) * 5 / 9
                CelsiusFormula = "(" & Qty & " - 32) * 5 / 9"
                CelsiusTerm = "(" & CelsiusFormula & ")"
            Case "Kelvin"
                ' Kelvin differs from Celsius only by the 273.15 offset, so 0 K maps to -273.15
                ' ºC.
                Celsius = Qty - 273.15
                CelsiusFormula = Qty & " - 273.15"
                CelsiusTerm = "(" & CelsiusFormula & ")"
            Case "degree Rankine (ºR)"
                ' 491.67 is 273.15 × 9 / 5, the Rankine reading at 0 ºC, so 491.67 ºR maps to 0
                ' ºC.
                Celsius = (Qty - 491.67) * 5 / 9
                CelsiusFormula = "(" & Qty & " - 491.67) * 5 / 9"
                CelsiusTerm = "(" & CelsiusFormula & ")"
            Case "Réaumur"
                ' The Réaumur scale puts water's boiling point at 80, so 80 × 5 / 4 = 100 ºC.
                Celsius = Qty * 5 / 4
                CelsiusFormula = Qty & " * 5 / 4"
                CelsiusTerm = "(" & CelsiusFormula & ")"
        End Select
        ' If the output caption matches no case, Results and TemperatureFormula keep whatever
        ' values they held before the call.
        Select Case lbUnitsOut.SelectedItem
            Case "degree Celsius (ºC)"
                ' Celsius to Celsius reuses the unwrapped formula, so 25 ºC to ºC shows just "25".
                Results = Celsius
                TemperatureFormula = CelsiusFormula
            Case "degree Fahrenheit (ºF)"
                ' From 100 ºC: 100 * 9 / 5 + 32 = 212.
                Results = Celsius * 9 / 5 + 32
                TemperatureFormula = CelsiusTerm & " * 9 / 5 + 32"
            Case "Kelvin"
                ' Continuing the 212 ºF example to Kelvin instead: Results = 100 + 273.15 = 373.15
                ' and TemperatureFormula = "((212 - 32) * 5 / 9) + 273.15".
                Results = Celsius + 273.15
                TemperatureFormula = CelsiusTerm & " + 273.15"
            Case "degree Rankine (ºR)"
                Results = Celsius * 9 / 5 + 491.67
                TemperatureFormula = CelsiusTerm & " * 9 / 5 + 491.67"
            Case "Réaumur"
                ' From 100 ºC: 100 * 4 / 5 = 80 Réaumur.
                Results = Celsius * 4 / 5
                TemperatureFormula = CelsiusTerm & " * 4 / 5"
        End Select
    End Sub

    ''' <summary>
    ''' Same steps as the other category buttons, with the Time key and caption.
    ''' </summary>
    Private Sub btnTime_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTime.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Time"
        lblConversionCategory.Text = "Time Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between time units; factors are in seconds. "year (yr)" is 365 days and the
    ''' multi-year units are multiples of it; "year, mean" is the Gregorian mean year.
    ''' </summary>
    Private Sub ConvertTime()
        ' Day-based entries are multiples of 86400 s: a week is 7 days (604800), a fortnight 14
        ' days (1209600) and the month entry a flat 30 days (2592000).
        Select Case lbUnitsIn.SelectedItem
            Case "nanosecond (ns)"
                InFactor = 0.000000001
            Case "millisecond (ms)"
                InFactor = 0.001
            Case "second (s)"
                InFactor = 1
            Case "minute (min)"
                InFactor = 60
            Case "hour (h)"
                InFactor = 3600
            Case "day (d)"
                InFactor = 86400
            Case "week (wk)"
                InFactor = 604800
            Case "fortnight (fn)"
                InFactor = 1209600
            Case "month, 30 day (m)"
                InFactor = 2592000
            ' The plain year is 365 days (31536000 s), the mean year 365.2425 days (31556952 s)
            ' and the leap year 366 days (31622400 s).
            Case "year (yr)"
                InFactor = 31536000
            Case "year, mean (yr)"
                InFactor = 31556952
            Case "year, tropical (yr)"
                InFactor = 31556925.216
            Case "leap-year (Lyr)"
                InFactor = 31622400
            ' Multi-year spans are built on the 365-day year, so they include no leap days.
            ' Centennial and century both equal 100 × 31536000 = 3153600000, and the millennium is
            ' 1000 times the year.
            Case "quinquennial"
                InFactor = 5 * 31536000
            Case "septennial"
                InFactor = 7 * 31536000
            Case "octennial"
                InFactor = 8 * 31536000
            Case "novennial"
                InFactor = 9 * 31536000
            Case "decade"
                InFactor = 10 * 31536000
            Case "centennial"
                InFactor = 3153600000
            Case "century (cn)"
                InFactor = 3153600000
            Case "millennium"
                InFactor = 31536000000
            ' A sidereal hour is one twenty-fourth of the 86164.0905 s sidereal day, about 3590.17
            ' s.
            Case "sidereal hour (shr)"
                InFactor = 86164.0905 / 24
            Case "sidereal day (shd)"
                InFactor = 86164.0905
            Case "sidereal year (sdy)"
                InFactor = 31558149.7635456
            ' A shake is 10 ns, or 0.00000001 s.
            Case "shake (shake)"
                InFactor = 0.00000001
            ' The synodic month is given in days and multiplied by 86400 to get seconds, about
            ' 2551442.9 s.
            Case "synodic month (sm)"
                InFactor = 29.530588853 * 86400
        End Select
        ' Output side of the same table; the factors here must match the input side exactly.
        Select Case lbUnitsOut.SelectedItem
            Case "nanosecond (ns)"
                OutFactor = 0.000000001
            Case "millisecond (ms)"
                OutFactor = 0.001
            Case "second (s)"
                OutFactor = 1
            Case "minute (min)"
                OutFactor = 60
            Case "hour (h)"
                OutFactor = 3600
            Case "day (d)"
                OutFactor = 86400
            Case "week (wk)"
                OutFactor = 604800
            Case "fortnight (fn)"
                OutFactor = 1209600
            Case "month, 30 day (m)"
                OutFactor = 2592000
            Case "year (yr)"
                OutFactor = 31536000
            Case "year, mean (yr)"
                OutFactor = 31556952
            Case "year, tropical (yr)"
                OutFactor = 31556925.216
            Case "leap-year (Lyr)"
                OutFactor = 31622400
            Case "quinquennial"
                OutFactor = 5 * 31536000
            Case "septennial"
                OutFactor = 7 * 31536000
            Case "octennial"
                OutFactor = 8 * 31536000
            Case "novennial"
                OutFactor = 9 * 31536000
            Case "decade"
                OutFactor = 10 * 31536000
            Case "centennial"
                OutFactor = 3153600000
            Case "century (cn)"
                OutFactor = 3153600000
            Case "millennium"
                OutFactor = 31536000000
            Case "sidereal hour (shr)"
                OutFactor = 86164.0905 / 24
            Case "sidereal day (shd)"
                OutFactor = 86164.0905
            Case "sidereal year (sdy)"
                OutFactor = 31558149.7635456
            Case "shake (shake)"
                OutFactor = 0.00000001
            Case "synodic month (sm)"
                OutFactor = 29.530588853 * 86400
        End Select
        ' Worked cases: 1 week to hours is 604800 / 3600 * 1 = 168, and 1 leap-year to plain years
        ' is 31622400 / 31536000, about 1.00274.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Same steps as the other category buttons, with the Torque key and caption.
    ''' </summary>
    Private Sub btnTorque_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTorque.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Torque"
        lblConversionCategory.Text = "Torque Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between torque units; factors are in newton meters.
    ''' </summary>
    Private Sub ConvertTorque()
        ' Energy units sit on the same scale as newton meters. Joule, watt second and Newton meter
        ' all carry 1 and convert to one another unchanged; a watt hour is 3600 and a watt minute
        ' is 60.
        Select Case lbUnitsIn.SelectedItem
            Case "kilonewton meter (kM·m)"
                InFactor = 1000
            Case "Newton meter (N·m)"
                InFactor = 1
            Case "Newton centimeter (N·cm)"
                InFactor = 0.01
            Case "Newton millimeter (N·mm)"
                InFactor = 0.001
            Case "dyne meter (dyn·m)"
                InFactor = 0.00001
            Case "dyne cemtimeter (dyn·cm)"
                InFactor = 0.0000001
            Case "dyne millimeter (dyn·mm)"
                InFactor = 0.00000001
            Case "watt hour (W·h)"
                InFactor = 3600
            Case "watt minute (W·m)"
                InFactor = 60
            Case "watt second (W·s)"
                InFactor = 1
            Case "joule (J)"
                InFactor = 1
            Case "erg"
                InFactor = 0.0000001
            ' Force-times-length entries multiply 9.80665 N per kilogram-force, or 0.00980665 N
            ' per gram-force, by the length in meters. Kilogram force millimeter and gram force
            ' meter both come to 0.00980665, so they convert to each other as 1.
            Case "kilogram force meter (kgf·m)"
                InFactor = 9.80665
            Case "gram force meter (gf·m)"
                InFactor = 0.00980665
            Case "kilogram force centimeter (kgf·cm)"
                InFactor = 0.0980665
            Case "gram force centimeter (gf·cm)"
                InFactor = 0.0000980665
            Case "kilogram force millimeter (kgf·mm)"
                InFactor = 0.00980665
            Case "gram force millimeter (gf·mm)"
                InFactor = 0.00000980665
            ' An ounce-force is one sixteenth of the 4.4482216152605 N pound-force, multiplied by
            ' 0.3048 m per foot or 0.0254 m per inch.
            Case "ounce force foot (avdp)(ozf·ft)"
                InFactor = 4.4482216152605 / 16 * 0.3048
            Case "ounce force inch (avdp)(ozf·in)"
                InFactor = 4.4482216152605 / 16 * 0.0254
            Case "pound force foot (lbf·ft)"
                InFactor = 4.4482216152605 * 0.3048
            Case "pound force inch (lbf·in)"
                InFactor = 4.4482216152605 * 0.0254
        End Select
        ' Output side of the same table; keep its captions and factors paired with the input side.
        Select Case lbUnitsOut.SelectedItem
            Case "kilonewton meter (kM·m)"
                OutFactor = 1000
            Case "Newton meter (N·m)"
                OutFactor = 1
            Case "Newton centimeter (N·cm)"
                OutFactor = 0.01
            Case "Newton millimeter (N·mm)"
                OutFactor = 0.001
            Case "dyne meter (dyn·m)"
                OutFactor = 0.00001
            Case "dyne cemtimeter (dyn·cm)"
                OutFactor = 0.0000001
            Case "dyne millimeter (dyn·mm)"
                OutFactor = 0.00000001
            Case "watt hour (W·h)"
                OutFactor = 3600
            Case "watt minute (W·m)"
                OutFactor = 60
            Case "watt second (W·s)"
                OutFactor = 1
            Case "joule (J)"
                OutFactor = 1
            Case "erg"
                OutFactor = 0.0000001
            Case "kilogram force meter (kgf·m)"
                OutFactor = 9.80665
            Case "gram force meter (gf·m)"
                OutFactor = 0.00980665
            Case "kilogram force centimeter (kgf·cm)"
                OutFactor = 0.0980665
            Case "gram force centimeter (gf·cm)"
                OutFactor = 0.0000980665
            Case "kilogram force millimeter (kgf·mm)"
                OutFactor = 0.00980665
            Case "gram force millimeter (gf·mm)"
                OutFactor = 0.00000980665
            Case "ounce force foot (avdp)(ozf·ft)"
                OutFactor = 4.4482216152605 / 16 * 0.3048
            Case "ounce force inch (avdp)(ozf·in)"
                OutFactor = 4.4482216152605 / 16 * 0.0254
            Case "pound force foot (lbf·ft)"
                OutFactor = 4.4482216152605 * 0.3048
            Case "pound force inch (lbf·in)"
                OutFactor = 4.4482216152605 * 0.0254
        End Select
        ' Worked cases: 1 pound force foot to Newton meters is (4.4482216152605 × 0.3048) / 1 * 1,
        ' about 1.35582, and 1 lbf·ft to lbf·in is 0.3048 / 0.0254 = 12.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Same steps as the other category buttons, with the Velocity key and caption.
    ''' </summary>
    Private Sub btnVelocity_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVelocity.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Velocity"
        lblConversionCategory.Text = "Velocity Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between velocity units; factors are in meters per second. Mach values are the
    ''' speed of sound in the standard atmosphere at each altitude.
    ''' </summary>
    Private Sub ConvertVelocity()
        ' Each Mach entry is a fixed speed in meters per second for its altitude, so the result
        ' depends on no other input. Mach 1 at sea level is 340.294 m/s, so 1 mach, sea level to
        ' m/s returns 340.294.
        Select Case lbUnitsIn.SelectedItem
            Case "light speed (c)"
                InFactor = 299792458
            Case "mach, sea level"
                InFactor = 340.294
            Case "mach, 10,000 ft"
                InFactor = 328.387
            Case "mach, 20,000 ft"
                InFactor = 316.032
            Case "mach, 30,000 ft"
                InFactor = 303.174
            Case "mach, 36,089 ft"
                InFactor = 295.07
            ' Per-minute and per-hour speeds divide the per-second distance by 60 or 3600.
            ' Kilometers per hour is 1000 / 3600, about 0.277778 m/s.
            Case "kilometers per hour (k/h)"
                InFactor = 1000 / 3600
            Case "kilometers per minute (k/min)"
                InFactor = 1000 / 60
            Case "kilometers per second (k/s)"
                InFactor = 1000
            Case "meters per hour (m/h)"
                InFactor = 1 / 3600
            Case "meters per minute (m/min)"
                InFactor = 1 / 60
            Case "meters per second (m/s)"
                InFactor = 1
            Case "centimeters per hour (cm/h)"
                InFactor = 0.01 / 3600
            Case "centimeters per minute (cm/min)"
                InFactor = 0.01 / 60
            Case "centimeters per second (cm/s)"
                InFactor = 0.01
            Case "millimeters per hour (mm/h)"
                InFactor = 0.001 / 3600
            Case "millimeters per minute (mm/min)"
                InFactor = 0.001 / 60
            Case "millimeters per second (mm/s)"
                InFactor = 0.001
            ' Mile rates start from 1609.344 m per mile: dividing by 3600 gives 0.44704 for mph
            ' and by 60 gives 26.8224 for mi/min. Feet per minute is likewise 0.3048 / 60 =
            ' 0.00508.
            Case "miles per hour (mph)"
                InFactor = 0.44704
            Case "miles per minute (mi/min)"
                InFactor = 26.8224
            Case "miles per second (mps)"
                InFactor = 1609.344
            Case "feet per hour (fph)"
                InFactor = 0.3048 / 3600
            Case "feet per minute (ft/min)"
                InFactor = 0.00508
            Case "feet per second (fps)"
                InFactor = 0.3048
            Case "inches per hour (iph)"
                InFactor = 0.0254 / 3600
            Case "inches per minute (in/min)"
                InFactor = 0.0254 / 60
            Case "inches per second (ips)"
                InFactor = 0.0254
            ' A knot is one nautical mile, 1852 m, per hour, about 0.514444 m/s.
            Case "knots (kn)"
                InFactor = 1852 / 3600
        End Select
        ' Output side of the same table; an entry added above needs its twin here.
        Select Case lbUnitsOut.SelectedItem
            Case "light speed (c)"
                OutFactor = 299792458
            Case "mach, sea level"
                OutFactor = 340.294
            Case "mach, 10,000 ft"
                OutFactor = 328.387
            Case "mach, 20,000 ft"
                OutFactor = 316.032
            Case "mach, 30,000 ft"
                OutFactor = 303.174
            Case "mach, 36,089 ft"
                OutFactor = 295.07
            Case "kilometers per hour (k/h)"
                OutFactor = 1000 / 3600
            Case "kilometers per minute (k/min)"
                OutFactor = 1000 / 60
            Case "kilometers per second (k/s)"
                OutFactor = 1000
            Case "meters per hour (m/h)"
                OutFactor = 1 / 3600
            Case "meters per minute (m/min)"
                OutFactor = 1 / 60
            Case "meters per second (m/s)"
                OutFactor = 1
            Case "centimeters per hour (cm/h)"
                OutFactor = 0.01 / 3600
            Case "centimeters per minute (cm/min)"
                OutFactor = 0.01 / 60
            Case "centimeters per second (cm/s)"
                OutFactor = 0.01
            Case "millimeters per hour (mm/h)"
                OutFactor = 0.001 / 3600
            Case "millimeters per minute (mm/min)"
                OutFactor = 0.001 / 60
            Case "millimeters per second (mm/s)"
                OutFactor = 0.001
            Case "miles per hour (mph)"
                OutFactor = 0.44704
            Case "miles per minute (mi/min)"
                OutFactor = 26.8224
            Case "miles per second (mps)"
                OutFactor = 1609.344
            Case "feet per hour (fph)"
                OutFactor = 0.3048 / 3600
            Case "feet per minute (ft/min)"
                OutFactor = 0.00508
            Case "feet per second (fps)"
                OutFactor = 0.3048
            Case "inches per hour (iph)"
                OutFactor = 0.0254 / 3600
            Case "inches per minute (in/min)"
                OutFactor = 0.0254 / 60
            Case "inches per second (ips)"
                OutFactor = 0.0254
            Case "knots (kn)"
                OutFactor = 1852 / 3600
        End Select
        ' Worked case: 100 km/h to mph is (1000 / 3600) / 0.44704 * 100, about 62.1371.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Same steps as the other category buttons, with the ViscosityDynamic key and caption.
    ''' </summary>
    Private Sub btnViscosityDynamic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnViscosityDynamic.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ' The key "ViscosityDynamic" is spelled differently from the caption, so it must match the
        ' key that the lookup code compares against, not the label text.
        ConversionType = "ViscosityDynamic"
        lblConversionCategory.Text = "Dynamic Viscosity Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between dynamic viscosity units; factors are in pascal seconds.
    ''' </summary>
    Private Sub ConvertViscosityDynamic()
        ' The poise is 0.1 Pa·s, and each prefixed poise scales that value: kilopoise is 100,
        ' centipoise is 0.001 and nanopoise is 0.0000000001.
        Select Case lbUnitsIn.SelectedItem
            Case "terapoise (TP)"
                InFactor = 100000000000
            Case "gigapoise (GP)"
                InFactor = 100000000
            Case "megapoise (MP)"
                InFactor = 100000
            Case "kilopoise (kP)"
                InFactor = 100
            Case "poise"
                InFactor = 0.1
            Case "centipoise (cP)"
                InFactor = 0.001
            Case "millipoise (mP)"
                InFactor = 0.0001
            Case "micropoise (µP)"
                InFactor = 0.0000001
            Case "nanopoise (nP)"
                InFactor = 0.0000000001
            Case "pascal second (Pa·S)"
                InFactor = 1
            ' Imperial entries divide force by area. Poundal second per square foot is
            ' 0.138254954376 / 0.09290304, about 1.48816 Pa·s. Pound-force second per square inch
            ' is 4.4482216152605 / 0.00064516, about 6894.76 Pa·s.
            Case "poundal second per square foot"
                InFactor = 0.138254954376 / 0.09290304
            Case "pound-force second per square inch (lbf·s/in²)"
                InFactor = 4.4482216152605 / 0.00064516
            Case "pound-force second per square foot (lbf·s/ft²)"
                InFactor = 4.4482216152605 / 0.09290304
            ' Pound per foot second is mass over length: 0.45359237 kg / 0.3048 m, about 1.48816
            ' Pa·s, which matches the poundal entry to the shown digits. The slug entry reuses the
            ' lbf·s/ft² factor, so those two convert to each other as 1.
            Case "pound per foot second (lb/ft·s))"
                InFactor = 0.45359237 / 0.3048
            Case "slug per foot second slug/(ft·s))"
                InFactor = 4.4482216152605 / 0.09290304
        End Select
        ' Output side of the same table; its factors must equal the input side's for each caption.
        Select Case lbUnitsOut.SelectedItem
            Case "terapoise (TP)"
                OutFactor = 100000000000
            Case "gigapoise (GP)"
                OutFactor = 100000000
            Case "megapoise (MP)"
                OutFactor = 100000
            Case "kilopoise (kP)"
                OutFactor = 100
            Case "poise"
                OutFactor = 0.1
            Case "centipoise (cP)"
                OutFactor = 0.001
            Case "millipoise (mP)"
                OutFactor = 0.0001
            Case "micropoise (µP)"
                OutFactor = 0.0000001
            Case "nanopoise (nP)"
                OutFactor = 0.0000000001
            Case "pascal second (Pa·S)"
                OutFactor = 1
            Case "poundal second per square foot"
                OutFactor = 0.138254954376 / 0.09290304
            Case "pound-force second per square inch (lbf·s/in²)"
                OutFactor = 4.4482216152605 / 0.00064516
            Case "pound-force second per square foot (lbf·s/ft²)"
                OutFactor = 4.4482216152605 / 0.09290304
            Case "pound per foot second (lb/ft·s))"
                OutFactor = 0.45359237 / 0.3048
            Case "slug per foot second slug/(ft·s))"
                OutFactor = 4.4482216152605 / 0.09290304
        End Select
        ' Worked cases: 1 centipoise to pascal seconds is 0.001 / 1 * 1 = 0.001, and 1 poise to
        ' centipoise is 0.1 / 0.001 = 100.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Same steps as the other category buttons, with the ViscosityKinematic key and caption.
    ''' </summary>
    Private Sub btnViscosityKinematic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnViscosityKinematic.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "ViscosityKinematic"
        lblConversionCategory.Text = "Kinematic Viscosity Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between kinematic viscosity units; factors are in square meters per second.
    ''' </summary>
    Private Sub ConvertViscosityKinematic()
        ' The stokes is 1 cm² per second, or 0.0001 m²/s, and the prefixed stokes scale it. A
        ' terastokes is 1e12 × 0.0001 = 100000000, and a centistokes is 0.000001, the same as the
        ' mm²/s entry, so those two convert to each other as 1.
        Select Case lbUnitsIn.SelectedItem
            Case "terastokes (TSt)"
                InFactor = 100000000
            Case "gigastokes (GSt)"
                InFactor = 100000
            Case "megastokes (MSt)"
                InFactor = 100
            Case "kilostokes (kSt)"
                InFactor = 0.1
            Case "stokes (St)"
                InFactor = 0.0001
            Case "centistokes (cSt)"
                InFactor = 0.000001
            Case "millistokes (mSt)"
                InFactor = 0.0000001
            Case "microstokes (µSt)"
                InFactor = 0.0000000001
            Case "nanostokes (nSt)"
                InFactor = 0.0000000000001
            Case "kilometer squared per second (k²/s)"
                InFactor = 1000000
            Case "meter squared per second (m²/s)"
                InFactor = 1
            Case "centimeter squared per second (c²/s)"
                InFactor = 0.0001
            Case "millimeter squared per second (mm²/s)"
                InFactor = 0.000001
            ' Square inch and square foot per second use the area of one square inch (0.00064516
            ' m²) and of one square foot (0.09290304 m²).
            Case "square inch per second (in²/s)"
                InFactor = 0.00064516
            Case "square foot per second (ft²/s)"
                InFactor = 0.09290304
        End Select
        ' Output side of the same table; keep it in step with the input side.
        Select Case lbUnitsOut.SelectedItem
            Case "terastokes (TSt)"
                OutFactor = 100000000
            Case "gigastokes (GSt)"
                OutFactor = 100000
            Case "megastokes (MSt)"
                OutFactor = 100
            Case "kilostokes (kSt)"
                OutFactor = 0.1
            Case "stokes (St)"
                OutFactor = 0.0001
            Case "centistokes (cSt)"
                OutFactor = 0.000001
            Case "millistokes (mSt)"
                OutFactor = 0.0000001
            Case "microstokes (µSt)"
                OutFactor = 0.0000000001
            Case "nanostokes (nSt)"
                OutFactor = 0.0000000000001
            Case "kilometer squared per second (k²/s)"
                OutFactor = 1000000
            Case "meter squared per second (m²/s)"
                OutFactor = 1
            Case "centimeter squared per second (c²/s)"
                OutFactor = 0.0001
            Case "millimeter squared per second (mm²/s)"
                OutFactor = 0.000001
            Case "square inch per second (in²/s)"
                OutFactor = 0.00064516
            Case "square foot per second (ft²/s)"
                OutFactor = 0.09290304
        End Select
        ' Worked case: 1 square foot per second to stokes is 0.09290304 / 0.0001 * 1, about
        ' 929.03.
        Results = InFactor / OutFactor * Qty
    End Sub

End Class
