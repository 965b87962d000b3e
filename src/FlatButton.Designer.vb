Partial Class FlatButton
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Required by the Windows Form Designer
    ''' </summary>
    ''' <remarks></remarks>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents label As System.Windows.Forms.Label
    Friend WithEvents picture As System.Windows.Forms.PictureBox

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    ''' <remarks></remarks>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.label = New System.Windows.Forms.Label
        Me.picture = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'label
        '
        Me.label.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.label.BackColor = System.Drawing.Color.Transparent
        Me.label.Location = New System.Drawing.Point(1, 1)
        Me.label.Name = "label"
        Me.label.Size = New System.Drawing.Size(98, 48)
        Me.label.TabIndex = 1
        Me.label.Text = "label"
        Me.label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picture
        '
        Me.picture.BackColor = System.Drawing.Color.Transparent
        Me.picture.Location = New System.Drawing.Point(8, 16)
        Me.picture.Name = "picture"
        Me.picture.Size = New System.Drawing.Size(16, 16)
        Me.picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picture.TabIndex = 2
        Me.picture.TabStop = False
        '
        'NewFlatButton
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.picture, Me.label})
        Me.Name = "NewFlatButton"
        Me.Size = New System.Drawing.Size(100, 50)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
