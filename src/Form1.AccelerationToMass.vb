Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Handles clause ties this handler to btnAcceleration alone, so sender is that button,
    ''' though it arrives typed as Object. The other category buttons in this class follow the same
    ''' four steps with their own key and caption.
    ''' </summary>
    Private Sub btnAcceleration_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAcceleration.Click
        ' Because sender is an Object, Location, Width and Height are looked up at run time
        ' through late binding. The rectangle starts one pixel up and left of the button and is
        ' one pixel larger, so its Right and Bottom equal the button's. For example, a button at
        ' (10, 20) sized 75 by 23 gives (9, 19, 76, 24), with a right edge of 85 and a bottom of
        ' 43.
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        ' Invalidate only marks the group box for repainting. The paint runs later on the message
        ' loop, after this handler has also set the category key, the caption and the unit lists.
        grpConversionCategories.Invalidate()
        ' ConversionType holds the category as a plain string, so its spelling must match exactly
        ' wherever it is compared. It is assigned before SetupUnits is called.
        ConversionType = "Acceleration"
        lblConversionCategory.Text = "Acceleration Category"
        ' SetupUnits runs last, once ConversionType and the caption already name the new category.
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between acceleration units; factors are in meters per second squared. An
    ''' hour-minute unit is a length per hour per minute, e.g. km/h-m is 1000 / 216000 m/s².
    ''' </summary>
    Private Sub ConvertAcceleration()
        ' SelectedItem is an Object compared against string literals. An item that matches no Case
        ' leaves InFactor unchanged. InFactor is a form member rather than a local, so it keeps
        ' whatever an earlier conversion stored there.
        Select Case lbUnitsIn.SelectedItem
            ' Galileo and cm/s² share one Case and one factor, so converting from one to the other
            ' returns Qty unchanged.
            Case "centimeter per second squared (cm/s²)", "galileo (gal)"
                InFactor = 0.01
            Case "centimeter per hour-minute (cm/h-m)"
                ' An hour-minute is 3600 s times 60 s, which is 216000 s². So 1 cm/h-m is 0.01 /
                ' 216000, about 4.63e-8 m/s².
                InFactor = 0.01 / 216000
            Case "centimeter per hour-second (cm/h-s)"
                ' An hour-second is 3600 s², so 1 cm/h-s is 0.01 / 3600, about 2.78e-6 m/s².
                InFactor = 0.01 / 3600
            Case "foot per second squared (ft/s²)"
                InFactor = 0.3048
            Case "foot per hour-minute (ft/h-m)"
                InFactor = 0.3048 / 216000
            Case "foot per hour-second (ft/h-s)"
                InFactor = 0.3048 / 3600
            Case "free fall, gravity (g)"
                ' Standard gravity in m/s². One g to ft/s² gives 9.80665 / 0.3048 * 1, about
                ' 32.174.
                InFactor = 9.80665
            Case "inch per second squared (in/s²)"
                InFactor = 0.0254
            Case "inch per hour-minute (in/h-m)"
                InFactor = 0.0254 / 216000
            Case "inch per hour-second (in/h-s)"
                InFactor = 0.0254 / 3600
            Case "kilometer per second squared (km/s²)"
                InFactor = 1000
            Case "kilometer per hour-minute (km/h-m)"
                InFactor = 1000 / 216000
            Case "kilometer per hour-second (km/h-s)"
                ' 1 km/h-s is 1000 / 3600, about 0.2778 m/s², which is the same as 1 km/h gained
                ' per second.
                InFactor = 1000 / 3600
            Case "meter per second squared (m/s²)"
                InFactor = 1
            Case "meter per hour-minute (m/h-m)"
                InFactor = 1 / 216000
            Case "meter per hour-second (m/h-s)"
                InFactor = 1 / 3600
            Case "mile per second squared (mi/s²)"
                ' The mile factor is the international mile in meters. Its hour-minute and
                ' hour-second variants divide this same literal by 216000 and 3600.
                InFactor = 1609.344
            Case "mile per hour-minute (mi/h-m)"
                InFactor = 1609.344 / 216000
            Case "mile per hour-second (mi/h-s)"
                InFactor = 1609.344 / 3600
            Case "millimeter per second squared (mm/s²)"
                InFactor = 0.001
            Case "millimeter per hour-minute (mm/h-m)"
                InFactor = 0.001 / 216000
            Case "millimeter per hour-second (mm/h-s)"
                InFactor = 0.001 / 3600
        End Select
        ' This block repeats the input table label for label. A factor changed in only one block
        ' would make a conversion from a unit to itself return something other than Qty.
        Select Case lbUnitsOut.SelectedItem
            Case "centimeter per second squared (cm/s²)", "galileo (gal)"
                OutFactor = 0.01
            Case "centimeter per hour-minute (cm/h-m)"
                OutFactor = 0.01 / 216000
            Case "centimeter per hour-second (cm/h-s)"
                OutFactor = 0.01 / 3600
            Case "foot per second squared (ft/s²)"
                OutFactor = 0.3048
            Case "foot per hour-minute (ft/h-m)"
                OutFactor = 0.3048 / 216000
            Case "foot per hour-second (ft/h-s)"
                OutFactor = 0.3048 / 3600
            Case "free fall, gravity (g)"
                OutFactor = 9.80665
            Case "inch per second squared (in/s²)"
                OutFactor = 0.0254
            Case "inch per hour-minute (in/h-m)"
                OutFactor = 0.0254 / 216000
            Case "inch per hour-second (in/h-s)"
                OutFactor = 0.0254 / 3600
            Case "kilometer per second squared (km/s²)"
                OutFactor = 1000
            Case "kilometer per hour-minute (km/h-m)"
                OutFactor = 1000 / 216000
            Case "kilometer per hour-second (km/h-s)"
                OutFactor = 1000 / 3600
            Case "meter per second squared (m/s²)"
                OutFactor = 1
            Case "meter per hour-minute (m/h-m)"
                OutFactor = 1 / 216000
            Case "meter per hour-second (m/h-s)"
                OutFactor = 1 / 3600
            Case "mile per second squared (mi/s²)"
                OutFactor = 1609.344
            Case "mile per hour-minute (mi/h-m)"
                OutFactor = 1609.344 / 216000
            Case "mile per hour-second (mi/h-s)"
                OutFactor = 1609.344 / 3600
            Case "millimeter per second squared (mm/s²)"
                OutFactor = 0.001
            Case "millimeter per hour-minute (mm/h-m)"
                OutFactor = 0.001 / 216000
            Case "millimeter per hour-second (mm/h-s)"
                OutFactor = 0.001 / 3600
        End Select
        ' Each factor is how many m/s² one unit holds, so the ratio converts directly. For
        ' example, 2 ft/s² to in/s² is 0.3048 / 0.0254 * 2 = 24. A Qty of zero gives zero for
        ' every pair.
        Results = InFactor / OutFactor * Qty
    End Sub

    Private Sub btnAngle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAngle.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Angle"
        lblConversionCategory.Text = "Angle Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between angle units; factors are in degrees. The mil is 1/6400 of a revolution,
    ''' and grade and gradian both name 1/400 of a revolution.
    ''' </summary>
    Private Sub ConvertAngle()
        ' "circumference" and "revolution (r)" both name 360 degrees. Grade and gradian are 360 /
        ' 400 = 0.9 degrees.
        Select Case lbUnitsIn.SelectedItem
            Case "circumference", "revolution (r)"
                InFactor = 360
            Case "degree (º)"
                InFactor = 1
            Case "grade", "gradian (grad)"
                InFactor = 0.9
            Case "mil"
                ' 360 / 6400 is 0.05625 degrees per mil. One radian in mils is 57.29578 / 0.05625,
                ' about 1018.6.
                InFactor = 360 / 6400
            Case "minute (')"
                ' A minute of arc is 1/60 degree. The second below is 1/3600 degree, and its list
                ' label is written with two apostrophes.
                InFactor = 1 / 60
            Case "quadrant"
                InFactor = 90
            Case "radian (rad)"
                ' 180 / π is about 57.29578 degrees per radian. It is computed from Math.PI at run
                ' time rather than written as a literal.
                InFactor = 180 / Math.PI
            Case "second ('')"
                InFactor = 1 / 3600
        End Select
        ' The output table mirrors the input table, so both Select blocks must list the same
        ' labels with the same factors.
        Select Case lbUnitsOut.SelectedItem
            Case "circumference", "revolution (r)"
                OutFactor = 360
            Case "degree (º)"
                OutFactor = 1
            Case "grade", "gradian (grad)"
                OutFactor = 0.9
            Case "mil"
                OutFactor = 360 / 6400
            Case "minute (')"
                OutFactor = 1 / 60
            Case "quadrant"
                OutFactor = 90
            Case "radian (rad)"
                OutFactor = 180 / Math.PI
            Case "second ('')"
                OutFactor = 1 / 3600
        End Select
        ' For example, 90 degrees to gradians gives 1 / 0.9 * 90 = 100, and to quadrants gives 1 /
        ' 90 * 90 = 1.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Same pattern as the acceleration button. The key "AngularVelocity" has no space, while the
    ''' caption does.
    ''' </summary>
    Private Sub btnAngularVelocity_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAngularVelocity.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "AngularVelocity"
        lblConversionCategory.Text = "Angular Velocity Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between angular velocity units; factors are in degrees per second.
    ''' </summary>
    Private Sub ConvertAngularVelocity()
        ' The base is one degree per second. Each radian factor divides 180 / π by the seconds in
        ' its period: 60, 3600 or 86400.
        Select Case lbUnitsIn.SelectedItem
            Case "radians per second (rad/s)"
                InFactor = 180 / Math.PI
            Case "radians per minute (rad/min)"
                InFactor = 180 / Math.PI / 60
            Case "radians per hour (rad/h)"
                InFactor = 180 / Math.PI / 3600
            Case "radians per day (rad/d)"
                InFactor = 180 / Math.PI / 86400
            Case "degrees per second (deg/s)"
                InFactor = 1
            Case "degrees per minute (deg/min)"
                InFactor = 1 / 60
            Case "degrees per hour (deg/h)"
                InFactor = 1 / 3600
            Case "degrees per day (deg/d)"
                ' 86400 seconds per day, so 1 deg/d is about 1.157e-5 deg/s.
                InFactor = 1 / 86400
            Case "revolutions per second (rps)"
                InFactor = 360
            Case "revolutions per minute (rpm)"
                ' 360 degrees per revolution over 60 seconds gives 6. The per-hour factor below is
                ' written as the literal 0.1, which is 360 / 3600.
                InFactor = 6
            Case "revolutions per hour (rph)"
                InFactor = 0.1
            Case "revolutions per day (rpd)"
                ' 360 / 86400 is about 0.004167 degrees per second for one revolution per day.
                InFactor = 360 / 86400
        End Select
        Select Case lbUnitsOut.SelectedItem
            Case "radians per second (rad/s)"
                OutFactor = 180 / Math.PI
            Case "radians per minute (rad/min)"
                OutFactor = 180 / Math.PI / 60
            Case "radians per hour (rad/h)"
                OutFactor = 180 / Math.PI / 3600
            Case "radians per day (rad/d)"
                OutFactor = 180 / Math.PI / 86400
            Case "degrees per second (deg/s)"
                OutFactor = 1
            Case "degrees per minute (deg/min)"
                OutFactor = 1 / 60
            Case "degrees per hour (deg/h)"
                OutFactor = 1 / 3600
            Case "degrees per day (deg/d)"
                OutFactor = 1 / 86400
            Case "revolutions per second (rps)"
                OutFactor = 360
            Case "revolutions per minute (rpm)"
                OutFactor = 6
            Case "revolutions per hour (rph)"
                OutFactor = 0.1
            Case "revolutions per day (rpd)"
                OutFactor = 360 / 86400
        End Select
        ' For example, 60 rpm to rad/s is 6 / 57.29578 * 60, about 6.2832, which is 2π.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Converts Qty between flow volume units; each factor is how many of that unit make one cubic
    ''' meter per second, so Results = Qty * (OutFactor / InFactor), the formula the Print command
    ''' prints. The gasoline units take a density of 737.22 kg/m³ at 15.5 ºC.
    ''' </summary>
    Private Sub ConvertFlowVolume()
        ' Here each factor counts how many of the unit make one m³/s, the reverse of the
        ' categories above, so the ratio is flipped at the end. Within a unit, the per-minute
        ' factor is 60 times the per-second one, per-hour 3600 times and per-day 86400 times.
        Select Case lbUnitsIn.SelectedItem
            Case "milliliters per day (mL/d)"
                ' One milliliter is one cubic centimeter, so the mL and cm³ cases carry identical
                ' factors. The kL and m³ cases match each other in the same way.
                InFactor = 86400000000
            Case "milliliters per hour (mL/h)"
                InFactor = 3600000000
            Case "milliliters per minute (mL/min)"
                InFactor = 60000000
            Case "milliliters per second (mL/s)"
                InFactor = 1000000
            Case "liter per day (L/d)"
                InFactor = 86400000
            Case "liter per hour (L/h)"
                InFactor = 3600000
            Case "liter per minute (L/min)"
                InFactor = 60000
            Case "liter per second (L/s)"
                InFactor = 1000
            Case "kiloliters per day (kL/d)"
                InFactor = 86400
            Case "kiloliters per hour (kL/h)"
                InFactor = 3600
            Case "kiloliters per minute (kL/min)"
                InFactor = 60
            Case "kiloliters per second (kL/s)"
                InFactor = 1
            Case "ounces (U.K.) per day (oz/d)"
                ' The U.K. fluid ounce is 0.0000284130625 m³, which is the U.K. gallon of
                ' 0.00454609 m³ divided by 160.
                InFactor = 86400 / 0.0000284130625
            Case "ounces (U.K.) per hour (oz/h)"
                InFactor = 3600 / 0.0000284130625
            Case "ounces (U.K.) per minute (oz/min)"
                InFactor = 60 / 0.0000284130625
            Case "ounces (U.K.) per second (oz/s)"
                InFactor = 1 / 0.0000284130625
            Case "gallon (U.K.) per day (gpd)"
                InFactor = 86400 / 0.00454609
            Case "gallon (U.K.) per hour (gph)"
                InFactor = 3600 / 0.00454609
            Case "gallon (U.K.) per minute (gpm)"
                InFactor = 60 / 0.00454609
            Case "gallon (U.K.) per second (gps)"
                InFactor = 1 / 0.00454609
            Case "ounces (U.S.) per day (oz/d)"
                ' The U.S. fluid ounce is 0.0000295735295625 m³, which is the U.S. gallon of
                ' 0.003785411784 m³ divided by 128.
                InFactor = 86400 / 0.0000295735295625
            Case "ounces (U.S.) per hour (oz/h)"
                InFactor = 3600 / 0.0000295735295625
            Case "ounces (U.S.) per minute (oz/min)"
                InFactor = 60 / 0.0000295735295625
            Case "ounces (U.S.) per second (oz/s)"
                InFactor = 1 / 0.0000295735295625
            Case "gallon (U.S.) per day (gpd)"
                InFactor = 86400 / 0.003785411784
            Case "gallon (U.S.) per hour (gph)"
                InFactor = 3600 / 0.003785411784
            Case "gallon (U.S.) per minute (gpm)"
                InFactor = 60 / 0.003785411784
            Case "gallon (U.S.) per second (gps)"
                InFactor = 1 / 0.003785411784
            Case "barrels per day (brl/d)"
                ' The barrel here is 0.158987294928 m³, exactly 42 U.S. gallons of 0.003785411784
                ' m³.
                InFactor = 86400 / 0.158987294928
            Case "barrels per hour (brl/h)"
                InFactor = 3600 / 0.158987294928
            Case "barrels per minute (brl/min)"
                InFactor = 60 / 0.158987294928
            Case "barrels per second (brl/s)"
                InFactor = 1 / 0.158987294928
            Case "cubic inch per day (in³/d)"
                ' The cubic units divide by the cubes of the linear sizes: 0.0254³ =
                ' 0.000016387064, 0.3048³ = 0.028316846592 and 0.9144³ = 0.764554857984.
                InFactor = 86400 / 0.000016387064
            Case "cubic inch per hour (in³/h)"
                InFactor = 3600 / 0.000016387064
            Case "cubic inch per minute (in³/min)"
                InFactor = 60 / 0.000016387064
            Case "cubic inch per second (in³/s)"
                InFactor = 1 / 0.000016387064
            Case "cubic foot per day (ft³/d)"
                InFactor = 86400 / 0.028316846592
            Case "cubic foot per hour (ft³/h)"
                InFactor = 3600 / 0.028316846592
            Case "cubic foot per minute (ft³/min)"
                InFactor = 60 / 0.028316846592
            Case "cubic foot per second (ft³/s)"
                InFactor = 1 / 0.028316846592
            Case "cubic yard per day (yd³/d)"
                InFactor = 86400 / 0.764554857984
            Case "cubic yard per hour (yd³/h)"
                InFactor = 3600 / 0.764554857984
            Case "cubic yard per minute (yd³/min)"
                InFactor = 60 / 0.764554857984
            Case "cubic yard per second (yd³/s)"
                InFactor = 1 / 0.764554857984
            Case "cubic centimeter per day (cm³/d)"
                InFactor = 86400000000
            Case "cubic centimeter per hour (cm³/h)"
                InFactor = 3600000000
            Case "cubic centimeter per minute (cm³/min)"
                InFactor = 60000000
            Case "cubic centimeter per second (cm³/s)"
                InFactor = 1000000
            Case "cubic meter per day (m³/d)"
                InFactor = 86400
            Case "cubic meter per hour (m³/h)"
                InFactor = 3600
            Case "cubic meter per minute (m³/min)"
                InFactor = 60
            Case "cubic meter per second (m³/s)"
                InFactor = 1
            Case "cubic kilometer per day (km³/d)"
                ' A km³ is 1e9 m³, so these factors are below one. One m³/s is 1e-9 km³/s, and per
                ' day that is 86400e-9 = 0.0000864.
                InFactor = 0.0000864
            Case "cubic kilometer per hour (km³/h)"
                InFactor = 0.0000036
            Case "cubic kilometer per minute (km³/min)"
                InFactor = 0.00000006
            Case "cubic kilometer per second (km³/s)"
                InFactor = 0.000000001
            Case "pounds per day (Gasoline at 15.5ºC)(lb/d)"
                ' The gasoline cases turn volume into mass at 737.22 kg per m³. The per-day
                ' literal 63695808 is 737.22 * 86400, the per-hour literal is 737.22 * 3600, and
                ' each pound variant divides its kilogram literal by 0.45359237 kg per pound.
                InFactor = 63695808 / 0.45359237
            Case "pounds per hour (Gasoline at 15.5ºC)(lb/h)"
                InFactor = 2653992 / 0.45359237
            Case "pounds per minute (Gasoline at 15.5ºC)(lb/min)"
                InFactor = 44233.2 / 0.45359237
            Case "pounds per second (Gasoline at 15.5ºC)(lb/s)"
                InFactor = 737.22 / 0.45359237
            Case "kilograms per day (Gasoline at 15.5ºC)(kg/d)"
                InFactor = 63695808
            Case "kilograms per hour (Gasoline at 15.5ºC)(kg/h)"
                InFactor = 2653992
            Case "kilograms per minute (Gasoline at 15.5ºC)(kg/min)"
                InFactor = 44233.2
            Case "kilograms per second (Gasoline at 15.5ºC)(kg/s)"
                InFactor = 737.22
        End Select
        ' The output table must use the same units-per-m³/s convention as the input table, because
        ' the final line divides OutFactor by InFactor.
        Select Case lbUnitsOut.SelectedItem
            Case "milliliters per day (mL/d)"
                OutFactor = 86400000000
            Case "milliliters per hour (mL/h)"
                OutFactor = 3600000000
            Case "milliliters per minute (mL/min)"
                OutFactor = 60000000
            Case "milliliters per second (mL/s)"
                OutFactor = 1000000
            Case "liter per day (L/d)"
                OutFactor = 86400000
            Case "liter per hour (L/h)"
                OutFactor = 3600000
            Case "liter per minute (L/min)"
                OutFactor = 60000
            Case "liter per second (L/s)"
                OutFactor = 1000
            Case "kiloliters per day (kL/d)"
                OutFactor = 86400
            Case "kiloliters per hour (kL/h)"
                OutFactor = 3600
            Case "kiloliters per minute (kL/min)"
                OutFactor = 60
            Case "kiloliters per second (kL/s)"
                OutFactor = 1
            Case "ounces (U.K.) per day (oz/d)"
                OutFactor = 86400 / 0.0000284130625
            Case "ounces (U.K.) per hour (oz/h)"
                OutFactor = 3600 / 0.0000284130625
            Case "ounces (U.K.) per minute (oz/min)"
                OutFactor = 60 / 0.0000284130625
            Case "ounces (U.K.) per second (oz/s)"
                OutFactor = 1 / 0.0000284130625
            Case "gallon (U.K.) per day (gpd)"
                OutFactor = 86400 / 0.00454609
            Case "gallon (U.K.) per hour (gph)"
                OutFactor = 3600 / 0.00454609
            Case "gallon (U.K.) per minute (gpm)"
                OutFactor = 60 / 0.00454609
            Case "gallon (U.K.) per second (gps)"
                OutFactor = 1 / 0.00454609
            Case "ounces (U.S.) per day (oz/d)"
                OutFactor = 86400 / 0.0000295735295625
            Case "ounces (U.S.) per hour (oz/h)"
                OutFactor = 3600 / 0.0000295735295625
            Case "ounces (U.S.) per minute (oz/min)"
                OutFactor = 60 / 0.0000295735295625
            Case "ounces (U.S.) per second (oz/s)"
                OutFactor = 1 / 0.0000295735295625
            Case "gallon (U.S.) per day (gpd)"
                OutFactor = 86400 / 0.003785411784
            Case "gallon (U.S.) per hour (gph)"
                OutFactor = 3600 / 0.003785411784
            Case "gallon (U.S.) per minute (gpm)"
                OutFactor = 60 / 0.003785411784
            Case "gallon (U.S.) per second (gps)"
                OutFactor = 1 / 0.003785411784
            Case "barrels per day (brl/d)"
                OutFactor = 86400 / 0.158987294928
            Case "barrels per hour (brl/h)"
                OutFactor = 3600 / 0.158987294928
            Case "barrels per minute (brl/min)"
                OutFactor = 60 / 0.158987294928
            Case "barrels per second (brl/s)"
                OutFactor = 1 / 0.158987294928
            Case "cubic inch per day (in³/d)"
                OutFactor = 86400 / 0.000016387064
            Case "cubic inch per hour (in³/h)"
                OutFactor = 3600 / 0.000016387064
            Case "cubic inch per minute (in³/min)"
                OutFactor = 60 / 0.000016387064
            Case "cubic inch per second (in³/s)"
                OutFactor = 1 / 0.000016387064
            Case "cubic foot per day (ft³/d)"
                OutFactor = 86400 / 0.028316846592
            Case "cubic foot per hour (ft³/h)"
                OutFactor = 3600 / 0.028316846592
            Case "cubic foot per minute (ft³/min)"
                OutFactor = 60 / 0.028316846592
            Case "cubic foot per second (ft³/s)"
                OutFactor = 1 / 0.028316846592
            Case "cubic yard per day (yd³/d)"
                OutFactor = 86400 / 0.764554857984
            Case "cubic yard per hour (yd³/h)"
                OutFactor = 3600 / 0.764554857984
            Case "cubic yard per minute (yd³/min)"
                OutFactor = 60 / 0.764554857984
            Case "cubic yard per second (yd³/s)"
                OutFactor = 1 / 0.764554857984
            Case "cubic centimeter per day (cm³/d)"
                OutFactor = 86400000000
            Case "cubic centimeter per hour (cm³/h)"
                OutFactor = 3600000000
            Case "cubic centimeter per minute (cm³/min)"
                OutFactor = 60000000
            Case "cubic centimeter per second (cm³/s)"
                OutFactor = 1000000
            Case "cubic meter per day (m³/d)"
                OutFactor = 86400
            Case "cubic meter per hour (m³/h)"
                OutFactor = 3600
            Case "cubic meter per minute (m³/min)"
                OutFactor = 60
            Case "cubic meter per second (m³/s)"
                OutFactor = 1
            Case "cubic kilometer per day (km³/d)"
                OutFactor = 0.0000864
            Case "cubic kilometer per hour (km³/h)"
                OutFactor = 0.0000036
            Case "cubic kilometer per minute (km³/min)"
                OutFactor = 0.00000006
            Case "cubic kilometer per second (km³/s)"
                OutFactor = 0.000000001
            Case "pounds per day (Gasoline at 15.5ºC)(lb/d)"
                OutFactor = 63695808 / 0.45359237
            Case "pounds per hour (Gasoline at 15.5ºC)(lb/h)"
                OutFactor = 2653992 / 0.45359237
            Case "pounds per minute (Gasoline at 15.5ºC)(lb/min)"
                OutFactor = 44233.2 / 0.45359237
            Case "pounds per second (Gasoline at 15.5ºC)(lb/s)"
                OutFactor = 737.22 / 0.45359237
            Case "kilograms per day (Gasoline at 15.5ºC)(kg/d)"
                OutFactor = 63695808
            Case "kilograms per hour (Gasoline at 15.5ºC)(kg/h)"
                OutFactor = 2653992
            Case "kilograms per minute (Gasoline at 15.5ºC)(kg/min)"
                OutFactor = 44233.2
            Case "kilograms per second (Gasoline at 15.5ºC)(kg/s)"
                OutFactor = 737.22
        End Select
        ' For example, 1 L/s to U.S. gpm is 1 * ((60 / 0.003785411784) / 1000), about 15.85. A Qty
        ' of zero gives zero.
        Results = Qty * (OutFactor / InFactor)
    End Sub

    ''' <summary>
    ''' The caption names wavelength as well because the Frequency unit tables also hold wavelength
    ''' units.
    ''' </summary>
    Private Sub btnFrequency_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFrequency.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Frequency"
        lblConversionCategory.Text = "Frequency Wavelength Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between frequency and wavelength units. Each factor is how many of that unit
    ''' make one hertz (frequency) or one meter (wavelength). Between a frequency and a wavelength the
    ''' result is (OutFactor * InFactor * SpeedOfLight) / Qty, with ConversionSide 1 for frequency to
    ''' wavelength and 2 for wavelength to frequency; otherwise ConversionSide is 0 and Results =
    ''' Qty * (OutFactor / InFactor), as the Print command prints them.
    ''' </summary>
    Private Sub ConvertFrequency()
        ' These locals start False on every call, and only a matched wavelength Case sets one
        ' True. An unmatched item leaves its flag False while its factor keeps the value from an
        ' earlier call.
        Dim InIsWavelength As Boolean
        Dim OutIsWavelength As Boolean

        ' Frequency factors count units per hertz, so 1 Hz is 0.001 kHz. Wavelength factors count
        ' units per meter. Matching prefixes therefore share literals, for example 1e-12 for both
        ' THz and Tm.
        Select Case lbUnitsIn.SelectedItem
            Case "terahertz (THz)"
                InFactor = 0.000000000001
            Case "gigahertz (GHz)"
                InFactor = 0.000000001
            Case "megahertz (MHz)"
                InFactor = 0.000001
            Case "kilohertz (kHz)"
                InFactor = 0.001
            ' Hertz and cycles per second share one Case, so converting between them returns Qty.
            Case "Hertz (Hz)", "cycles per second (cps)"
                InFactor = 1
            Case "centihertz (cHz)"
                InFactor = 100
            Case "millihertz (mHz)"
                InFactor = 1000
            Case "microhertz (µHz)"
                InFactor = 1000000
            Case "nanohertz (nHz)"
                InFactor = 1000000000
            Case "wavelength in terameters (Tm)"
                InFactor = 0.000000000001
                InIsWavelength = True
            Case "wavelength in gigameters (Gm)"
                InFactor = 0.000000001
                InIsWavelength = True
            Case "wavelength in megameters (Mm)"
                InFactor = 0.000001
                InIsWavelength = True
            Case "wavelength in kilometers (km)"
                InFactor = 0.001
                InIsWavelength = True
            Case "wavelength in meters (m)"
                InFactor = 1
                InIsWavelength = True
            Case "wavelength in millimeters (mm)"
                InFactor = 1000
                InIsWavelength = True
            Case "wavelength in micrometers (µm)"
                InFactor = 1000000
                InIsWavelength = True
        End Select
        ' The output block sets OutIsWavelength the same way the input block sets InIsWavelength,
        ' and the comparison below reads both flags.
        Select Case lbUnitsOut.SelectedItem
            Case "terahertz (THz)"
                OutFactor = 0.000000000001
            Case "gigahertz (GHz)"
                OutFactor = 0.000000001
            Case "megahertz (MHz)"
                OutFactor = 0.000001
            Case "kilohertz (kHz)"
                OutFactor = 0.001
            Case "Hertz (Hz)", "cycles per second (cps)"
                OutFactor = 1
            Case "centihertz (cHz)"
                OutFactor = 100
            Case "millihertz (mHz)"
                OutFactor = 1000
            Case "microhertz (µHz)"
                OutFactor = 1000000
            Case "nanohertz (nHz)"
                OutFactor = 1000000000
            Case "wavelength in terameters (Tm)"
                OutFactor = 0.000000000001
                OutIsWavelength = True
            Case "wavelength in gigameters (Gm)"
                OutFactor = 0.000000001
                OutIsWavelength = True
            Case "wavelength in megameters (Mm)"
                OutFactor = 0.000001
                OutIsWavelength = True
            Case "wavelength in kilometers (km)"
                OutFactor = 0.001
                OutIsWavelength = True
            Case "wavelength in meters (m)"
                OutFactor = 1
                OutIsWavelength = True
            Case "wavelength in millimeters (mm)"
                OutFactor = 1000
                OutIsWavelength = True
            Case "wavelength in micrometers (µm)"
                OutFactor = 1000000
                OutIsWavelength = True
        End Select
        ' Equal flags mean both units are frequencies or both are wavelengths, so a plain ratio
        ' applies. For example, 5 MHz to kHz is 5 * (0.001 / 0.000001) = 5000.
        If InIsWavelength = OutIsWavelength Then
            ConversionSide = 0
            ' ConversionSide is reset to 0 on this branch so that a value left by an earlier cross
            ' conversion does not remain.
            Results = Qty * (OutFactor / InFactor)
        Else
            ' Frequency times wavelength equals the speed of light, so the quantity is inverted.
            ' Qty / InFactor is the input in hertz or meters, SpeedOfLight divides by that, and
            ' OutFactor scales to the output unit. For example, 1 mm to GHz is (1e-9 * 1000 *
            ' 299792458) / 1, about 299.79. A Qty of zero divides by zero here.
            SpeedOfLight = 299792458
            ' Only this branch sets SpeedOfLight, a form member, in meters per second, to match
            ' the per-meter and per-hertz factors. OutIsWavelength True means frequency in and
            ' wavelength out, which gives ConversionSide 1.
            If OutIsWavelength Then
                ConversionSide = 1
            Else
                ConversionSide = 2
            End If
            ' e.g. 1 MHz to meters: (1 * 0.000001 * 299792458) / 1 = 299.792458.
            Results = (OutFactor * InFactor * SpeedOfLight) / Qty
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the other category buttons, with the key "Illuminance".
    ''' </summary>
    Private Sub btnIlluminance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnIlluminance.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Illuminance"
        lblConversionCategory.Text = "Illuminance Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between illuminance units; factors are in lux (lumens per square meter).
    ''' </summary>
    Private Sub ConvertIlluminance()
        ' The factors are lux per unit. Each per-area unit divides by its area in square meters:
        ' 0.09290304 = 0.3048², 0.00064516 = 0.0254² and 0.83612736 = 0.9144².
        Select Case lbUnitsIn.SelectedItem
            Case "footcandle (fc)", "lumen per square foot (lm/ft²)"
                InFactor = 1 / 0.09290304
            Case "lumen per square centimeter (lm/cm²)", "phot (ph)"
                ' One square meter is 10000 cm², so the phot and lm/cm² are both 10000 lux.
                InFactor = 10000
            Case "lumen per square inch (lm/in²)"
                InFactor = 1 / 0.00064516
            Case "lumen per square meter (lm/m²)", "lux (lx)"
                InFactor = 1
            Case "lumen per square yard (lm/yd²)"
                InFactor = 1 / 0.83612736
        End Select
        ' The output block repeats the same alias pairs, so footcandle to lm/ft² returns Qty.
        Select Case lbUnitsOut.SelectedItem
            Case "footcandle (fc)", "lumen per square foot (lm/ft²)"
                OutFactor = 1 / 0.09290304
            Case "lumen per square centimeter (lm/cm²)", "phot (ph)"
                OutFactor = 10000
            Case "lumen per square inch (lm/in²)"
                OutFactor = 1 / 0.00064516
            Case "lumen per square meter (lm/m²)", "lux (lx)"
                OutFactor = 1
            Case "lumen per square yard (lm/yd²)"
                OutFactor = 1 / 0.83612736
        End Select
        ' For example, 100 lux to footcandles is 1 / 10.7639 * 100, about 9.29.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Same pattern as the other category buttons, with the key "Inductance".
    ''' </summary>
    Private Sub btnInductance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInductance.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Inductance"
        lblConversionCategory.Text = "Inductance Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between inductance units; factors are in henries.
    ''' </summary>
    Private Sub ConvertInductance()
        ' The prefixed henry factors are powers of ten of the henry, from 1e12 for tera down to
        ' 1e-9 for nano.
        Select Case lbUnitsIn.SelectedItem
            Case "terahenry (TH)"
                InFactor = 1000000000000
            Case "megahenry (MH)"
                InFactor = 1000000
            Case "kilohenry (kH)"
                InFactor = 1000
            Case "Henry (H)"
                InFactor = 1
            Case "centihenry (cH)"
                InFactor = 0.01
            Case "millihenry (mH)"
                InFactor = 0.001
            Case "microhenry (µH)"
                InFactor = 0.000001
            Case "nanohenry (nH)"
                InFactor = 0.000000001
            ' The abhenry shares the nanohenry factor of 1e-9 H, so converting between them
            ' returns Qty. Both labels for each CGS unit land in the same Case.
            Case "abhenry", "EMU of inductance (abhenry)"
                InFactor = 0.000000001
            Case "stathenry", "ESU of inductance (stathenry)"
                ' Tracing 1 stathenry to henries gives 898755178736.8176 / 1 * 1, about 8.99e11 H.
                ' To abhenries it is about 8.99e20.
                InFactor = 898755178736.8176
        End Select
        Select Case lbUnitsOut.SelectedItem
            Case "terahenry (TH)"
                OutFactor = 1000000000000
            Case "megahenry (MH)"
                OutFactor = 1000000
            Case "kilohenry (kH)"
                OutFactor = 1000
            Case "Henry (H)"
                OutFactor = 1
            Case "centihenry (cH)"
                OutFactor = 0.01
            Case "millihenry (mH)"
                OutFactor = 0.001
            Case "microhenry (µH)"
                OutFactor = 0.000001
            Case "nanohenry (nH)"
                OutFactor = 0.000000001
            Case "abhenry", "EMU of inductance (abhenry)"
                OutFactor = 0.000000001
            Case "stathenry", "ESU of inductance (stathenry)"
                OutFactor = 898755178736.8176
        End Select
        ' For example, 250 mH to H is 0.001 / 1 * 250 = 0.25.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Same pattern as the other category buttons, with the key "Linear".
    ''' </summary>
    Private Sub btnLinear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLinear.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Linear"
        lblConversionCategory.Text = "Linear Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between length units; factors are in meters. "MIL" is the Scandinavian mil of
    ''' 10 km and "mil (mil)" the thousandth of an inch.
    ''' </summary>
    Private Sub ConvertLinear()
        ' The factors are meters per unit. Several labels share a value: span, cloth span and
        ' quarter (Brit.) are 0.2286; line (Brit.) and en are 0.0254 / 12; Ramden's link equals
        ' the foot. Converting between any two of a group returns Qty.
        Select Case lbUnitsIn.SelectedItem
            Case "MIL"
                InFactor = 10000
            Case "kilometer (km)"
                InFactor = 1000
            Case "hectometer (hm)"
                InFactor = 100
            Case "dekameter (dkm)"
                InFactor = 10
            Case "meter (m)"
                InFactor = 1
            Case "decimeter (dm)"
                InFactor = 0.1
            Case "centimeter (cm)"
                InFactor = 0.01
            Case "millimeter (mm)"
                InFactor = 0.001
            Case "micrometer (µm)", "micron (µ)"
                ' Micrometer and micron share a Case at 1e-6 m.
                InFactor = 0.000001
            Case "nanometer (nm)"
                InFactor = 0.000000001
            Case "ångström (Å)"
                InFactor = 0.0000000001
            Case "fermi (fm)", "femtometer (fm)"
                InFactor = 0.000000000000001
            Case "microinch (µin)"
                InFactor = 0.0000000254
            Case "mil (mil)"
                ' The mil is a thousandth of an inch (0.0000254 m), the microinch a millionth, and
                ' the caliber a hundredth (0.000254 m).
                InFactor = 0.0000254
            Case "caliber (cal)"
                InFactor = 0.000254
            Case "inch (in)"
                InFactor = 0.0254
            Case "foot (ft)"
                InFactor = 0.3048
            Case "yard (yd)"
                InFactor = 0.9144
            Case "mile (mi)"
                InFactor = 1609.344
            Case "cubit"
                InFactor = 0.4572
            Case "fathom (fth)"
                InFactor = 1.8288
            Case "furlong (fr)"
                InFactor = 201.168
            Case "mile, nautical (M)"
                InFactor = 1852
            Case "league, nautical (lg)"
                InFactor = 5556
            Case "league (lg)"
                InFactor = 4828.032
            Case "astronomical unit (au)"
                InFactor = 149597870700
            Case "light year (lyr)"
                ' This literal is 299792458 m/s * 86400 s * 365.25 days = 9460730472580800 m.
                InFactor = 9460730472580800
            Case "parsec (pc)"
                ' 648000 is the number of arcseconds in 180 degrees, so au * 648000 / π is the au
                ' divided by one arcsecond in radians, about 3.0857e16 m. The kilo and mega cases
                ' multiply this by 1000 and 1e6.
                InFactor = 149597870700 * 648000 / Math.PI
            Case "kiloparsec (kpsec)"
                InFactor = 149597870700 * 648000 / Math.PI * 1000
            Case "megaparsec (Mpsec)"
                InFactor = 149597870700 * 648000 / Math.PI * 1000000
            Case "foot, US surveyer (ft)"
                ' The U.S. survey foot is 1200 / 3937, about 0.3048006 m. The survey mile is 5280
                ' of them, 6336000 / 3937, about 1609.347 m.
                InFactor = 1200 / 3937
            Case "mile US surveyer foot (mi)"
                InFactor = 6336000 / 3937
            Case "cable lenght"
                InFactor = 219.456
            Case "chain, Gunter's (ch)"
                ' Gunter's chain is 66 ft (20.1168 m) and its link is a hundredth of that.
                ' Ramden's chain is 100 ft and its link one foot.
                InFactor = 20.1168
            Case "chain, Ramden's (ch)"
                InFactor = 30.48
            Case "link, Gunter's (lk)"
                InFactor = 0.201168
            Case "link, Ramden's (lk)"
                InFactor = 0.3048
            Case "barleycorn"
                ' A barleycorn is a third of an inch.
                InFactor = 0.0254 / 3
            Case "cloth nail"
                InFactor = 0.05715
            Case "cloth span"
                InFactor = 0.2286
            Case "palm"
                InFactor = 0.0762
            Case "hand"
                InFactor = 0.1016
            Case "pace"
                InFactor = 0.762
            Case "span"
                InFactor = 0.2286
            Case "rod", "pole", "perch", "pole (Brit.)"
                InFactor = 5.0292
            Case "pica(computer)"
                ' The computer pica is 1/6 inch and the computer point 1/72 inch, so one pica is
                ' (0.0254 / 6) / (0.0254 / 72) = 12 points.
                InFactor = 0.0254 / 6
            Case "pica(printer)"
                InFactor = 0.0042175176
            Case "point(computer)"
                InFactor = 0.0254 / 72
            Case "point(printer)"
                InFactor = 0.0003514598
            Case "rope (Brit.)"
                InFactor = 6.096
            Case "quarter (Brit.)"
                InFactor = 0.2286
            Case "line (Brit.)"
                InFactor = 0.0254 / 12
            Case "aln"
                InFactor = 0.5938
            Case "arpentlin"
                InFactor = 58.471308
            Case "en (en)"
                InFactor = 0.0254 / 12
            Case "famn"
                InFactor = 1.7814
            Case "ken"
                ' 60 / 33 is about 1.818 m.
                InFactor = 60 / 33
        End Select
        ' The output table mirrors the input table label for label. A label added to one block
        ' only would convert in one direction with a stale factor in the other.
        Select Case lbUnitsOut.SelectedItem
            Case "MIL"
                OutFactor = 10000
            Case "kilometer (km)"
                OutFactor = 1000
            Case "hectometer (hm)"
                OutFactor = 100
            Case "dekameter (dkm)"
                OutFactor = 10
            Case "meter (m)"
                OutFactor = 1
            Case "decimeter (dm)"
                OutFactor = 0.1
            Case "centimeter (cm)"
                OutFactor = 0.01
            Case "millimeter (mm)"
                OutFactor = 0.001
            Case "micrometer (µm)", "micron (µ)"
                OutFactor = 0.000001
            Case "nanometer (nm)"
                OutFactor = 0.000000001
            Case "ångström (Å)"
                OutFactor = 0.0000000001
            Case "fermi (fm)", "femtometer (fm)"
                OutFactor = 0.000000000000001
            Case "microinch (µin)"
                OutFactor = 0.0000000254
            Case "mil (mil)"
                OutFactor = 0.0000254
            Case "caliber (cal)"
                OutFactor = 0.000254
            Case "inch (in)"
                OutFactor = 0.0254
            Case "foot (ft)"
                OutFactor = 0.3048
            Case "yard (yd)"
                OutFactor = 0.9144
            Case "mile (mi)"
                OutFactor = 1609.344
            Case "cubit"
                OutFactor = 0.4572
            Case "fathom (fth)"
                OutFactor = 1.8288
            Case "furlong (fr)"
                OutFactor = 201.168
            Case "mile, nautical (M)"
                OutFactor = 1852
            Case "league, nautical (lg)"
                OutFactor = 5556
            Case "league (lg)"
                OutFactor = 4828.032
            Case "astronomical unit (au)"
                OutFactor = 149597870700
            Case "light year (lyr)"
                OutFactor = 9460730472580800
            Case "parsec (pc)"
                OutFactor = 149597870700 * 648000 / Math.PI
            Case "kiloparsec (kpsec)"
                OutFactor = 149597870700 * 648000 / Math.PI * 1000
            Case "megaparsec (Mpsec)"
                OutFactor = 149597870700 * 648000 / Math.PI * 1000000
            Case "foot, US surveyer (ft)"
                OutFactor = 1200 / 3937
            Case "mile US surveyer foot (mi)"
                OutFactor = 6336000 / 3937
            Case "cable lenght"
                OutFactor = 219.456
            Case "chain, Gunter's (ch)"
                OutFactor = 20.1168
            Case "chain, Ramden's (ch)"
                OutFactor = 30.48
            Case "link, Gunter's (lk)"
                OutFactor = 0.201168
            Case "link, Ramden's (lk)"
                OutFactor = 0.3048
            Case "barleycorn"
                OutFactor = 0.0254 / 3
            Case "cloth nail"
                OutFactor = 0.05715
            Case "cloth span"
                OutFactor = 0.2286
            Case "palm"
                OutFactor = 0.0762
            Case "hand"
                OutFactor = 0.1016
            Case "pace"
                OutFactor = 0.762
            Case "span"
                OutFactor = 0.2286
            Case "rod", "pole", "perch", "pole (Brit.)"
                OutFactor = 5.0292
            Case "pica(computer)"
                OutFactor = 0.0254 / 6
            Case "pica(printer)"
                OutFactor = 0.0042175176
            Case "point(computer)"
                OutFactor = 0.0254 / 72
            Case "point(printer)"
                OutFactor = 0.0003514598
            Case "rope (Brit.)"
                OutFactor = 6.096
            Case "quarter (Brit.)"
                OutFactor = 0.2286
            Case "line (Brit.)"
                OutFactor = 0.0254 / 12
            Case "aln"
                OutFactor = 0.5938
            Case "arpentlin"
                OutFactor = 58.471308
            Case "en (en)"
                OutFactor = 0.0254 / 12
            Case "famn"
                OutFactor = 1.7814
            Case "ken"
                OutFactor = 60 / 33
        End Select
        ' For example, 1 mile to feet is 1609.344 / 0.3048 * 1 = 5280. A Qty of zero gives zero.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Same pattern as the other category buttons, with the key "Luminance".
    ''' </summary>
    Private Sub btnLuminance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLuminance.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Luminance"
        lblConversionCategory.Text = "Luminance Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between luminance units; factors are in candelas per square meter. The lumen
    ''' per area units are the luminance of a perfectly diffusing surface emitting that flux (1 lm/m²
    ''' = 1 apostilb, 1 lm/cm² = 1 lambert).
    ''' </summary>
    Private Sub ConvertLuminance()
        ' The apostilb group is 1 / π, about 0.3183 cd/m². Apostilb, blondel and lm/m² share this
        ' one Case, so converting among them returns Qty.
        Select Case lbUnitsIn.SelectedItem
            Case "apostilb (asb)", "blondel", "lumen per square meter (lm/m²)"
                InFactor = 1 / Math.PI
            Case "candela per square centimeter (cd/cm²)", "stilb (sb)"
                ' One stilb is one candela per square centimeter, or 10000 cd/m².
                InFactor = 10000
            Case "candela per square foot (cd/ft²)"
                InFactor = 1 / 0.09290304
            Case "candela per square inch (cd/in²)"
                InFactor = 1 / 0.00064516
            Case "candela per square meter (cd/m²)", "nit (nt)"
                InFactor = 1
            Case "candela per square yard (cd/yd²)"
                InFactor = 1 / 0.83612736
            Case "footlambert (fL)"
                ' The footlambert is 1 / π candela per square foot: 1 / π / 0.09290304, about
                ' 3.4263 cd/m².
                InFactor = 1 / Math.PI / 0.09290304
            Case "lambert (L)", "lumen per square centimeter (lm/cm²)"
                ' The lambert is 10000 / π, about 3183.1 cd/m².
                InFactor = 10000 / Math.PI
        End Select
        Select Case lbUnitsOut.SelectedItem
            Case "apostilb (asb)", "blondel", "lumen per square meter (lm/m²)"
                OutFactor = 1 / Math.PI
            Case "candela per square centimeter (cd/cm²)", "stilb (sb)"
                OutFactor = 10000
            Case "candela per square foot (cd/ft²)"
                OutFactor = 1 / 0.09290304
            Case "candela per square inch (cd/in²)"
                OutFactor = 1 / 0.00064516
            Case "candela per square meter (cd/m²)", "nit (nt)"
                OutFactor = 1
            Case "candela per square yard (cd/yd²)"
                OutFactor = 1 / 0.83612736
            Case "footlambert (fL)"
                OutFactor = 1 / Math.PI / 0.09290304
            Case "lambert (L)", "lumen per square centimeter (lm/cm²)"
                OutFactor = 10000 / Math.PI
        End Select
        ' For example, 1 fL to nits is about 3.4263 / 1 * 1 = 3.43, and 1 stilb to lamberts is
        ' 10000 / (10000 / π) = π.
        Results = InFactor / OutFactor * Qty
    End Sub

    ''' <summary>
    ''' Same pattern as the other category buttons, with the key "Mass".
    ''' </summary>
    Private Sub btnMass_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMass.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Mass"
        lblConversionCategory.Text = "Mass Category"
        SetupUnits()
    End Sub

    ''' <summary>
    ''' Converts Qty between mass units; factors are in kilograms. Dyne and poundal are taken as the
    ''' mass that weighs that force under standard gravity (9.80665 m/s²).
    ''' </summary>
    Private Sub ConvertMass()
        ' The factors are kilograms per unit. Aliases such as AMU and dalton, U.K. and long
        ' hundredweight, and stone and U.K. stone share one Case.
        Select Case lbUnitsIn.SelectedItem
            Case "atomic mass unit (AMU)", "dalton (AMU)"
                InFactor = 1.6605390666E-27
            Case "bag, cement"
                InFactor = 42.63768278
            Case "carat, metric (ct)"
                InFactor = 0.0002
            Case "centigram (cg)"
                InFactor = 0.00001
            Case "dram (avdp)"
                ' Many literals are multiples of the avoirdupois pound of 0.45359237 kg. The dram
                ' is 1/256 pound and the ounce 1/16 pound, or 0.028349523125 kg.
                InFactor = 0.45359237 / 256
            Case "dram (troy)"
                InFactor = 0.0038879346
            Case "dyne"
                InFactor = 0.00001 / 9.80665
            Case "earth mass"
                InFactor = 5.9722E+24
            Case "electron mass (rest)"
                InFactor = 9.1093837015E-31
            Case "grain (gr)"
                InFactor = 0.00006479891
            Case "gram (g)"
                InFactor = 0.001
            Case "hundredweight, U.K. (hwu)", "hundredweight, long (hw)"
                ' In pounds, the long hundredweight is 112 (50.80234544 kg), the short
                ' hundredweight 100, the kip 1000, the stone 14, the short ton 2000 and the long
                ' ton 2240 (1016.0469088 kg).
                InFactor = 50.80234544
            Case "hundredweight, short (hw)"
                InFactor = 45.359237
            Case "kilogram (kg)"
                InFactor = 1
            Case "kip"
                InFactor = 453.59237
            Case "milligram (mg)"
                InFactor = 0.000001
            Case "neutron mass (rest)"
                InFactor = 1.67492749804E-27
            Case "ounce (avdp) (oz)"
                InFactor = 0.028349523125
            Case "ounce (troy) (ozt)"
                ' The troy ounce is 0.0311034768 kg. The troy pound is 12 of these (0.3732417216),
                ' the pennyweight 1/20 of one (0.00155517384) and the troy dram 1/8 of one
                ' (0.0038879346).
                InFactor = 0.0311034768
            Case "pennyweight (dwt)"
                InFactor = 0.00155517384
            Case "pound (avdp) (lb)"
                InFactor = 0.45359237
            Case "pound (troy) (lb)"
                InFactor = 0.3732417216
            Case "poundal"
                InFactor = 0.138254954376 / 9.80665
            Case "proton mass (rest)"
                InFactor = 1.67262192369E-27
            Case "quarter (long, U.K.)"
                ' The three quarters are 28 lb, 560 lb and 500 lb of 0.45359237 kg, giving
                ' 12.70058636, 254.0117272 and 226.796185.
                InFactor = 12.70058636
            Case "quarter (long, U.S.)"
                InFactor = 254.0117272
            Case "quarter (short, U.S.)"
                InFactor = 226.796185
            Case "scruple"
                ' The scruple is 20 grains of 0.00006479891 kg each.
                InFactor = 0.0012959782
            Case "slug"
                ' The slug factor is 0.45359237 * 9.80665 / 0.3048, about 14.594 kg.
                InFactor = 0.45359237 * 9.80665 / 0.3048
            Case "stone (st)", "stone, U.K. (stu)"
                InFactor = 6.35029318
            Case "ton, short (ton)"
                InFactor = 907.18474
            Case "ton, long (ton)"
                InFactor = 1016.0469088
            Case "ton, metric (tonne)"
                InFactor = 1000
        End Select
        ' The output table repeats the input factors, so any edit must be made in both blocks to
        ' keep conversions symmetric.
        Select Case lbUnitsOut.SelectedItem
            Case "atomic mass unit (AMU)", "dalton (AMU)"
                OutFactor = 1.6605390666E-27
            Case "bag, cement"
                OutFactor = 42.63768278
            Case "carat, metric (ct)"
                OutFactor = 0.0002
            Case "centigram (cg)"
                OutFactor = 0.00001
            Case "dram (avdp)"
                OutFactor = 0.45359237 / 256
            Case "dram (troy)"
                OutFactor = 0.0038879346
            Case "dyne"
                OutFactor = 0.00001 / 9.80665
            Case "earth mass"
                OutFactor = 5.9722E+24
            Case "electron mass (rest)"
                OutFactor = 9.1093837015E-31
            Case "grain (gr)"
                OutFactor = 0.00006479891
            Case "gram (g)"
                OutFactor = 0.001
            Case "hundredweight, U.K. (hwu)", "hundredweight, long (hw)"
                OutFactor = 50.80234544
            Case "hundredweight, short (hw)"
                OutFactor = 45.359237
            Case "kilogram (kg)"
                OutFactor = 1
            Case "kip"
                OutFactor = 453.59237
            Case "milligram (mg)"
                OutFactor = 0.000001
            Case "neutron mass (rest)"
                OutFactor = 1.67492749804E-27
            Case "ounce (avdp) (oz)"
                OutFactor = 0.028349523125
            Case "ounce (troy) (ozt)"
                OutFactor = 0.0311034768
            Case "pennyweight (dwt)"
                OutFactor = 0.00155517384
            Case "pound (avdp) (lb)"
                OutFactor = 0.45359237
            Case "pound (troy) (lb)"
                OutFactor = 0.3732417216
            Case "poundal"
                OutFactor = 0.138254954376 / 9.80665
            Case "proton mass (rest)"
                OutFactor = 1.67262192369E-27
            Case "quarter (long, U.K.)"
                OutFactor = 12.70058636
            Case "quarter (long, U.S.)"
                OutFactor = 254.0117272
            Case "quarter (short, U.S.)"
                OutFactor = 226.796185
            Case "scruple"
                OutFactor = 0.0012959782
            Case "slug"
                OutFactor = 0.45359237 * 9.80665 / 0.3048
            Case "stone (st)", "stone, U.K. (stu)"
                OutFactor = 6.35029318
            Case "ton, short (ton)"
                OutFactor = 907.18474
            Case "ton, long (ton)"
                OutFactor = 1016.0469088
            Case "ton, metric (tonne)"
                OutFactor = 1000
        End Select
        ' For example, 1 lb to ounces is 0.45359237 / 0.028349523125 = 16, and 2 kg to grams is 1
        ' / 0.001 * 2 = 2000. A Qty of zero gives zero.
        Results = InFactor / OutFactor * Qty
    End Sub

End Class
