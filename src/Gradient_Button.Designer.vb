Partial Public Class Gradient_Button
    Inherits Button

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        '
        'outline_button
        '
        Me.Name = "outline_button"
        Me.Size = New System.Drawing.Size(62, 62)

    End Sub

End Class
