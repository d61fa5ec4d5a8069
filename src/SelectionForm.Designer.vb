Imports App.Resources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SelectionForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectionForm))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxMode = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelSn = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBoxLine = New System.Windows.Forms.ComboBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ComboBoxOffset = New System.Windows.Forms.ComboBox()
        Me.PictureBoxOffset = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font(StringTable.GetString197(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(12, 63)
        Me.Label1.Name = StringTable.GetString187()
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = StringTable.GetString598()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font(StringTable.GetString197(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.Location = New System.Drawing.Point(12, 160)
        Me.Label2.Name = StringTable.GetString188()
        Me.Label2.Size = New System.Drawing.Size(61, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = StringTable.GetString599()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font(StringTable.GetString197(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.Location = New System.Drawing.Point(12, 257)
        Me.Label3.Name = StringTable.GetString393()
        Me.Label3.Size = New System.Drawing.Size(99, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = StringTable.GetString600()
        '
        'ComboBoxMode
        '
        Me.ComboBoxMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMode.FormattingEnabled = True
        Me.ComboBoxMode.Location = New System.Drawing.Point(15, 96)
        Me.ComboBoxMode.Name = StringTable.GetString601()
        Me.ComboBoxMode.Size = New System.Drawing.Size(170, 21)
        Me.ComboBoxMode.TabIndex = 3
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = Resources2.GetBitmap33()
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(281, 63)
        Me.PictureBox1.Name = StringTable.GetString205()
        Me.PictureBox1.Size = New System.Drawing.Size(90, 90)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font(StringTable.GetString197(), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label4.Location = New System.Drawing.Point(-2, 0)
        Me.Label4.Name = StringTable.GetString391()
        Me.Label4.Size = New System.Drawing.Size(242, 24)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = StringTable.GetString602()
        '
        'LabelSn
        '
        Me.LabelSn.AutoSize = True
        Me.LabelSn.BackColor = System.Drawing.Color.Transparent
        Me.LabelSn.Font = New System.Drawing.Font(StringTable.GetString197(), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSn.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LabelSn.Location = New System.Drawing.Point(273, 0)
        Me.LabelSn.Name = StringTable.GetString603()
        Me.LabelSn.Size = New System.Drawing.Size(50, 24)
        Me.LabelSn.TabIndex = 10
        Me.LabelSn.Text = StringTable.GetString604()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.LabelSn)
        Me.Panel1.Location = New System.Drawing.Point(15, 17)
        Me.Panel1.Name = StringTable.GetString605()
        Me.Panel1.Size = New System.Drawing.Size(357, 28)
        Me.Panel1.TabIndex = 11
        '
        'ComboBoxLine
        '
        Me.ComboBoxLine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLine.FormattingEnabled = True
        Me.ComboBoxLine.Items.AddRange(New Object() {StringTable.GetString606(), StringTable.GetString607(), StringTable.GetString608(), StringTable.GetString609(), StringTable.GetString610(), StringTable.GetString611()})
        Me.ComboBoxLine.Location = New System.Drawing.Point(15, 296)
        Me.ComboBoxLine.Name = StringTable.GetString612()
        Me.ComboBoxLine.Size = New System.Drawing.Size(171, 21)
        Me.ComboBoxLine.TabIndex = 12
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = Resources2.GetBitmap33()
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(281, 257)
        Me.PictureBox4.Name = StringTable.GetString211()
        Me.PictureBox4.Size = New System.Drawing.Size(90, 90)
        Me.PictureBox4.TabIndex = 13
        Me.PictureBox4.TabStop = False
        '
        'ComboBoxOffset
        '
        Me.ComboBoxOffset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOffset.FormattingEnabled = True
        Me.ComboBoxOffset.Items.AddRange(New Object() {StringTable.GetString341(), StringTable.GetString343(), StringTable.GetString345(), StringTable.GetString347(), StringTable.GetString348(), StringTable.GetString349(), StringTable.GetString350(), StringTable.GetString562()})
        Me.ComboBoxOffset.Location = New System.Drawing.Point(15, 197)
        Me.ComboBoxOffset.Name = StringTable.GetString613()
        Me.ComboBoxOffset.Size = New System.Drawing.Size(170, 21)
        Me.ComboBoxOffset.TabIndex = 17
        '
        'PictureBoxOffset
        '
        Me.PictureBoxOffset.BackgroundImage = Resources2.GetBitmap33()
        Me.PictureBoxOffset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxOffset.Location = New System.Drawing.Point(281, 160)
        Me.PictureBoxOffset.Name = StringTable.GetString614()
        Me.PictureBoxOffset.Size = New System.Drawing.Size(90, 90)
        Me.PictureBoxOffset.TabIndex = 18
        Me.PictureBoxOffset.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(92, 396)
        Me.Button1.Name = StringTable.GetString289()
        Me.Button1.Size = New System.Drawing.Size(201, 53)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = StringTable.GetString615()
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(-1, 366)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.ProgressBar1.Name = StringTable.GetString616()
        Me.ProgressBar1.Size = New System.Drawing.Size(388, 19)
        Me.ProgressBar1.TabIndex = 28
        '
        'Timer1
        '
        '
        'SelectionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Resources2.GetBitmap33()
        Me.ClientSize = New System.Drawing.Size(387, 462)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBoxOffset)
        Me.Controls.Add(Me.ComboBoxOffset)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ComboBoxLine)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ComboBoxMode)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject(StringTable.GetString191()), System.Drawing.Icon)
        Me.Name = StringTable.GetString617()
        Me.Text = StringTable.GetString618()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents ComboBoxMode As ComboBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label4 As Label
    Friend WithEvents LabelSn As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ComboBoxLine As ComboBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents ComboBoxOffset As ComboBox
    Friend WithEvents PictureBoxOffset As PictureBox
    Friend WithEvents Button1 As Button
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Timer1 As Timer
End Class
