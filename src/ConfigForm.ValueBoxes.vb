Partial Class ConfigForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses in any part of this partial class bind to these controls'
    ''' events; Friend exposes them to the whole assembly.
    ''' </summary>
    Friend WithEvents SecondLabel As Label
    Friend WithEvents SaveButton As Button
    ''' <summary>
    ''' These are separate numbered fields rather than an array, so each box must be referenced by
    ''' name.
    ''' </summary>
    Friend WithEvents ValueBox1 As TextBox
    Friend WithEvents ValueBox2 As TextBox
    Friend WithEvents ValueBox3 As TextBox
    Friend WithEvents ValueBox4 As TextBox
    Friend WithEvents ValueBox5 As TextBox
    Friend WithEvents ValueBox6 As TextBox
    Friend WithEvents ValueBox7 As TextBox
    Friend WithEvents ValueBox8 As TextBox
    Friend WithEvents ValueBox9 As TextBox
    Friend WithEvents ValueBox10 As TextBox
    Friend WithEvents ValueBox11 As TextBox
    Friend WithEvents ValueBox12 As TextBox
    Friend WithEvents ValueBox13 As TextBox
    Friend WithEvents ValueBox14 As TextBox
End Class
