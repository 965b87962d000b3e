#Region " Imports "
Imports DotNetWidgets
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
#End Region
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' lblResult1 is moved in Form1_SizeChanged so it stays one pixel right of tbResults.
    ''' </summary>
    Friend WithEvents lblResult1 As System.Windows.Forms.Label
    ''' <summary>
    ''' lblTo is moved in Form1_SizeChanged so it stays 15 pixels right of lblResult.
    ''' </summary>
    Friend WithEvents lblTo As System.Windows.Forms.Label
#End Region

#Region " Utility "
    ''' <summary>
    ''' Keeps form in proportions while resizing
    ''' </summary>
    Private Sub Form1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Leaves the layout unchanged while the form is minimized or narrower than 350 pixels.
        If Me.WindowState = FormWindowState.Minimized Or Me.Width < 350 Then Exit Sub
        Me.SuspendLayout()

        Dim deltaX As Integer

        ' deltaX is half the width beyond 602, and CInt rounds to even: width 702 gives 50, 603
        ' gives 0 and 605 gives 2.
        deltaX = CInt(Int(Me.Width - 602) / 2)
        ' The list height grows one-for-one with the form height, starting at 238 when the form is
        ' 580 high.
        Dim newHeight As Integer = 238 + Me.Height - 580

        ' Rounds to the nearest multiple of 14: height 600 gives 258, which becomes 252, and
        ' height 605 gives 263, which becomes 266.
        If (newHeight Mod 14) > 7 Then
            newHeight += 14 - (newHeight Mod 14)
        Else
            newHeight = (newHeight \ 14) * 14
        End If

        tbQtyIn.Width = 254 + deltaX
        tbResults.Width = tbQtyIn.Width

        ' lbUnitsIn must be sized before lbUnitsOut is placed, because that position uses its new
        ' width.
        lbUnitsIn.Size = New Size(286 + (deltaX), newHeight)
        lbUnitsOut.Size = lbUnitsIn.Size

        ' The status strip takes the whole width change, twice deltaX.
        StatusProgram.Width = 336 + (deltaX * 2)

        grpConversionCategories.Location = New Point(CInt((Me.Width / 2) - (grpConversionCategories.Width / 2)), grpConversionCategories.Location.Y)
        btnEqual.Location = New Point(CInt((Me.Width / 2) - (btnEqual.Width / 2) - 6), btnEqual.Location.Y)
        lbUnitsOut.Location = New Point(lbUnitsIn.Location.X + lbUnitsIn.Width + 8, lbUnitsOut.Location.Y)
        ' tbResults is placed relative to btnEqual, so btnEqual has to move first.
        tbResults.Location = New Point(btnEqual.Location.X + 61, tbResults.Location.Y)
        lblResult1.Location = New Point(tbResults.Location.X + 1, lblResult1.Location.Y)
        lblResult.Location = New Point(lbUnitsOut.Location.X, lblResult.Location.Y)
        lblTo.Location = New Point(lblResult.Location.X + 15, lblTo.Location.Y)

        ' pnlMain_Paint draws borders from these controls' bounds, so it has to repaint after they
        ' move.
        pnlMain.Invalidate()
        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Flashing fix
    ''' </summary>
    Private Sub Form1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate

        ' TopMost is set again on every deactivation to match btnOnTop's pushed state.
        If btnOnTop.Pushed Then
            TopMost = True
        Else
            TopMost = False
        End If

    End Sub
#End Region

End Class
