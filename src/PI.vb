''' <summary>
''' Shows PI to 0 through 255 decimals, chosen with the trackbar. The digits are truncated, not
''' rounded, and are computed exactly by PiDigits rather than taken from Math.PI.
''' </summary>
Public Class PI

#Region " Constructor "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "Procedures"

#Region "Loading & Closing Calculator"

    Private Sub PI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty menu replaces the text box's built-in copy menu; the toolbar copies all digits.
        Me.txtPI.ContextMenu = New ContextMenu
        ' Setting the value raises ValueChanged, which fills the text box and the count label.
        trkDecimals.value = trkDecimals.Min
    End Sub

    Private Sub PI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' ctrl+c will copy the digits shown
        ' alt+q or ctrl+q will close the form and release the memory
        If e.KeyCode = Keys.C And e.Modifiers = Keys.Control Then
            Clipboard.SetDataObject(txtPI.Text)
            ' Stops a focused txtPI from then copying its own, usually empty, selection.
            e.Handled = True
        ElseIf (e.KeyCode = Keys.Q And e.Modifiers = Keys.Alt) Or _
               (e.KeyCode = Keys.Q And e.Modifiers = Keys.Control) Then
            Me.Dispose()
        End If
    End Sub

#End Region

#Region "Toolbar Buttons"

    Private Sub Toolbar1_ButtonClick(ByVal sender As Object, ByVal e As DotNetWidgets.DotNetToolbarItemClickEventArgs) Handles Toolbar1.ButtonClick
        If e.Button Is btnOnTop Then
            ' Toggles pinning the form above other windows.
            If btnOnTop.Pushed Then
                btnOnTop.Pushed = False
                Me.TopMost = False
            Else
                btnOnTop.Pushed = True
                Me.TopMost = True
            End If
        ElseIf e.Button Is btnCopy Then
            ' copies the digits to the clipboard so that they can be pasted in
            ' any Windows program
            Clipboard.SetDataObject(txtPI.Text)
        ElseIf e.Button Is btnExit Then
            Me.Dispose()
        End If
    End Sub

#End Region

#Region "Calculations"

    Private Sub trkDecimals_ValueChanged() Handles trkDecimals.ValueChanged
        lblDecimals.Text = "Decimals: " & trkDecimals.value
        txtPI.Text = PiDigits(trkDecimals.value)
    End Sub

    ''' <summary>
    ''' Returns PI truncated to the given number of decimals: 0 gives "3", 1 gives "3.1". Uses the
    ''' Rabinowitz-Wagon spigot on an Integer array, which yields one exact digit per pass.
    ''' </summary>
    Friend Function PiDigits(ByVal decimals As Integer) As String
        ' Ten extra digits absorb the spigot's held digits at the end; no run of nines that long
        ' occurs within the first 255 decimals.
        Dim Wanted As Integer = decimals + 1
        Dim N As Integer = Wanted + 10
        Dim Length As Integer = (10 * N) \ 3 + 1
        Dim A(Length - 1) As Integer
        Dim Digits As New System.Text.StringBuilder
        Dim I, J, Q, X As Integer
        Dim PreDigit As Integer = 0
        Dim Nines As Integer = 0

        ' Each cell holds a digit in the mixed radix 1/3, 2/5, 3/7, ...; PI is 2.2222... there.
        For I = 0 To Length - 1
            A(I) = 2
        Next

        For J = 1 To N
            ' Multiplies by 10 and normalises from the right; the carry out of the first cell is
            ' the next digit, possibly 10, which carries into the digits held back.
            Q = 0
            For I = Length To 1 Step -1
                X = 10 * A(I - 1) + Q * I
                A(I - 1) = X Mod (2 * I - 1)
                Q = X \ (2 * I - 1)
            Next
            A(0) = Q Mod 10
            Q = Q \ 10
            If Q = 9 Then
                ' a 9 is held back until it is known whether a carry turns it into a 0
                Nines = Nines + 1
            ElseIf Q = 10 Then
                Digits.Append(PreDigit + 1)
                Digits.Append("0"c, Nines)
                PreDigit = 0
                Nines = 0
            Else
                Digits.Append(PreDigit)
                PreDigit = Q
                Digits.Append("9"c, Nines)
                Nines = 0
            End If
        Next
        Digits.Append(PreDigit)

        ' The first digit released is the 0 that PreDigit starts with.
        Dim Result As String = Digits.ToString(1, Wanted)
        If decimals = 0 Then
            Return Result
        Else
            Return Result.Substring(0, 1) & "." & Result.Substring(1)
        End If
    End Function

#End Region

#End Region

End Class
