' Converts a quantity between volume units through a shared litre scale, prints a text buffer
' across as many pages as it needs, runs a date-based trial check, and paints custom borders on
' the main form. ConvertVolume reads the selected units from lbUnitsIn and lbUnitsOut and the
' value in Qty, and leaves the answer in Results. PrintDocument1_PrintPage works through
' textToPrint one page at a time, and printOffset carries the position from one call to the next.
' CheckCodeFile must run before the trial state is known. It creates the code file on first use,
' reads it into Code and hands it to CheckDateCode, which may set the shared Time2Register flag
' and show the About dialog.
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.IO


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Area Measure Statements "

#Region " Volume"

    ''' <summary>
    ''' Each factor is the size of one unit in litres, so dividing the input factor by the output
    ''' factor gives how many output units make one input unit. For example, 2 U.S. gallons to
    ''' litres gives (3.785411784 / 1) * 2 = 7.570823568. If a list has no selection or holds an
    ''' unlisted item, its Select Case matches nothing, and the factor keeps whatever value it held
    ''' from the last conversion.
    ''' </summary>
    Private Sub ConvertVolume()
        'Figure out the factor of the unit to convert and insert the value into InFactor
        Select Case lbUnitsIn.SelectedItem
            Case "teralitre (TL)"
                InFactor = 1000000000000
            Case "gigalitre (GL)"
                InFactor = 1000000000
            Case "megalitre (ML)"
                InFactor = 1000000
            ' A stere is one cubic metre, so it shares the kilolitre factor.
            Case "kilolitre (kL)", "stere (st)"
                InFactor = 1000
            Case "litre (L)"
                InFactor = 1
            Case "centilitre (cL)"
                InFactor = 0.01
            Case "millilitre (mL)"
                InFactor = 0.001
            Case "microlitre (µL)"
                InFactor = 0.000001
            Case "nanolitre (nL)"
                InFactor = 0.000000001
            ' Cubic units are also given in litres: one cubic metre is 1000 L and one cubic
            ' centimetre is one millilitre.
            Case "cubic kilometer (k³)"
                InFactor = 1000000000000
            Case "cubic meter (m³)"
                InFactor = 1000
            Case "cubic centimeter (cc)(cm³)"
                InFactor = 0.001
            Case "cubic millimeter (mm³)"
                InFactor = 0.000001
            Case "cubic mile (mi³)"
                ' The # suffix types these literals as Double, which keeps the full digits of the
                ' non-metric factors.
                InFactor = 4168181825440.578#
            Case "acre-foot"
                InFactor = 1233481.8375475195#
            Case "cord, 128 ft³"
                InFactor = 3624.5563637759988#
            Case "cubic yards (yd³)"
                InFactor = 764.5548579839997#
            Case "cubic foot (ft³)"
                InFactor = 28.31684659199999#
            Case "cubic inch (in³)"
                InFactor = 0.016387063999999993#
            Case "gallon, U.S. (gal)"
                InFactor = 3.785411784#
            Case "gallon, U.K. (gal)"
                InFactor = 4.546099294#
            Case "quart, U.S. (qt)"
                InFactor = 0.946352946#
            Case "quart, U.K. (qt)"
                InFactor = 1.1365248235#
            Case "pint, U.S. (pt)"
                InFactor = 0.473176473#
            Case "pint, U.K. (pt)"
                InFactor = 0.56826241175#
            Case "cup, U.S. (cup)"
                InFactor = 0.2365882365#
            Case "cup, U.K. (cup)"
                InFactor = 0.284131205875#
            Case "fluid ounces, U.S. (oz)"
                InFactor = 0.0295735295625#
            Case "fluid ounces, U.K. (oz)"
                InFactor = 0.0284131205875#
            Case "dram"
                InFactor = 0.0036966911953125#
            Case "minim"
                InFactor = 0.00006161151992187499#
            Case "gill, U.S. (gi)"
                InFactor = 0.11829411825#
            Case "gill, U.K. (gi)"
                InFactor = 0.1420656029375#
            Case "tablespoon (Tbsp)"
                InFactor = 0.01478676478125#
            Case "teaspoon (tsp)"
                InFactor = 0.00492892159375#
            Case "barrel, 55 gallon (bbl)"
                InFactor = 208.19764812#
            Case "barrel, petroleum (bbl)"
                InFactor = 158.9873#
            Case "barrel, U.S. liquid (bbl)"
                InFactor = 119.24047#
            Case "barrel, U.S. dry (bbl)"
                InFactor = 115.62712#
            Case "bushel, U.S. (bu)"
                InFactor = 35.23907016688#
            Case "bushel, U.K. (bu)"
                InFactor = 36.3687#
            Case "peck, U.S."
                InFactor = 8.80976754172#
            Case "peck, U.K."
                InFactor = 9.092175#
            Case "dry quart, U.S. (qt)"
                InFactor = 1.101220942715#
            Case "dry pint, U.S. (pt)"
                InFactor = 0.5506104713575#
            Case "butt, U.K."
                InFactor = 476.9619#
            Case "bag, U.K."
                InFactor = 109.1061#
            Case "ton, register"
                InFactor = 2831.685
            Case "hogshead, U.S."
                InFactor = 238.480942392#
            Case "hogshead, U.K."
                InFactor = 286.40367#
            Case "jigger"
                InFactor = 0.044360294343749995#
        End Select

        ' Check for units & assign the OutFactor
        Select Case lbUnitsOut.SelectedItem
            ' This table must list exactly the same strings and values as the InFactor table. A
            ' unit present in only one table would leave the other factor stale whenever that unit
            ' is picked.
            Case "teralitre (TL)"
                OutFactor = 1000000000000
            Case "gigalitre (GL)"
                OutFactor = 1000000000
            Case "megalitre (ML)"
                OutFactor = 1000000
            Case "kilolitre (kL)", "stere (st)"
                OutFactor = 1000
            Case "litre (L)"
                OutFactor = 1
            Case "centilitre (cL)"
                OutFactor = 0.01
            Case "millilitre (mL)"
                OutFactor = 0.001
            Case "microlitre (µL)"
                OutFactor = 0.000001
            Case "nanolitre (nL)"
                OutFactor = 0.000000001
            Case "cubic kilometer (k³)"
                OutFactor = 1000000000000
            Case "cubic meter (m³)"
                OutFactor = 1000
            Case "cubic centimeter (cc)(cm³)"
                OutFactor = 0.001
            Case "cubic millimeter (mm³)"
                OutFactor = 0.000001
            Case "cubic mile (mi³)"
                OutFactor = 4168181825440.578#
            Case "acre-foot"
                OutFactor = 1233481.8375475195#
            Case "cord, 128 ft³"
                OutFactor = 3624.5563637759988#
            Case "cubic yards (yd³)"
                OutFactor = 764.5548579839997#
            Case "cubic foot (ft³)"
                OutFactor = 28.31684659199999#
            Case "cubic inch (in³)"
                OutFactor = 0.016387063999999993#
            Case "gallon, U.S. (gal)"
                OutFactor = 3.785411784#
            Case "gallon, U.K. (gal)"
                OutFactor = 4.546099294#
            Case "quart, U.S. (qt)"
                OutFactor = 0.946352946#
            Case "quart, U.K. (qt)"
                OutFactor = 1.1365248235#
            Case "pint, U.S. (pt)"
                OutFactor = 0.473176473#
            Case "pint, U.K. (pt)"
                OutFactor = 0.56826241175#
            Case "cup, U.S. (cup)"
                OutFactor = 0.2365882365#
            Case "cup, U.K. (cup)"
                OutFactor = 0.284131205875#
            Case "fluid ounces, U.S. (oz)"
                OutFactor = 0.0295735295625#
            Case "fluid ounces, U.K. (oz)"
                OutFactor = 0.0284131205875#
            Case "dram"
                OutFactor = 0.0036966911953125#
            Case "minim"
                OutFactor = 0.00006161151992187499#
            Case "gill, U.S. (gi)"
                OutFactor = 0.11829411825#
            Case "gill, U.K. (gi)"
                OutFactor = 0.1420656029375#
            Case "tablespoon (Tbsp)"
                OutFactor = 0.01478676478125#
            Case "teaspoon (tsp)"
                OutFactor = 0.00492892159375#
            Case "barrel, 55 gallon (bbl)"
                OutFactor = 208.19764812#
            Case "barrel, petroleum (bbl)"
                OutFactor = 158.9873#
            Case "barrel, U.S. liquid (bbl)"
                OutFactor = 119.24047#
            Case "barrel, U.S. dry (bbl)"
                OutFactor = 115.62712#
            Case "bushel, U.S. (bu)"
                OutFactor = 35.23907016688#
            Case "bushel, U.K. (bu)"
                OutFactor = 36.3687#
            Case "peck, U.S."
                OutFactor = 8.80976754172#
            Case "peck, U.K."
                OutFactor = 9.092175#
            Case "dry quart, U.S. (qt)"
                OutFactor = 1.101220942715#
            Case "dry pint, U.S. (pt)"
                OutFactor = 0.5506104713575#
            Case "butt, U.K."
                OutFactor = 476.9619#
            Case "bag, U.K."
                OutFactor = 109.1061#
            Case "ton, register"
                OutFactor = 2831.685
            Case "hogshead, U.S."
                OutFactor = 238.480942392#
            Case "hogshead, U.K."
                OutFactor = 286.40367#
            Case "jigger"
                OutFactor = 0.044360294343749995#
        End Select

        'Do the Conversion  
        Results = (InFactor / OutFactor) * Qty
    End Sub

#End Region
#End Region


#Region " Printing "

    'Variables used by this code must be defined outside of a 
    'Sub or Function.
    ''' <summary>
    ''' This is the offset of the first character of textToPrint not yet printed. It is kept between
    ''' PrintPage calls so that each page continues where the last one stopped.
    ''' </summary>
    Private printOffset As Integer

    ''' <summary>
    ''' Each call draws one page, starting at printOffset.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, _
       ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
       Handles PrintDocument1.PrintPage

        ' Called for every page.

        Dim charsFitted, linesFilled As Integer

        ' font to be printed.
        Dim myFont As New System.Drawing.Font("Arial", 10)

        ' Page settings used for the margins.
        Dim PrintPage As PageSettings = PrintDocument1.DefaultPageSettings

        ' Printing area size.
        Dim marginBounds As Integer = _
        PrintPage.PaperSize.Height - _
            (PrintPage.Margins.Top + PrintPage.Margins.Bottom)
        ' Width of the printable area is the paper width minus the left and right margins. Both
        ' sizes come from PrintDocument1.DefaultPageSettings, not from e.PageSettings.
        Dim marginBoundsWidth As Integer = _
        PrintPage.PaperSize.Width - _
           (PrintPage.Margins.Left + PrintPage.Margins.Right)

        'Offset for position of text
        Dim x As Integer = PrintDocument1.DefaultPageSettings.Margins.Left
        ' Drawing starts at the top-left corner of the margins.
        Dim y As Integer = PrintDocument1.DefaultPageSettings.Margins.Top

        PrintPage = Nothing

        ' If the user selected the Landscape property in the 
        ' Page Setup. Switch width and height to respect it.

        If PrintDocument1.DefaultPageSettings.Landscape Then
            ' The sizes above are worked out as portrait, so in landscape the usable height and
            ' width trade places.
            Dim Pheight As Integer = marginBounds
            marginBounds = marginBoundsWidth
            marginBoundsWidth = Pheight
        End If

        ' Calculate the number of lines per page.
        Dim linesPerPage As Integer = _
           marginBounds / myFont.Height

        ' Create rectangular area for printing.
        Dim rectPrintingArea As New RectangleF(x, y, _
            marginBoundsWidth, marginBounds)

        ' Set the format for printing.
        Dim fmt As New StringFormat(StringFormatFlags.LineLimit)

        'Measure the String.
        e.Graphics.MeasureString(Mid(textToPrint, printOffset + 1), myFont, _
            New SizeF(marginBoundsWidth, marginBounds), fmt, _
            charsFitted, linesFilled)

        ' Print Page to the printer.
        e.Graphics.DrawString(Mid(textToPrint, printOffset + 1), myFont, _
            Brushes.Black, rectPrintingArea, fmt)

        ' The font and format are created on every page, so they are released here before the next
        ' call.
        myFont.Dispose()
        fmt.Dispose()

        ' MeasureString with LineLimit counts only characters on whole lines that fit, so the next
        ' page starts at the first character not fully drawn. Mid is 1-based, hence the
        ' printOffset + 1 above.
        printOffset += charsFitted

        ' Check if there are no more characters for the printer, Print Document
        If printOffset < textToPrint.Length Then
            ' Setting HasMorePages to True makes the print engine raise PrintPage again for the
            ' next page.
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' Reset printOffset to 0 to ensure that the whole document prints again, if necessary.
            printOffset = 0
        End If

    End Sub

#End Region

#Region " Licensing Status "

    Private Sub lblWebLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblWebLink.LinkClicked
        ' Opens the product web page with the shell's default handler for the URL.
        System.Diagnostics.Process.Start("http://www.unitconverter.example/")
    End Sub

    ''' <summary>
    ''' This is the path of the trial code file under the Windows system folder, and both
    ''' CreateCodeFile and CheckCodeFile use it.
    ''' </summary>
    Private winPath As String = Environment.GetEnvironmentVariable("SystemRoot") & "\winsetdc.ini"
    ''' <summary>
    ''' Raw text read from the code file by CheckCodeFile and then decoded by CheckDateCode.
    ''' </summary>
    Private Code As String
    ''' <summary>
    ''' Shared flag set when the trial has ended or tampering is detected. Nothing in this code
    ''' clears it once set.
    ''' </summary>
    Public Shared Time2Register As Boolean
    Public Shared CloseAll As Boolean

    ''' <summary>
    ''' Stores today's date as a number. The yy, MM and dd digits are joined, read by Val,
    ''' multiplied by 60 and offset by 14, and the result is written as the whole file.
    ''' File.CreateText overwrites any existing file.
    ''' </summary>
    Private Sub CreateCodeFile()
        Dim Year, Month, Day As String
        Dim Code As Double
        Year = Now.ToString("yy")
        Month = Now.ToString("MM")
        Day = Now.ToString("dd")
        ' When the year has a leading zero, Val drops it and leaves five digits. CheckDateCode
        ' pads the zero back.
        Code = Val(Year & Month & Day) * 60 + 14
        Dim fs As StreamWriter
        fs = File.CreateText(winPath)
        fs.Write(Code.ToString)
        fs.Close()
    End Sub

    ''' <summary>
    ''' Creates the code file on first run, then reads it. Content shorter than seven characters is
    ''' reported as altered and ends the trial. Content equal to the literal in the non-numeric
    ''' branch skips the date check entirely. All other content goes to CheckDateCode.
    ''' </summary>
    Private Sub CheckCodeFile()
        If (Not File.Exists(winPath)) Then CreateCodeFile()
        Dim sr As StreamReader
        sr = New StreamReader(winPath)
        Code = sr.ReadToEnd()
        sr.Close()
        If (Code.Length < 7) Then
            MsgBox("The system date check file has been altered", MsgBoxStyle.Information, "System File Detection")
            Time2Register = True
            Dim winabout As New About
            winabout.ShowDialog()
        ElseIf (Not IsNumeric(Code)) Then
            If (Code = "YOUR-REGISTRATION-KEY") Then Exit Sub
            CheckDateCode()
        Else
            CheckDateCode()
        End If
    End Sub
    Private Sub CheckDateCode()
        ' Undoes the encoding from CreateCodeFile: subtracting 14 and dividing by 60 gives back
        ' the yymmdd number, which is then held as text.
        Dim RealCode As String = CType(Val(Code.ToString) - 14, Double) / 60
        ' Restores the leading zero that Val dropped from a year below ten, so the string has six
        ' digits again.
        If RealCode.Length < 6 Then RealCode = "0" & RealCode
        Dim Year, Month, Day As String
        ' Characters 1–2 are the year, 3–4 the month and 5–6 the day. Each Remove keeps just one
        ' of these pairs.
        Year = RealCode.Remove(2, RealCode.Length - 2)
        Month = RealCode.Remove(0, 2)
        Month = Month.Remove(2, Month.Length - 2)
        Day = RealCode.Remove(0, RealCode.Length - 2)
        ' The date is rebuilt as month/day/year text before conversion to DateTime.
        RealCode = Month & "/" & Day & "/" & Year
        Dim Date_Renamed As DateTime = CType(RealCode, DateTime)
        Dim WinSpan As TimeSpan = Now.Subtract(Date_Renamed)
        ' More than ten whole days since the file was written ends the trial. A negative span
        ' means the clock is now earlier than the stored date.
        If (WinSpan.Days > 10) Then
            Time2Register = True
            Dim winabout As New About
            winabout.ShowDialog()
        ElseIf (WinSpan.Days < 0) Then
            MsgBox("The system date has been altered", MsgBoxStyle.Information, "System Date Detection")
            Time2Register = True
            Dim winabout As New About
            winabout.ShowDialog()
        End If
    End Sub

