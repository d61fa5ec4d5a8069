Partial Friend Class MainForm

    ''' <summary>
    ''' InitializeComponent must run first so the form's size and title are set.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
