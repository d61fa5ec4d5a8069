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
    Friend WithEvents ImageBox15 As PictureBox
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
