' Restores two saved axis selections from an XML settings file in the common application data
' folder, sets the startup visibility of the form's image, value and parameter controls, then
' binds both axis combo boxes to lists of ConfigItem options. The saved values are read into
' locals first and assigned to the combos only after their data sources are bound, and the load
' ends by clicking ActionButton so its handler runs with the restored choices. When the user
' closes the window, it is hidden rather than closed, so the same instance and its control state
' can be shown again.
Imports System.Xml
Imports App.Resources

Partial Class ConfigForm
    Inherits Form

    ''' <summary>
    ''' Declared WithEvents so that handlers elsewhere in the partial class can attach to these
    ''' controls through Handles clauses.
    ''' </summary>
    Friend WithEvents PictureBox15 As PictureBox
    Friend WithEvents PictureBox16 As PictureBox
    Friend WithEvents PictureBox17 As PictureBox
    Friend WithEvents PictureBox18 As PictureBox
    Friend WithEvents PictureBox19 As PictureBox
    Friend WithEvents PictureBox20 As PictureBox
    Friend WithEvents PictureBox21 As PictureBox
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents PBoxParam15 As PictureBox
    Friend WithEvents PBoxParam16 As PictureBox
    Friend WithEvents PBoxParam17 As PictureBox
    Friend WithEvents PBoxParam18 As PictureBox
    Friend WithEvents PBoxParam19 As PictureBox
    Friend WithEvents PBoxParam20 As PictureBox
    Friend WithEvents PBoxParam21 As PictureBox

    Private Sub LoadSettings(sender As Object, e As EventArgs) Handles MyBase.Load
        'get settings

        ' If reading fails before a value is read, the first count stays for the assignment after the
        ' list is bound, so the click at the end of the load finds a number in each box.
        Dim firstValue As String = StringTable.GetString341()
        Dim secondValue As String = StringTable.GetString341()

        ' Declared outside the Try so the Catch block can still reach and close a reader that
        ' opened before a read failed.
        Dim reader As XmlTextReader = Nothing
        Try
            ' Plain concatenation with no separator added, so the appended string must begin with
            ' its own path separator.
            Dim cefile As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & StringTable.GetString335()

            reader = New XmlTextReader(cefile)
            ' With no resolver, the reader fetches no external resources, such as a referenced
            ' DTD, while parsing the settings file.
            reader.XmlResolver = Nothing

            ' ReadStartElement throws unless the named element is next, so a missing file or any
            ' change in element order or names jumps to the Catch. Values read before that point
            ' are kept.
            reader.ReadStartElement(StringTable.GetString336())

            reader.ReadStartElement(StringTable.GetString337())
            firstValue = reader.ReadString()
            AxisXCombo.Text = reader.ReadString()
            reader.ReadEndElement()

            reader.ReadStartElement(StringTable.GetString338())
            secondValue = reader.ReadString()
            AxisYCombo.Text = reader.ReadString()
            reader.ReadEndElement()

            ' The third and fourth elements are read and their text is discarded, so the file must
            ' still contain them in this order.
            reader.ReadStartElement(StringTable.GetString339())
            reader.ReadString()
            reader.ReadEndElement()

            reader.ReadStartElement(StringTable.GetString340())
            reader.ReadString()
            reader.ReadEndElement()
            ' The reader is closed here on success; on failure, the Catch block closes it instead.
            reader.Close()

        Catch ex As Exception
            ' The reader is still Nothing when the constructor itself threw. The exception is
            ' swallowed either way, and loading continues with the defaults.
            If Not reader Is Nothing Then
                reader.Close()
            End If
        End Try

        'set default info screen on startup
        ImageBox1.Visible = True
        ' At startup, only the first box of each numbered group (ImageBox1, ValueBox1,
        ' ParamImageBox1) is shown. Every ItemPicture, ItemText and ParamPicture control starts
        ' hidden.
        ImageBox2.Visible = False
        ImageBox3.Visible = False
        ImageBox4.Visible = False
        ImageBox5.Visible = False
        ImageBox6.Visible = False
        ImageBox7.Visible = False
        ImageBox8.Visible = False
        ImageBox9.Visible = False
        ImageBox10.Visible = False
        ImageBox11.Visible = False
        ImageBox12.Visible = False
        ImageBox13.Visible = False
        ImageBox14.Visible = False
        ItemPicture1.Visible = False
        ItemPicture2.Visible = False
        ItemPicture3.Visible = False
        ItemPicture4.Visible = False
        ItemPicture5.Visible = False
        ItemPicture6.Visible = False
        ItemPicture7.Visible = False
        ValueBox1.Visible = True
        ValueBox2.Visible = False
        ValueBox3.Visible = False
        ValueBox4.Visible = False
        ValueBox5.Visible = False
        ValueBox6.Visible = False
        ValueBox7.Visible = False
        ValueBox8.Visible = False
        ValueBox9.Visible = False
        ValueBox10.Visible = False
        ValueBox11.Visible = False
        ValueBox12.Visible = False
        ValueBox13.Visible = False
        ValueBox14.Visible = False
        ItemText1.Visible = False
        ItemText2.Visible = False
        ItemText3.Visible = False
        ItemText4.Visible = False
        ItemText5.Visible = False
        ItemText6.Visible = False
        ItemText7.Visible = False
        ParamImageBox1.Visible = True
        ParamImageBox2.Visible = False
        ParamImageBox3.Visible = False
        ParamImageBox4.Visible = False
        ParamImageBox5.Visible = False
        ParamImageBox6.Visible = False
        ParamImageBox7.Visible = False
        ParamImageBox8.Visible = False
        ParamImageBox9.Visible = False
        ParamImageBox10.Visible = False
        ParamImageBox11.Visible = False
        ParamImageBox12.Visible = False
        ParamImageBox13.Visible = False
        ParamImageBox14.Visible = False
        ParamPicture1.Visible = False
        ParamPicture2.Visible = False
        ParamPicture3.Visible = False
        ParamPicture4.Visible = False
        ParamPicture5.Visible = False
        ParamPicture6.Visible = False
        ParamPicture7.Visible = False


        'list of possible options for the functions
        Dim items As New List(Of ConfigItem)
        ' The last five X options share the value returned by GetString346, so only their display
        ' text tells them apart.
        items.Add(New ConfigItem(StringTable.GetString341(), StringTable.GetString342()))
        items.Add(New ConfigItem(StringTable.GetString343(), StringTable.GetString344()))
        items.Add(New ConfigItem(StringTable.GetString345(), StringTable.GetString346()))
        items.Add(New ConfigItem(StringTable.GetString347(), StringTable.GetString346()))
        items.Add(New ConfigItem(StringTable.GetString348(), StringTable.GetString346()))
        items.Add(New ConfigItem(StringTable.GetString349(), StringTable.GetString346()))
        items.Add(New ConfigItem(StringTable.GetString350(), StringTable.GetString346()))

        With AxisXCombo
            ' These name the ConfigItem members used for display and value, and they are set
            ' before DataSource so that binding uses them.
            .DisplayMember = StringTable.GetString351()
            .ValueMember = StringTable.GetString352()
            ' ToArray gives the combo its own array, so clearing and refilling the list for the Y
            ' axis leaves the X options intact.
            .DataSource = items.ToArray()
        End With
        ' Assigned after binding, because setting DataSource replaces the combo's text with the
        ' bound list's first item.
        AxisXCombo.Text = firstValue 'initialize with current.


        items.Clear()
        items.Add(New ConfigItem(StringTable.GetString341(), StringTable.GetString342()))
        items.Add(New ConfigItem(StringTable.GetString343(), StringTable.GetString344()))
        ' The Y list has three options, and its third option uses a different value string from
        ' the third X option.
        items.Add(New ConfigItem(StringTable.GetString345(), StringTable.GetString353()))

        With AxisYCombo
            .DisplayMember = StringTable.GetString351()
            .ValueMember = StringTable.GetString352()
            .DataSource = items.ToArray()
        End With
        AxisYCombo.Text = secondValue
        ' PerformClick raises ActionButton's Click event, so its handler runs once with the
        ' restored axis selections.
        ActionButton.PerformClick()

    End Sub

    ' Pressing 'x' will hide the window instead of closing.
    Private Sub HideOnClose(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close by the user is cancelled. Other close reasons, such as Windows shutting
        ' down, close the form normally.
        If (e.CloseReason = CloseReason.UserClosing) Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

End Class
