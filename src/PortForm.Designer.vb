<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PortForm
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PortForm))
        Me.cmbBaud = New System.Windows.Forms.ComboBox()
        Me.cmbPort = New System.Windows.Forms.ComboBox()
        Me.BtConnect = New System.Windows.Forms.Button()
        Me.BtDisconnect = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TimerClock = New System.Windows.Forms.Timer(Me.components)
        Me.TimerMeteo = New System.Windows.Forms.Timer(Me.components)
        Me.TimerCountDwn = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'cmbBaud
        '
        Me.cmbBaud.FormattingEnabled = True
        Me.cmbBaud.Location = New System.Drawing.Point(14, 263)
        Me.cmbBaud.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmbBaud.Name = "cmbBaud"
        Me.cmbBaud.Size = New System.Drawing.Size(53, 23)
        Me.cmbBaud.TabIndex = 0
        Me.cmbBaud.Visible = False
        '
        'cmbPort
        '
        Me.cmbPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPort.FormattingEnabled = True
        Me.cmbPort.Location = New System.Drawing.Point(138, 31)
        Me.cmbPort.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(66, 23)
        Me.cmbPort.TabIndex = 1
        '
        'BtConnect
        '
        Me.BtConnect.BackgroundImage = CType(resources.GetObject("BtConnect.BackgroundImage"), System.Drawing.Image)
        Me.BtConnect.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtConnect.Location = New System.Drawing.Point(31, 75)
        Me.BtConnect.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtConnect.Name = "BtConnect"
        Me.BtConnect.Size = New System.Drawing.Size(124, 55)
        Me.BtConnect.TabIndex = 2
        Me.BtConnect.Text = "CONNECTER"
        Me.BtConnect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtConnect.UseVisualStyleBackColor = True
        '
        'BtDisconnect
        '
        Me.BtDisconnect.Location = New System.Drawing.Point(162, 75)
        Me.BtDisconnect.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtDisconnect.Name = "BtDisconnect"
        Me.BtDisconnect.Size = New System.Drawing.Size(124, 55)
        Me.BtDisconnect.TabIndex = 3
        Me.BtDisconnect.Text = "DECONNECTER"
        Me.BtDisconnect.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 50)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 15)
        Me.Label1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.Location = New System.Drawing.Point(28, 35)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "N° de PORT COM"
        '
        'TimerMeteo
        '
        Me.TimerMeteo.Interval = 60000
        '
        'TimerCountDwn
        '
        Me.TimerCountDwn.Interval = 1000
        '
        'PortForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(318, 162)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtDisconnect)
        Me.Controls.Add(Me.BtConnect)
        Me.Controls.Add(Me.cmbPort)
        Me.Controls.Add(Me.cmbBaud)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "PortForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CONNEXION DU CHRONOMETRE"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmbBaud As ComboBox
    Friend WithEvents cmbPort As ComboBox
    Friend WithEvents BtConnect As Button
    Friend WithEvents BtDisconnect As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TimerClock As Timer
    Friend WithEvents TimerMeteo As Timer
    Friend WithEvents TimerCountDwn As Timer
End Class
