''' <summary>
''' Tests ConfigForm by setting its axis combos and reading its numbered fields through reflection.
''' The axis counts decide which fields are visible. Values are saved to an XML settings file and
''' loaded back, and the main window's interval value goes along with them. The form falls back to
''' defaults when that file is missing or broken. Clicking a field's picture copies its text into
''' Program.Forms.EditForm. The tests share the settings file and the Program.Forms windows, so each
''' test that writes the file deletes it again.
''' </summary>
Public Class ConfigFormTests

    ''' <summary>
    ''' Fixed settings path under common application data. Deleting it gives the form a missing-file
    ''' start.
    ''' </summary>
    Private ReadOnly _settingsFile As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "/AppCountdown.settings.xml"

    ''' <summary>
    ''' Joins each index onto the prefix, so ("ValueBox", 3) gives "ValueBox3".
    ''' </summary>
    Private Shared Function Fields(prefix As String, ParamArray indexes As Integer()) As IEnumerable(Of String)
        Return indexes.Select(Function(i) prefix & i)
    End Function

    ''' <summary>
    ''' Three grid prefixes times 14 plus three item prefixes times 7 give 63 names, the full set
    ''' checked for visibility.
    ''' </summary>
    Private Shared ReadOnly AllFields As String() =
        {"ImageBox", "ValueBox", "ParamImageBox"}.SelectMany(Function(p) Fields(p, Enumerable.Range(1, 14).ToArray())).Concat(
        {"ItemPicture", "ItemText", "ParamPicture"}.SelectMany(Function(p) Fields(p, Enumerable.Range(1, 7).ToArray()))).ToArray()

    ''' <summary>
    ''' Fields are non-public instance properties, so reflection reads them by name.
    ''' </summary>
    Private Shared Function Field(form As ConfigForm, name As String) As Control
        Return CType(GetType(ConfigForm).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), Control)
    End Function

    ''' <summary>
    ''' Sorting lets the check compare against expected sets in any order.
    ''' </summary>
    Private Shared Function VisibleFields(form As ConfigForm) As String()
        Return AllFields.Where(Function(name) Field(form, name).Visible).OrderBy(Function(n) n).ToArray()
    End Function

    Private Shared Function OpenForm() As ConfigForm
        Dim form As New ConfigForm()
        form.Show()
        Pump(200)
        Return form
    End Function

    <Fact>
    Public Sub CountsDecideWhichFieldsShow()
        Dim form = OpenForm()

        ' With X=3 and Y=1, only indexes 1 to 3 of each grid prefix show, and no item fields.
        form.AxisXCombo.Text = "3"
        form.AxisYCombo.Text = "1"
        Assert.Equal({"ImageBox", "ValueBox", "ParamImageBox"}.SelectMany(Function(p) Fields(p, 1, 2, 3)).OrderBy(Function(n) n), VisibleFields(form))

        ' With X=4 and Y=2, the second row starts at index 8, so 1 to 4 and 8 to 11 show.
        form.AxisXCombo.Text = "4"
        form.AxisYCombo.Text = "2"
        Assert.Equal({"ImageBox", "ValueBox", "ParamImageBox"}.SelectMany(Function(p) Fields(p, 1, 2, 3, 4, 8, 9, 10, 11)).OrderBy(Function(n) n), VisibleFields(form))

        ' A third row uses the item fields, so X=2 and Y=3 adds items 1 and 2 to grid indexes 1,
        ' 2, 8 and 9.
        form.AxisXCombo.Text = "2"
        form.AxisYCombo.Text = "3"
        Assert.Equal({"ImageBox", "ValueBox", "ParamImageBox"}.SelectMany(Function(p) Fields(p, 1, 2, 8, 9)).Concat(
                     {"ItemPicture", "ItemText", "ParamPicture"}.SelectMany(Function(p) Fields(p, 1, 2))).OrderBy(Function(n) n), VisibleFields(form))
        form.Dispose()
    End Sub

    <Fact>
    Public Sub SavesAndLoadsCountsValuesItemsAndTheMainWindowValue()
        Dim form = OpenForm()
        form.AxisXCombo.Text = "7"
        form.AxisYCombo.Text = "3"
        For i = 1 To 14
            Field(form, "ValueBox" & i).Text = "value " & i
        Next
        For i = 1 To 7
            Field(form, "ItemText" & i).Text = "item " & i
        Next
        Program.Forms.MainForm.IntervalBox.Value = 45
        ' Set up before the click with the text of the save message. Its Result must be True
        ' afterwards.
        Dim saved = CloseWhenShown(App.Resources.StringTable.GetString336())
        form.SaveButton.PerformClick()
        Assert.True(saved.Result)
        form.Dispose()

        ' Resetting to 10 proves that the later 45 came from the loaded file.
        Program.Forms.MainForm.IntervalBox.Value = 10
        Dim reopened = OpenForm()
        ' Loading happens on this click, not when the form opens.
        reopened.ActionButton.PerformClick()

        Assert.Equal("7", reopened.AxisXCombo.Text)
        Assert.Equal("3", reopened.AxisYCombo.Text)
        For i = 1 To 14
            Assert.Equal("value " & i, Field(reopened, "ValueBox" & i).Text)
        Next
        For i = 1 To 7
            Assert.Equal("item " & i, Field(reopened, "ItemText" & i).Text)
        Next
        Assert.Equal(45D, Program.Forms.MainForm.IntervalBox.Value)
        reopened.Dispose()
        ' Removed so other tests start without a settings file.
        File.Delete(_settingsFile)
    End Sub

    <Fact>
    Public Sub OpensWithDefaultsWhenTheFileIsMissingOrMalformed()
        ' Nothing leaves the file missing, and the truncated XML makes it malformed. Both must
        ' open with X "1" and empty values.
        For Each content In {Nothing, "<CountdownSettings><CountX>"}
            File.Delete(_settingsFile)
            If content IsNot Nothing Then File.WriteAllText(_settingsFile, content)
            Dim form = OpenForm()
            Assert.True(form.Visible)
            Assert.Equal("1", form.AxisXCombo.Text)
            Assert.Equal("", form.ValueBox1.Text)
            form.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub ClickingAFieldsPictureCopiesItsValueToTheEditWindow()
        Dim form = OpenForm()
        form.AxisXCombo.Text = "3"
        form.AxisYCombo.Text = "3"
        form.ValueBox3.Text = "third step"
        Click(form.ParamImageBox3)
        Assert.True(Program.Forms.EditForm.Visible)
        Assert.Equal("third step", Program.Forms.EditForm.ValueTextBox.Text)

        ' Item pictures also copy their text, replacing what the edit window held.
        form.ItemText2.Text = "second item"
        Click(form.ParamPicture2)
        Assert.Equal("second item", Program.Forms.EditForm.ValueTextBox.Text)
        form.Dispose()
    End Sub

End Class
