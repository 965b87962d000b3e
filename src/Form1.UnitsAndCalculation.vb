Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Units and Calculation "

    ''' <summary>
    ''' Fills both unit lists from the array of the current ConversionType, in the array's order
    ''' (a sorted list box sorts them as they are added).
    ''' </summary>
    Private Sub SetupUnits()
        ' Starts empty, so a ConversionType with no matching case leaves both lists empty.
        Dim Units() As String = New String() {}
        ' The case text must match exactly the ConversionType string set by the category click
        ' handlers, such as btnArea_Click.
        Select Case ConversionType
            Case "Acceleration" : Units = AccelerationUnits
            Case "Angle" : Units = AngleUnits
            Case "AngularVelocity" : Units = AngularVelocityUnits
            Case "Area" : Units = AreaUnits
            Case "Capacitance" : Units = CapacitanceUnits
            Case "Charge" : Units = ChargeUnits
            Case "Current" : Units = CurrentUnits
            Case "Density" : Units = DensityUnits
            Case "Energy" : Units = EnergyUnits
            Case "FlowMass" : Units = FlowMassUnits
            Case "FlowMolar" : Units = FlowMolarUnits
            Case "FlowVolume" : Units = FlowVolumeUnits
            Case "Frequency" : Units = FrequencyUnits
            Case "Illuminance" : Units = IlluminanceUnits
            Case "Inductance" : Units = InductanceUnits
            Case "Linear" : Units = LinearUnits
            Case "Luminance" : Units = LuminanceUnits
            Case "Mass" : Units = MassUnits
            Case "Permeability" : Units = PermeabilityUnits
            Case "Power" : Units = PowerUnits
            Case "Pressure" : Units = PressureUnits
            Case "Telecommunications" : Units = TelecommunicationUnits
            Case "Temperature" : Units = TemperatureUnits
            Case "Time" : Units = TimeUnits
            Case "Torque" : Units = TorqueUnits
            Case "Velocity" : Units = VelocityUnits
            Case "ViscosityDynamic" : Units = ViscosityDynamicUnits
            Case "ViscosityKinematic" : Units = ViscosityKinematicUnits
            Case "Volume" : Units = VolumeUnits
        End Select
        ' Both lists are cleared first, so a new category replaces the old units instead of adding
        ' to them.
        lbUnitsIn.Items.Clear()
        lbUnitsOut.Items.Clear()
        lbUnitsIn.Items.AddRange(Units)
        lbUnitsOut.Items.AddRange(Units)
    End Sub

    ''' <summary>
    ''' Converts the quantity with the current category's Convert routine and shows the result; the
    ''' next Enter or "=" clears.
    ''' </summary>
    Private Sub Calculate()
        ' Val reads only the leading number and gives 0 for text that is not a number: "12abc"
        ' gives 12 and "abc" gives 0.
        Qty = Val(tbQtyIn.Text)
        ' Each Convert routine reads both list selections and Qty and sets Results. In
        ' ConvertVolume, 2 U.S. gallons to litres is 3.785411784 / 1 * 2 = 7.570823568.
        Select Case ConversionType
            Case "Acceleration" : ConvertAcceleration()
            Case "Angle" : ConvertAngle()
            Case "AngularVelocity" : ConvertAngularVelocity()
            Case "Area" : ConvertArea()
            Case "Capacitance" : ConvertCapacitance()
            Case "Charge" : ConvertCharge()
            Case "Current" : ConvertCurrent()
            Case "Density" : ConvertDensity()
            Case "Energy" : ConvertEnergy()
            Case "FlowMass" : ConvertFlowMass()
            Case "FlowMolar" : ConvertFlowMolar()
            Case "FlowVolume" : ConvertFlowVolume()
            Case "Frequency" : ConvertFrequency()
            Case "Illuminance" : ConvertIlluminance()
            Case "Inductance" : ConvertInductance()
            Case "Linear" : ConvertLinear()
            Case "Luminance" : ConvertLuminance()
            Case "Mass" : ConvertMass()
            Case "Permeability" : ConvertPermeability()
            Case "Power" : ConvertPower()
            Case "Pressure" : ConvertPressure()
            Case "Telecommunications" : ConvertTelecommunications()
            Case "Temperature" : ConvertTemperature()
            Case "Time" : ConvertTime()
            Case "Torque" : ConvertTorque()
            Case "Velocity" : ConvertVelocity()
            Case "ViscosityDynamic" : ConvertViscosityDynamic()
            Case "ViscosityKinematic" : ConvertViscosityKinematic()
            Case "Volume" : ConvertVolume()
        End Select
        ' If no case matches, Results still holds the value from the previous calculation.
        tbResults.Text = CStr(Results)
        EnableCopy()
        ' After this, the next left-button release on btnEqual clears both boxes instead of
        ' calculating again.
        Ok2Clear = True
    End Sub

    ''' <summary>
    ''' Any change to a unit selection or to the quantity removes the shown result. Only the list
    ''' that raised the event updates its own label.
    ''' </summary>
    Private Sub ClearResult(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        lbUnitsIn.SelectedIndexChanged, lbUnitsOut.SelectedIndexChanged, tbQtyIn.TextChanged
        If sender Is lbUnitsIn Then lblInput.Text = lbUnitsIn.SelectedItem
        If sender Is lbUnitsOut Then lblResult.Text = lbUnitsOut.SelectedItem
        tbResults.Clear()
        DisableCopy()
        ' Resetting the flag makes the next "=" calculate again.
        Ok2Clear = False
    End Sub

    ''' <summary>
    ''' ImageIndex 0 is the normal image, 1 the hover image and 2 the pressed image.
    ''' </summary>
    Private Sub btnEqual_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEqual.MouseEnter
        btnEqual.ImageIndex = 1
    End Sub

    Private Sub btnEqual_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEqual.MouseLeave
        btnEqual.ImageIndex = 0
    End Sub

    Private Sub btnEqual_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEqual.MouseDown
        If e.Button = MouseButtons.Left Then btnEqual.ImageIndex = 2
    End Sub

    Private Sub btnEqual_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEqual.MouseUp
        ' Only the left button acts, and the image goes back to hover because the pointer is still
        ' over the button.
        If e.Button = MouseButtons.Left Then
            btnEqual.ImageIndex = 1
            If Ok2Clear = False Then
                Calculate()
            Else
                ' Clearing tbQtyIn raises TextChanged, which runs ClearResult and resets Ok2Clear
                ' to False.
                tbQtyIn.Clear()
                tbResults.Clear()
            End If
        End If
    End Sub

    Private Sub btnArea_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnArea.Click
        ' rect is the outline that grpConversionCategories_Paint draws, set one pixel outside the
        ' clicked button. Invalidate repaints the group so the outline moves.
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ' ConversionType must be set before SetupUnits, because it chooses which unit array fills
        ' the lists.
        ConversionType = "Area"
        lblConversionCategory.Text = "Area Category"
        SetupUnits()
    End Sub

    Private Sub btnVolume_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolume.Click
        rect = New Rectangle(sender.Location.X - 1, sender.Location.Y - 1, sender.Width + 1, sender.Height + 1)
        grpConversionCategories.Invalidate()
        ConversionType = "Volume"
        lblConversionCategory.Text = "Volume Category"
        SetupUnits()
    End Sub

#End Region

End Class
