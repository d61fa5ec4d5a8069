<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class ConfigForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        '
        'Counts
        '
        Me.FirstLabel = New System.Windows.Forms.Label With {.Text = "X", .AutoSize = True, .Location = New System.Drawing.Point(12, 15)}
        Me.AxisXCombo = New System.Windows.Forms.ComboBox With {.Location = New System.Drawing.Point(40, 12), .Size = New System.Drawing.Size(80, 21)}
        Me.SecondLabel = New System.Windows.Forms.Label With {.Text = "Y", .AutoSize = True, .Location = New System.Drawing.Point(140, 15)}
        Me.AxisYCombo = New System.Windows.Forms.ComboBox With {.Location = New System.Drawing.Point(168, 12), .Size = New System.Drawing.Size(80, 21)}
        Me.ActionButton = New System.Windows.Forms.Button With {.Text = "Load", .Location = New System.Drawing.Point(540, 10), .Size = New System.Drawing.Size(90, 25)}
        Me.SaveButton = New System.Windows.Forms.Button With {.Text = "Save", .Location = New System.Drawing.Point(642, 10), .Size = New System.Drawing.Size(90, 25)}
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.FirstLabel, Me.AxisXCombo, Me.SecondLabel, Me.AxisYCombo, Me.ActionButton, Me.SaveButton})
        '
        'Fields: steps 1 to 7, steps 8 to 14, then items 1 to 7; each a picture, a value and the picture that copies the value
        '
        Me.ImageBox1 = PlacePicture(0, 50)
        Me.ValueBox1 = PlaceText(0, 85)
        Me.ParamImageBox1 = PlacePicture(0, 110)
        Me.ImageBox2 = PlacePicture(1, 50)
        Me.ValueBox2 = PlaceText(1, 85)
        Me.ParamImageBox2 = PlacePicture(1, 110)
        Me.ImageBox3 = PlacePicture(2, 50)
        Me.ValueBox3 = PlaceText(2, 85)
        Me.ParamImageBox3 = PlacePicture(2, 110)
        Me.ImageBox4 = PlacePicture(3, 50)
        Me.ValueBox4 = PlaceText(3, 85)
        Me.ParamImageBox4 = PlacePicture(3, 110)
        Me.ImageBox5 = PlacePicture(4, 50)
        Me.ValueBox5 = PlaceText(4, 85)
        Me.ParamImageBox5 = PlacePicture(4, 110)
        Me.ImageBox6 = PlacePicture(5, 50)
        Me.ValueBox6 = PlaceText(5, 85)
        Me.ParamImageBox6 = PlacePicture(5, 110)
        Me.ImageBox7 = PlacePicture(6, 50)
        Me.ValueBox7 = PlaceText(6, 85)
        Me.ParamImageBox7 = PlacePicture(6, 110)
        Me.ImageBox8 = PlacePicture(0, 150)
        Me.ValueBox8 = PlaceText(0, 185)
        Me.ParamImageBox8 = PlacePicture(0, 210)
        Me.ImageBox9 = PlacePicture(1, 150)
        Me.ValueBox9 = PlaceText(1, 185)
        Me.ParamImageBox9 = PlacePicture(1, 210)
        Me.ImageBox10 = PlacePicture(2, 150)
        Me.ValueBox10 = PlaceText(2, 185)
        Me.ParamImageBox10 = PlacePicture(2, 210)
        Me.ImageBox11 = PlacePicture(3, 150)
        Me.ValueBox11 = PlaceText(3, 185)
        Me.ParamImageBox11 = PlacePicture(3, 210)
        Me.ImageBox12 = PlacePicture(4, 150)
        Me.ValueBox12 = PlaceText(4, 185)
        Me.ParamImageBox12 = PlacePicture(4, 210)
        Me.ImageBox13 = PlacePicture(5, 150)
        Me.ValueBox13 = PlaceText(5, 185)
        Me.ParamImageBox13 = PlacePicture(5, 210)
        Me.ImageBox14 = PlacePicture(6, 150)
        Me.ValueBox14 = PlaceText(6, 185)
        Me.ParamImageBox14 = PlacePicture(6, 210)
        Me.ItemPicture1 = PlacePicture(0, 250)
        Me.ItemText1 = PlaceText(0, 285)
        Me.ParamPicture1 = PlacePicture(0, 310)
        Me.ItemPicture2 = PlacePicture(1, 250)
        Me.ItemText2 = PlaceText(1, 285)
        Me.ParamPicture2 = PlacePicture(1, 310)
        Me.ItemPicture3 = PlacePicture(2, 250)
        Me.ItemText3 = PlaceText(2, 285)
        Me.ParamPicture3 = PlacePicture(2, 310)
        Me.ItemPicture4 = PlacePicture(3, 250)
        Me.ItemText4 = PlaceText(3, 285)
        Me.ParamPicture4 = PlacePicture(3, 310)
        Me.ItemPicture5 = PlacePicture(4, 250)
        Me.ItemText5 = PlaceText(4, 285)
        Me.ParamPicture5 = PlacePicture(4, 310)
        Me.ItemPicture6 = PlacePicture(5, 250)
        Me.ItemText6 = PlaceText(5, 285)
        Me.ParamPicture6 = PlacePicture(5, 310)
        Me.ItemPicture7 = PlacePicture(6, 250)
        Me.ItemText7 = PlaceText(6, 285)
        Me.ParamPicture7 = PlacePicture(6, 310)
        '
        'Handlers
        '
        AddHandler Me.AxisXCombo.SelectedIndexChanged, AddressOf UpdateStepVisibility
        AddHandler Me.AxisYCombo.SelectedIndexChanged, AddressOf UpdateStepVisibility
        AddHandler Me.ActionButton.Click, AddressOf UpdateVisibility
        AddHandler Me.SaveButton.Click, AddressOf SaveSettings
        AddHandler Me.ParamImageBox1.Click, AddressOf CopyValue1
        AddHandler Me.ParamImageBox2.Click, AddressOf CopyValue2
        AddHandler Me.ParamImageBox3.Click, AddressOf CopyValue3
        AddHandler Me.ParamImageBox4.Click, AddressOf CopyValue4
        AddHandler Me.ParamImageBox5.Click, AddressOf CopyValue5
        AddHandler Me.ParamImageBox6.Click, AddressOf CopyValue6
        AddHandler Me.ParamImageBox7.Click, AddressOf CopyValue7
        AddHandler Me.ParamImageBox8.Click, AddressOf CopyValue8
        AddHandler Me.ParamImageBox9.Click, AddressOf CopyValue9
        AddHandler Me.ParamImageBox10.Click, AddressOf CopyValue10
        AddHandler Me.ParamImageBox11.Click, AddressOf CopyValue11
        AddHandler Me.ParamImageBox12.Click, AddressOf CopyValue12
        AddHandler Me.ParamImageBox13.Click, AddressOf CopyValue13
        AddHandler Me.ParamImageBox14.Click, AddressOf CopyValue14
        AddHandler Me.ParamPicture1.Click, AddressOf CopyValue16
        AddHandler Me.ParamPicture2.Click, AddressOf CopyValue17
        AddHandler Me.ParamPicture3.Click, AddressOf CopyValue18
        AddHandler Me.ParamPicture4.Click, AddressOf CopyValue19
        AddHandler Me.ParamPicture5.Click, AddressOf CopyValue20
        AddHandler Me.ParamPicture6.Click, AddressOf CopyValue21
        AddHandler Me.ParamPicture7.Click, AddressOf CopyValue22
        '
        'ConfigForm
        '
        Me.ClientSize = New System.Drawing.Size(750, 345)
        Me.Name = "ConfigForm"
        Me.Text = "Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Function PlacePicture(column As Integer, top As Integer) As PictureBox
        Dim picture As New PictureBox With {.BorderStyle = BorderStyle.FixedSingle, .Location = New System.Drawing.Point(12 + column * 105, top), .Size = New System.Drawing.Size(95, 30)}
        Me.Controls.Add(picture)
        Return picture
    End Function

    Private Function PlaceText(column As Integer, top As Integer) As TextBox
        Dim box As New TextBox With {.Location = New System.Drawing.Point(12 + column * 105, top), .Size = New System.Drawing.Size(95, 20)}
        Me.Controls.Add(box)
        Return box
    End Function


    Friend WithEvents FirstLabel As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents AxisXCombo As ComboBox
    Friend WithEvents AxisYCombo As ComboBox
    Friend WithEvents ButtonSave As Button
    Friend WithEvents ImageBox1 As PictureBox
    Friend WithEvents ImageBox2 As PictureBox
    Friend WithEvents ImageBox3 As PictureBox
    Friend WithEvents ImageBox4 As PictureBox
    Friend WithEvents ImageBox5 As PictureBox
    Friend WithEvents ImageBox6 As PictureBox
    Friend WithEvents ImageBox7 As PictureBox
    Friend WithEvents ImageBox8 As PictureBox
    Friend WithEvents ImageBox9 As PictureBox
    Friend WithEvents ImageBox10 As PictureBox
    Friend WithEvents ImageBox11 As PictureBox
    Friend WithEvents ImageBox12 As PictureBox
    Friend WithEvents ImageBox13 As PictureBox
    Friend WithEvents ImageBox14 As PictureBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents ParamImageBox1 As PictureBox
    Friend WithEvents ParamImageBox2 As PictureBox
    Friend WithEvents ParamImageBox3 As PictureBox
    Friend WithEvents ParamImageBox4 As PictureBox
    Friend WithEvents ParamImageBox5 As PictureBox
    Friend WithEvents ParamImageBox6 As PictureBox
    Friend WithEvents ParamImageBox7 As PictureBox
    Friend WithEvents ParamImageBox8 As PictureBox
    Friend WithEvents ParamImageBox9 As PictureBox
    Friend WithEvents ParamImageBox10 As PictureBox
    Friend WithEvents ParamImageBox11 As PictureBox
    Friend WithEvents ParamImageBox12 As PictureBox
    Friend WithEvents ParamImageBox13 As PictureBox
    Friend WithEvents ParamImageBox14 As PictureBox
    Friend WithEvents ActionButton As Button
    Friend WithEvents ItemPicture1 As PictureBox
    Friend WithEvents ItemPicture2 As PictureBox
    Friend WithEvents ItemPicture3 As PictureBox
    Friend WithEvents ItemPicture4 As PictureBox
    Friend WithEvents ItemPicture5 As PictureBox
    Friend WithEvents ItemPicture6 As PictureBox
    Friend WithEvents ItemPicture7 As PictureBox
    Friend WithEvents ItemText1 As TextBox
    Friend WithEvents ItemText2 As TextBox
    Friend WithEvents ItemText3 As TextBox
    Friend WithEvents ItemText4 As TextBox
    Friend WithEvents ItemText5 As TextBox
    Friend WithEvents ItemText6 As TextBox
    Friend WithEvents ItemText7 As TextBox
    Friend WithEvents ParamPicture1 As PictureBox
    Friend WithEvents ParamPicture2 As PictureBox
    Friend WithEvents ParamPicture3 As PictureBox
    Friend WithEvents ParamPicture4 As PictureBox
    Friend WithEvents ParamPicture5 As PictureBox
    Friend WithEvents ParamPicture6 As PictureBox
    Friend WithEvents ParamPicture7 As PictureBox
End Class
