Imports System.Xml
Imports App.Resources

Partial Class ConfigForm
    Inherits Form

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

        Dim firstValue As String
        ' If reading fails before the value is read, it stays Nothing for the assignment after the
        ' list is bound.
        Dim secondValue As String

        ' Starts as Nothing so the Catch closes the reader only if it was created.
        Dim reader As XmlTextReader = Nothing
        Try
            Dim cefile As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & StringTable.GetString335()

            reader = New XmlTextReader(cefile)
            ' Stops the reader from resolving external DTDs or entities that the settings file may
            ' reference.
            reader.XmlResolver = Nothing

            ' Each ReadStartElement throws if the next element has a different name, so the file's
            ' elements must appear in exactly this order.
            reader.ReadStartElement(StringTable.GetString336())

            reader.ReadStartElement(StringTable.GetString337())
            firstValue = reader.ReadString()
            cbBoxFirstFunction.Text = reader.ReadString()
            reader.ReadEndElement()

            reader.ReadStartElement(StringTable.GetString338())
            secondValue = reader.ReadString()
            cbBoxSecondFunction.Text = reader.ReadString()
            reader.ReadEndElement()

            ' The last two elements are read and discarded. If one is missing, the Catch runs, but
            ' the values already read are kept.
            reader.ReadStartElement(StringTable.GetString339())
            reader.ReadString()
            reader.ReadEndElement()

            reader.ReadStartElement(StringTable.GetString340())
            reader.ReadString()
            reader.ReadEndElement()
            reader.Close()

        Catch ex As Exception
            ' All errors are swallowed, so a missing or malformed file still lets the form open
            ' with its defaults.
            If Not reader Is Nothing Then
                reader.Close()
            End If
        End Try

        'set default info screen on startup
        PictureBox1.Visible = True
        PictureBox2.Visible = False
        PictureBox3.Visible = False
        PictureBox4.Visible = False
        PictureBox5.Visible = False
        PictureBox6.Visible = False
        PictureBox7.Visible = False
        PictureBox8.Visible = False
        PictureBox9.Visible = False
        PictureBox10.Visible = False
        PictureBox11.Visible = False
        PictureBox12.Visible = False
        PictureBox13.Visible = False
        PictureBox14.Visible = False
        PictureBox15.Visible = False
        PictureBox16.Visible = False
        PictureBox17.Visible = False
        PictureBox18.Visible = False
        PictureBox19.Visible = False
        PictureBox20.Visible = False
        PictureBox21.Visible = False
        ' Only the first box of each set stays visible after load.
        TextBox1.Visible = True
        TextBox2.Visible = False
        TextBox3.Visible = False
        TextBox4.Visible = False
        TextBox5.Visible = False
        TextBox6.Visible = False
        TextBox7.Visible = False
        TextBox8.Visible = False
        TextBox9.Visible = False
        TextBox10.Visible = False
        TextBox11.Visible = False
        TextBox12.Visible = False
        TextBox13.Visible = False
        TextBox14.Visible = False
        TextBox15.Visible = False
        TextBox16.Visible = False
        TextBox17.Visible = False
        TextBox18.Visible = False
        TextBox19.Visible = False
        TextBox20.Visible = False
        TextBox21.Visible = False
        PBoxParam1.Visible = True
        PBoxParam2.Visible = False
        PBoxParam3.Visible = False
        PBoxParam4.Visible = False
        PBoxParam5.Visible = False
        PBoxParam6.Visible = False
        PBoxParam7.Visible = False
        PBoxParam8.Visible = False
        PBoxParam9.Visible = False
        PBoxParam10.Visible = False
        PBoxParam11.Visible = False
        PBoxParam12.Visible = False
        PBoxParam13.Visible = False
        PBoxParam14.Visible = False
        PBoxParam15.Visible = False
        PBoxParam16.Visible = False
        PBoxParam17.Visible = False
        PBoxParam18.Visible = False
        PBoxParam19.Visible = False
        PBoxParam20.Visible = False
        PBoxParam21.Visible = False


        'list of possible options for the functions
        Dim items As New List(Of ConfigItem)
        items.Add(New ConfigItem(StringTable.GetString341(), StringTable.GetString342()))
        items.Add(New ConfigItem(StringTable.GetString343(), StringTable.GetString344()))
        items.Add(New ConfigItem(StringTable.GetString345(), StringTable.GetString346()))
        ' These entries share one value, so several display names map to the same setting.
        items.Add(New ConfigItem(StringTable.GetString347(), StringTable.GetString346()))
        items.Add(New ConfigItem(StringTable.GetString348(), StringTable.GetString346()))
        items.Add(New ConfigItem(StringTable.GetString349(), StringTable.GetString346()))
        items.Add(New ConfigItem(StringTable.GetString350(), StringTable.GetString346()))

        With cbBoxFirstFunction
            .DisplayMember = StringTable.GetString351()
            .ValueMember = StringTable.GetString352()
            ' DataSource is set after DisplayMember and ValueMember so binding uses them. ToArray
            ' gives each box its own array, so clearing items later does not change this list.
            .DataSource = items.ToArray()
        End With
        ' Binding selects the first item, so the saved text has to be applied after DataSource.
        cbBoxFirstFunction.Text = firstValue 'initialize with current.


        items.Clear()
        items.Add(New ConfigItem(StringTable.GetString341(), StringTable.GetString342()))
        items.Add(New ConfigItem(StringTable.GetString343(), StringTable.GetString344()))
        items.Add(New ConfigItem(StringTable.GetString345(), StringTable.GetString353()))

        With cbBoxSecondFunction
            .DisplayMember = StringTable.GetString351()
            .ValueMember = StringTable.GetString352()
            .DataSource = items.ToArray()
        End With
        cbBoxSecondFunction.Text = secondValue
        ' Runs the button's Click handler once both boxes hold their values. PerformClick does
        ' nothing if the button cannot be selected.
        BTNLoadSettings.PerformClick()

    End Sub

    ' Pressing 'x' will hide the window instead of closing.
    Private Sub HideOnClose(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Other close reasons, such as Windows shutdown or Application.Exit, still close the form.
        If (e.CloseReason = CloseReason.UserClosing) Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

End Class
