''' <summary>
''' Draws and measures the owner-drawn MenuItems: a "-" item is a separator line, other items show
''' their 16x16 image at the left and their text, greyed when disabled.
''' </summary>
Module MenuDrawing

    ''' <summary>
    ''' Shared by MeasureItem and DrawItem, so the space measured for an item fits the font its text
    ''' is drawn in.
    ''' </summary>
    Private ReadOnly MenuFont As New Font("Arial", 8.25!)

    Public Sub MeasureItem(ByVal e As MeasureItemEventArgs, ByVal item As MenuItem)
        If item.Text = "-" Then
            ' A separator gets a 5 px strip, and width 0 leaves the menu's width to the text
            ' items.
            e.ItemHeight = 5
            e.ItemWidth = 0
        Else
            Dim size As SizeF = e.Graphics.MeasureString(item.Text, MenuFont)
            ' At least 20 px so the 16 px image fits; text 13 px tall gives Max(20, 17) = 20.
            e.ItemHeight = Math.Max(20, CInt(size.Height) + 4)
            ' The 40 px covers the 26 px image column before the text plus a right margin, so text
            ' 60 px wide gives 100.
            e.ItemWidth = CInt(size.Width) + 40
        End If
    End Sub

    Public Sub DrawItem(ByVal e As DrawItemEventArgs, ByVal item As MenuItem, ByVal image As Image)
        Dim g As Graphics = e.Graphics
        Dim bounds As Rectangle = e.Bounds
        Dim selected As Boolean = (e.State And DrawItemState.Selected) = DrawItemState.Selected

        g.FillRectangle(SystemBrushes.Menu, bounds)
        If item.Text = "-" Then
            ' Starts 24 px in so the line begins past the image column, and sits 2 px down the 5
            ' px strip.
            g.DrawLine(Pens.SteelBlue, bounds.Left + 24, bounds.Top + 2, bounds.Right, bounds.Top + 2)
            Return
        End If
        If selected And item.Enabled Then
            ' One pixel narrower and shorter than the item, so the outline that DrawRectangle
            ' draws stays within the bounds.
            Dim highlight As New Rectangle(bounds.Left + 1, bounds.Top, bounds.Width - 2, bounds.Height - 1)
            Using brush As New SolidBrush(Color.FromArgb(193, 210, 238))
                g.FillRectangle(brush, highlight)
            End Using
            g.DrawRectangle(Pens.SteelBlue, highlight)
        End If
        If Not image Is Nothing Then
            ' Centres the 16 px image, so a 20 px item puts it 2 px down.
            g.DrawImage(image, bounds.Left + 3, bounds.Top + (bounds.Height - 16) \ 2, 16, 16)
        End If
        Dim textBrush As Brush = If(item.Enabled, SystemBrushes.MenuText, SystemBrushes.GrayText)
        Using format As New StringFormat
            format.LineAlignment = StringAlignment.Center
            ' An & in the text is drawn as an underline under the next letter rather than printed.
            format.HotkeyPrefix = Drawing.Text.HotkeyPrefix.Show
            g.DrawString(item.Text, MenuFont, textBrush, New RectangleF(bounds.Left + 26, bounds.Top, bounds.Width - 26, bounds.Height), format)
        End Using
    End Sub

End Module
