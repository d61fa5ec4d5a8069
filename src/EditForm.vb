''' <summary>
''' The edit window: ConfigForm puts the value of the field whose picture was clicked in
''' ValueTextBox.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class EditForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ValueTextBox As TextBox

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ValueTextBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'ValueTextBox
        '
        Me.ValueTextBox.Location = New System.Drawing.Point(12, 12)
        Me.ValueTextBox.Multiline = True
        Me.ValueTextBox.Name = "ValueTextBox"
        Me.ValueTextBox.Size = New System.Drawing.Size(360, 120)
        Me.ValueTextBox.TabIndex = 0
        '
        'EditForm
        '
        Me.ClientSize = New System.Drawing.Size(384, 144)
        Me.Controls.Add(Me.ValueTextBox)
        Me.Name = "EditForm"
        Me.Text = "Edit"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
