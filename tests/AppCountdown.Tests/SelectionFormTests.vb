''' <summary>
''' Checks SelectionForm's mode, offset and line lists and how choosing a mode refills the other
''' two. It also checks that Button1 sends the three choices to the board and records an entry.
''' </summary>
Public Class SelectionFormTests

    Private Shared Function Captions(list As ComboBox) As String()
        ' The items are ListItem objects, so they are compared by caption.
        Return list.Items.Cast(Of SelectionForm.ListItem)().Select(Function(item) item.Caption).ToArray()
    End Function

    Private Shared Function OpenForm() As SelectionForm
        Dim form As New SelectionForm()
        form.Show()
        ' Pumping lets the form's load handling fill the lists before the test reads them.
        Pump(200)
        Return form
    End Function

    <Fact>
    Public Sub ChoosingAModeRebuildsTheOffsetAndLineLists()
        Dim form = OpenForm()
        Assert.Equal(Enumerable.Range(1, 7).Select(Function(i) "Mode " & i), Captions(form.ComboBoxMode))
        Assert.Equal("Mode 1", form.ComboBoxMode.Text)
        Assert.Equal({"Choice 1", "Choice 2"}, Captions(form.ComboBoxOffset))

        ' Index 3 is Mode 4, whose offsets are choices 11 to 13 and whose lines are 14 to 17.
        form.ComboBoxMode.SelectedIndex = 3
        Assert.Equal({"Choice 11", "Choice 12", "Choice 13"}, Captions(form.ComboBoxOffset))
        Assert.Equal({"Choice 14", "Choice 15", "Choice 16", "Choice 17"}, Captions(form.ComboBoxLine))
        Assert.Equal("Choice 11", form.ComboBoxOffset.Text)
        Assert.NotNull(form.PictureBox1.Image)
        Assert.NotNull(form.PictureBoxOffset.Image)
        Assert.NotNull(form.PictureBox4.Image)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub SendPutsTheModeOffsetAndLineCommandsOnTheBoard()
        Dim offset = Board.Connect()
        Dim stale As New Entry()
        ' A stale entry under SN0000 lets the test see that sending replaces it.
        RecordStore.Entries("SN0000") = stale
        Dim form = OpenForm()
        ' Mode index 1, offset index 1 and line index 2 are expected to go out as MODE12, OFFSET12
        ' and LINE13, each tagged SN0001 and ended with ;;.
        form.ComboBoxMode.SelectedIndex = 1
        form.ComboBoxOffset.SelectedIndex = 1
        form.ComboBoxLine.SelectedIndex = 2

        form.Button1.PerformClick()

        Dim text = Board.WaitFor(offset, "@LINE13/SN0001;;")
        ' Equal rather than Contains, so nothing else may be written after connecting.
        Assert.Equal("@MODE12/SN0001;;@OFFSET12/SN0001;;@LINE13/SN0001;;", text)
        Assert.True(RecordStore.Entries.ContainsKey("SN0001"))
        Assert.NotSame(stale, RecordStore.Entries("SN0000"))
        form.Dispose()
    End Sub

End Class