#End Region

#Region " Lines and Rectangles "
    ''' <summary>
    ''' Draws a one-pixel SteelBlue frame at rect on top of the category group's own painting.
    ''' </summary>
    Private Sub grpConversionCategories_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grpConversionCategories.Paint
        Dim pen As New Pen(Color.SteelBlue, 1)
        Me.SuspendLayout()
        e.Graphics.DrawRectangle(pen, rect)
        pen.Dispose()
        Me.ResumeLayout()
    End Sub
    Private Sub pnlMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlMain.Paint
        Me.SuspendLayout()
        Dim pen As New Pen(Color.SteelBlue, 1)
        ' Each frame sits one pixel outside its control on the left and top, so it outlines the
        ' control without covering it.
        e.Graphics.DrawRectangle(pen, lbUnitsIn.Location.X - 1, lbUnitsIn.Location.Y - 1, lbUnitsIn.Width + 1, lbUnitsIn.Height + 1)
        e.Graphics.DrawRectangle(pen, lbUnitsOut.Location.X - 1, lbUnitsOut.Location.Y - 1, lbUnitsOut.Width + 1, lbUnitsOut.Height + 1)
        e.Graphics.DrawRectangle(pen, tbQtyIn.Location.X - 1, tbQtyIn.Location.Y - 1, tbQtyIn.Width + 1, tbQtyIn.Height + 1)
        e.Graphics.DrawRectangle(pen, tbResults.Location.X - 1, tbResults.Location.Y - 1, tbResults.Width + 1, tbResults.Height + 1)
        pen.Dispose()
        Me.ResumeLayout()
    End Sub
    Private Sub lblTime_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblTime.Paint
        ' Vertical gradient from white at the top to a light grey-blue at the label's bottom edge.
        Using gradient As New Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, lblTime.Height), Color.White, Color.FromArgb(210, 220, 221)), _
              border As New Pen(Color.SteelBlue, 1), _
              timeFont As New System.Drawing.Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point), _
              textBrush As New SolidBrush(Color.Black)
            e.Graphics.FillRectangle(gradient, ClientRectangle)
            ' Using Width - 1 and Height - 1 keeps the right and bottom edges of the border inside
            ' the label.
            e.Graphics.DrawRectangle(border, 0, 0, lblTime.Width - 1, lblTime.Height - 1)
            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Center
            ' Centre alignment with x at half the width centres the text horizontally, and y = 2
            ' leaves a small gap at the top.
            e.Graphics.DrawString(lblTime.Text, timeFont, textBrush, lblTime.Width / 2, 2, sf)
            sf.Dispose()
        End Using
    End Sub

#End Region

End Class
