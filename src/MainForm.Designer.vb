Imports App.Resources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            If (disposing AndAlso (Not components Is Nothing)) Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PortStatusLabel = New System.Windows.Forms.Label()
        Me.ConnectionButton = New System.Windows.Forms.Button()
        Me.SettingsButton = New System.Windows.Forms.Button()
        Me.SelectionButton = New System.Windows.Forms.Button()
        Me.IntervalLabel = New System.Windows.Forms.Label()
        Me.IntervalBox = New System.Windows.Forms.NumericUpDown()
        Me.StartButton = New System.Windows.Forms.Button()
        Me.CountLabel = New System.Windows.Forms.Label()
        CType(Me.IntervalBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PortStatusLabel
        '
        Me.PortStatusLabel.AutoSize = True
        Me.PortStatusLabel.Location = New System.Drawing.Point(12, 15)
        Me.PortStatusLabel.Name = "PortStatusLabel"
        Me.PortStatusLabel.Text = StringTable.GetString176()
        '
        'ConnectionButton
        '
        Me.ConnectionButton.Location = New System.Drawing.Point(12, 40)
        Me.ConnectionButton.Name = "ConnectionButton"
        Me.ConnectionButton.Size = New System.Drawing.Size(120, 30)
        Me.ConnectionButton.Text = "Connection"
        '
        'SettingsButton
        '
        Me.SettingsButton.Location = New System.Drawing.Point(142, 40)
        Me.SettingsButton.Name = "SettingsButton"
        Me.SettingsButton.Size = New System.Drawing.Size(120, 30)
        Me.SettingsButton.Text = "Settings"
        '
        'SelectionButton
        '
        Me.SelectionButton.Location = New System.Drawing.Point(272, 40)
        Me.SelectionButton.Name = "SelectionButton"
        Me.SelectionButton.Size = New System.Drawing.Size(120, 30)
        Me.SelectionButton.Text = "Selection"
        '
        'IntervalLabel
        '
        Me.IntervalLabel.AutoSize = True
        Me.IntervalLabel.Location = New System.Drawing.Point(12, 90)
        Me.IntervalLabel.Name = "IntervalLabel"
        Me.IntervalLabel.Text = "Interval (s)"
        '
        'IntervalBox
        '
        Me.IntervalBox.Location = New System.Drawing.Point(142, 88)
        Me.IntervalBox.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        Me.IntervalBox.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.IntervalBox.Name = "IntervalBox"
        Me.IntervalBox.Size = New System.Drawing.Size(120, 20)
        Me.IntervalBox.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'StartButton
        '
        Me.StartButton.Enabled = False
        Me.StartButton.Location = New System.Drawing.Point(272, 84)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(120, 30)
        Me.StartButton.Text = "Start"
        '
        'CountLabel
        '
        Me.CountLabel.BackColor = System.Drawing.Color.Black
        Me.CountLabel.Font = New System.Drawing.Font("Arial", 72.0!, System.Drawing.FontStyle.Bold)
        Me.CountLabel.Location = New System.Drawing.Point(12, 130)
        Me.CountLabel.Name = "CountLabel"
        Me.CountLabel.Size = New System.Drawing.Size(380, 140)
        Me.CountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.PortStatusLabel)
        Me.Controls.Add(Me.ConnectionButton)
        Me.Controls.Add(Me.SettingsButton)
        Me.Controls.Add(Me.SelectionButton)
        Me.Controls.Add(Me.IntervalLabel)
        Me.Controls.Add(Me.IntervalBox)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.CountLabel)
        Me.Text = StringTable.GetString154()
        CType(Me.IntervalBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents PortStatusLabel As Label
    Friend WithEvents ConnectionButton As Button
    Friend WithEvents SettingsButton As Button
    Friend WithEvents SelectionButton As Button
    Friend WithEvents IntervalLabel As Label
    Friend WithEvents IntervalBox As NumericUpDown
    Friend WithEvents StartButton As Button
    Friend WithEvents CountLabel As Label

End Class
