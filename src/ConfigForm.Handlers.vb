' Saves the form's settings to one XML file under the common application data folder and loads
' them back. It also shows grid controls according to the two axis combos, and opens the edit form
' preloaded with a field's text. SaveSettings writes a root element with one child per setting in
' a fixed order: the two axis texts, the main form's current value, ValueBox1 to 14, then
' ItemText1 to 7. UpdateVisibility reads the same elements back with strictly sequential
' ReadStartElement calls, so the write order and the read order must stay identical. Adding or
' moving a setting means changing both places at the same position.
Imports System.Xml
Imports App.Resources

Partial Friend Class ConfigForm
    Inherits Form

    ''' <summary>
    ''' Hands the text to the shared serial service's queue at Essential priority rather than
    ''' writing to the port directly, so when it actually goes out is up to that service.
    ''' </summary>
    Private Sub SendToBoard(message As String)
        SerialPortService.GetInstance().Enqueue(message, SerialPortService.WritePriority.Essential)
    End Sub

#Region "Run Time XMLSETTINGS SAVE Button"

    ''' <summary>
    ''' Overwrites the settings file each time it runs. Every element is written unconditionally, so
    ''' the file always has the full fixed set of children that the loader in UpdateVisibility
    ''' expects.
    ''' </summary>
    Private Sub SaveSettings(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Indentation only adds whitespace between elements. ReadStartElement and ReadEndElement
        ' skip that whitespace when the file is read back, so the formatting does not disturb the
        ' loader.
        Dim xmlWriterSettings = New XmlWriterSettings With {
    .Indent = True
}
        Dim xmlWriter As XmlWriter
        ' The table string is appended straight to the folder path with no separator added. The
        ' loader builds the path with the same expression, and the two must stay identical or
        ' loading will find no file.
        xmlWriter = XmlWriter.Create(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + StringTable.GetString335(), xmlWriterSettings)

        xmlWriter.WriteStartDocument()
        ' The comment goes before the root element. The loader's first ReadStartElement moves past
        ' the declaration and this comment to reach the root.
        xmlWriter.WriteComment(StringTable.GetString357())
        ' The root element name is also reused below as the title of the confirmation dialog.
        xmlWriter.WriteStartElement(StringTable.GetString336())


#Region "RegSettings"


        ' The X and Y axis combo texts come first, because the loader reads them first and assigns
        ' them straight back to the combos.
        xmlWriter.WriteStartElement(StringTable.GetString337())
        xmlWriter.WriteString(AxisXCombo.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString338())
        xmlWriter.WriteString(AxisYCombo.Text.ToString)
        xmlWriter.WriteEndElement()

        ' CType converts whatever MainForm.CurrentValue holds to a string. On load, this third
        ' element is handed back through MainForm.ApplyValue rather than assigned to a control
        ' here.
        xmlWriter.WriteStartElement(StringTable.GetString358())
        xmlWriter.WriteString(CType(My.Forms.MainForm.CurrentValue, String))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString359())
        ' ValueBox1 to ValueBox14 go out in numeric order under table strings 359 to 372. ValueBox
        ' n uses string 358 + n, and the loader relies on this same order.
        xmlWriter.WriteString(ValueBox1.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString360())
        xmlWriter.WriteString(ValueBox2.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString361())
        xmlWriter.WriteString(ValueBox3.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString362())
        xmlWriter.WriteString(ValueBox4.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString363())
        xmlWriter.WriteString(ValueBox5.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString364())
        xmlWriter.WriteString(ValueBox6.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString365())
        xmlWriter.WriteString(ValueBox7.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString366())
        xmlWriter.WriteString(ValueBox8.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString367())
        xmlWriter.WriteString(ValueBox9.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString368())
        xmlWriter.WriteString(ValueBox10.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString369())
        xmlWriter.WriteString(ValueBox11.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString370())
        xmlWriter.WriteString(ValueBox12.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString371())
        xmlWriter.WriteString(ValueBox13.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString372())
        xmlWriter.WriteString(ValueBox14.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString373())
        ' ItemText1 to ItemText7 follow the value boxes under table strings 373 to 379. ItemText n
        ' uses string 372 + n.
        xmlWriter.WriteString(ItemText1.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString374())
        xmlWriter.WriteString(ItemText2.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString375())
        xmlWriter.WriteString(ItemText3.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString376())
        xmlWriter.WriteString(ItemText4.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString377())
        xmlWriter.WriteString(ItemText5.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString378())
        xmlWriter.WriteString(ItemText6.Text.ToString)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement(StringTable.GetString379())
        xmlWriter.WriteString(ItemText7.Text.ToString)
        xmlWriter.WriteEndElement()

        ' WriteEndDocument closes the still-open root element, and Close flushes the indented text
        ' to the file and releases it, so the loader can open it afterwards.
        xmlWriter.WriteEndDocument()
        xmlWriter.Close()

        ' The confirmation appears only after Close has returned, so the file is complete on disk
        ' when the user sees the message.
        MsgBox(StringTable.GetString380(),
            MsgBoxStyle.Information, StringTable.GetString336())


#End Region


    End Sub

#End Region

    ''' <summary>
    ''' Shows the shared default EditForm instance and copies ValueBox1's text into its
    ''' ValueTextBox. CopyValue2 to CopyValue14 repeat this for the value box with the same number.
    ''' </summary>
    Private Sub CopyValue1(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ValueBox1.Text
    End Sub

    Private Sub CopyValue2(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ValueBox2.Text
    End Sub

    Private Sub CopyValue3(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ValueBox3.Text
    End Sub

    Private Sub CopyValue4(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ValueBox4.Text
    End Sub

    Private Sub CopyValue5(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ValueBox5.Text
    End Sub

    Private Sub CopyValue6(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ValueBox6.Text
    End Sub

    Private Sub CopyValue7(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ValueBox7.Text
    End Sub

    Private Sub CopyValue8(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ValueBox8.Text
    End Sub

    Private Sub CopyValue9(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ValueBox9.Text
    End Sub

    Private Sub CopyValue10(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ValueBox10.Text
    End Sub

    Private Sub CopyValue11(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ValueBox11.Text
    End Sub

    Private Sub CopyValue12(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ValueBox12.Text
    End Sub

    Private Sub CopyValue13(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ValueBox13.Text
    End Sub

    Private Sub CopyValue14(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ValueBox14.Text
    End Sub

    Private Sub HandleEmptyOne(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Runs in two phases: first it makes grid controls visible from the axis combo values, then it
    ''' reloads every saved setting from the XML file. Nothing here sets Visible to False, so
    ''' controls shown by an earlier call stay visible when a smaller count is picked later.
    ''' </summary>
    Private Sub UpdateVisibility(sender As Object, e As EventArgs)

        ' Comparing combo text with an integer converts the text to a number, so "2" and "2.0"
        ' both match here. The combos must hold numeric text at this point, because these checks
        ' sit outside the Try block below.
        If AxisXCombo.Text = 2 Then
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
        End If

        ' The X-only blocks show the first row of controls: the ImageBox, ParamImageBox and
        ' ValueBox numbered 1 up to the X value. For example, X = 3 shows numbers 1, 2 and 3 of
        ' each kind.
        If AxisXCombo.Text = 3 Then
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ImageBox3.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox3.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
            ValueBox3.Visible = True
        End If

        If AxisXCombo.Text = 4 Then
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ImageBox3.Visible = True
            ImageBox4.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox3.Visible = True
            ParamImageBox4.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
            ValueBox3.Visible = True
            ValueBox4.Visible = True
        End If
        If AxisXCombo.Text = 5 Then
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ImageBox3.Visible = True
            ImageBox4.Visible = True
            ImageBox5.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox3.Visible = True
            ParamImageBox4.Visible = True
            ParamImageBox5.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
            ValueBox3.Visible = True
            ValueBox4.Visible = True
            ValueBox5.Visible = True
        End If

        ' The assignments come in a different order from the neighbouring blocks, but the set is
        ' the same pattern: numbers 1 to 6 of all three control kinds.
        If AxisXCombo.Text = 6 Then
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ImageBox3.Visible = True
            ImageBox4.Visible = True
            ImageBox5.Visible = True
            ImageBox6.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
            ValueBox3.Visible = True
            ValueBox4.Visible = True
            ValueBox5.Visible = True
            ValueBox6.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox3.Visible = True
            ParamImageBox4.Visible = True
            ParamImageBox5.Visible = True
            ParamImageBox6.Visible = True

        End If

        If AxisXCombo.Text = 7 Then
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ImageBox3.Visible = True
            ImageBox4.Visible = True
            ImageBox5.Visible = True
            ImageBox6.Visible = True
            ImageBox7.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox3.Visible = True
            ParamImageBox4.Visible = True
            ParamImageBox5.Visible = True
            ParamImageBox6.Visible = True
            ParamImageBox7.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
            ValueBox3.Visible = True
            ValueBox4.Visible = True
            ValueBox5.Visible = True
            ValueBox6.Visible = True
            ValueBox7.Visible = True

        End If

        ' A Y value of 2 adds a second row whose controls are numbered 7 above the first row's.
        ' For example, X = 2 shows 1, 2, 8 and 9. Any other Y value adds nothing, because these
        ' are the only Y checks.
        If AxisYCombo.Text = 2 And AxisXCombo.Text = 2 Then
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ImageBox8.Visible = True
            ImageBox9.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
            ValueBox8.Visible = True
            ValueBox9.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox8.Visible = True
            ParamImageBox9.Visible = True
        End If

        ' "And" evaluates both comparisons every time. With X = 3 and Y = 2, controls 1 to 3 and 8
        ' to 10 become visible. The X-only block above has already shown 1 to 3, so the two blocks
        ' overlap harmlessly.
        If AxisXCombo.Text = 3 And AxisYCombo.Text = 2 Then
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ImageBox3.Visible = True
            ImageBox8.Visible = True
            ImageBox9.Visible = True
            ImageBox10.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
            ValueBox3.Visible = True
            ValueBox8.Visible = True
            ValueBox9.Visible = True
            ValueBox10.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox3.Visible = True
            ParamImageBox8.Visible = True
            ParamImageBox9.Visible = True
            ParamImageBox10.Visible = True
        End If


        If AxisXCombo.Text = 4 And AxisYCombo.Text = 2 Then
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ImageBox3.Visible = True
            ImageBox4.Visible = True
            ImageBox8.Visible = True
            ImageBox9.Visible = True
            ImageBox10.Visible = True
            ImageBox11.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
            ValueBox3.Visible = True
            ValueBox4.Visible = True
            ValueBox8.Visible = True
            ValueBox9.Visible = True
            ValueBox10.Visible = True
            ValueBox11.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox3.Visible = True
            ParamImageBox4.Visible = True
            ParamImageBox8.Visible = True
            ParamImageBox9.Visible = True
            ParamImageBox10.Visible = True
            ParamImageBox11.Visible = True
        End If


        If AxisXCombo.Text = 5 And AxisYCombo.Text = 2 Then
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ImageBox3.Visible = True
            ImageBox4.Visible = True
            ImageBox5.Visible = True
            ImageBox8.Visible = True
            ImageBox9.Visible = True
            ImageBox10.Visible = True
            ImageBox11.Visible = True
            ImageBox12.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
            ValueBox3.Visible = True
            ValueBox4.Visible = True
            ValueBox5.Visible = True
            ValueBox8.Visible = True
            ValueBox9.Visible = True
            ValueBox10.Visible = True
            ValueBox11.Visible = True
            ValueBox12.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox3.Visible = True
            ParamImageBox4.Visible = True
            ParamImageBox5.Visible = True
            ParamImageBox8.Visible = True
            ParamImageBox9.Visible = True
            ParamImageBox10.Visible = True
            ParamImageBox11.Visible = True
            ParamImageBox12.Visible = True
        End If

        ' The X-only block for 6 has already run, so every first-row control up to 6 is visible by
        ' the time this second-row block adds 8 to 13.
        If AxisXCombo.Text = 6 And AxisYCombo.Text = 2 Then
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ImageBox3.Visible = True
            ImageBox4.Visible = True
            ImageBox5.Visible = True
            ImageBox6.Visible = True
            ImageBox8.Visible = True
            ImageBox9.Visible = True
            ImageBox10.Visible = True
            ImageBox11.Visible = True
            ImageBox12.Visible = True
            ImageBox13.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
            ValueBox3.Visible = True
            ValueBox4.Visible = True
            ValueBox5.Visible = True
            ValueBox6.Visible = True
            ValueBox8.Visible = True
            ValueBox9.Visible = True
            ValueBox10.Visible = True
            ValueBox11.Visible = True
            ValueBox12.Visible = True
            ValueBox13.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox3.Visible = True
            ParamImageBox4.Visible = True
            ParamImageBox5.Visible = True
            ParamImageBox8.Visible = True
            ParamImageBox9.Visible = True
            ParamImageBox10.Visible = True
            ParamImageBox11.Visible = True
            ParamImageBox12.Visible = True
            ParamImageBox13.Visible = True

        End If


        ' With X = 7 and Y = 2, this block covers ImageBox and ValueBox 1 to 14. The X-only block
        ' for 7 also runs, and it supplies any first-row control this block does not list.
        If AxisXCombo.Text = 7 And AxisYCombo.Text = 2 Then
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ImageBox3.Visible = True
            ImageBox4.Visible = True
            ImageBox5.Visible = True
            ImageBox6.Visible = True
            ImageBox7.Visible = True
            ImageBox8.Visible = True
            ImageBox9.Visible = True
            ImageBox10.Visible = True
            ImageBox11.Visible = True
            ImageBox12.Visible = True
            ImageBox13.Visible = True
            ImageBox14.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
            ValueBox3.Visible = True
            ValueBox4.Visible = True
            ValueBox5.Visible = True
            ValueBox6.Visible = True
            ValueBox8.Visible = True
            ValueBox9.Visible = True
            ValueBox10.Visible = True
            ValueBox11.Visible = True
            ValueBox12.Visible = True
            ValueBox13.Visible = True
            ValueBox14.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox3.Visible = True
            ParamImageBox4.Visible = True
            ParamImageBox5.Visible = True
            ParamImageBox8.Visible = True
            ParamImageBox9.Visible = True
            ParamImageBox10.Visible = True
            ParamImageBox11.Visible = True
            ParamImageBox12.Visible = True
            ParamImageBox13.Visible = True
            ParamImageBox14.Visible = True

        End If

        ' Must match the path SaveSettings writes to, because both build it with the same
        ' folder-plus-table-string expression.
        Dim fileName5 As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + StringTable.GetString335()
        ' Declared before the Try so the Catch block can see whether the reader was created and
        ' close it.
        Dim xmlReader5 As XmlTextReader = Nothing

        Try
            xmlReader5 = New XmlTextReader(fileName5)
            ' With DTD processing prohibited, a file containing a DOCTYPE raises an exception
            ' while reading. The Catch below absorbs it.
            xmlReader5.DtdProcessing = DtdProcessing.Prohibit

            ' Each ReadStartElement requires the current element to have exactly the given name,
            ' otherwise it throws. This is why the element order must mirror SaveSettings.
            xmlReader5.ReadStartElement(StringTable.GetString336())

            xmlReader5.ReadStartElement(StringTable.GetString337())
            ' Reading the axis values happens after the visibility blocks above, so the visibility
            ' this call set up is based on the combo texts as they were before the file was read.
            AxisXCombo.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString338())
            AxisYCombo.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString358())
            ' The third stored element is passed to MainForm.ApplyValue instead of a control,
            ' mirroring the value SaveSettings took from MainForm.CurrentValue.
            My.Forms.MainForm.ApplyValue(xmlReader5.ReadString())

            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString359())
            ' ReadString returns the element's text content and stops at its end tag, which
            ' ReadEndElement then consumes before the next ReadStartElement.
            ValueBox1.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString360())
            ValueBox2.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString361())
            ValueBox3.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString362())
            ValueBox4.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString363())
            ValueBox5.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString364())
            ValueBox6.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString365())
            ValueBox7.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString366())
            ValueBox8.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString367())
            ValueBox9.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString368())
            ValueBox10.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString369())
            ValueBox11.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString370())
            ValueBox12.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString371())
            ValueBox13.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString372())
            ValueBox14.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString373())
            ' The item texts are read after all fourteen value boxes, in the same order
            ' SaveSettings writes them.
            ItemText1.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()


            xmlReader5.ReadStartElement(StringTable.GetString374())
            ItemText2.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString375())
            ItemText3.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString376())
            ItemText4.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString377())
            ItemText5.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString378())
            ItemText6.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            xmlReader5.ReadStartElement(StringTable.GetString379())
            ItemText7.Text = xmlReader5.ReadString()
            xmlReader5.ReadEndElement()

            ' Consumes the root's end tag. Any extra child element before it would make this call
            ' throw, leaving the file only partly applied.
            xmlReader5.ReadEndElement()

            xmlReader5.Close()

        Catch ex As Exception
            ' Any failure lands here: a missing file, a renamed or reordered element, or a
            ' prohibited DTD. The exception is swallowed, so controls assigned before the failure
            ' keep their loaded values and the rest keep what they had.
            If xmlReader5 IsNot Nothing Then
                xmlReader5.Close()
            End If
        End Try


    End Sub

    Private Sub HandleEmptyTwo(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' CopyValue16 to CopyValue22 do the same as the value-box handlers but for the item texts:
    ''' ItemText n is handled by CopyValue(n + 15), so CopyValue16 handles ItemText1 and CopyValue22
    ''' handles ItemText7.
    ''' </summary>
    Private Sub CopyValue16(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ItemText1.Text
    End Sub

    Private Sub CopyValue17(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ItemText2.Text
    End Sub

    Private Sub CopyValue18(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ItemText3.Text
    End Sub

    Private Sub CopyValue19(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ItemText4.Text
    End Sub

    Private Sub CopyValue20(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ItemText5.Text
    End Sub

    Private Sub CopyValue21(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ItemText6.Text
    End Sub

    Private Sub CopyValue22(sender As Object, e As EventArgs)
        My.Forms.EditForm.Show()
        My.Forms.EditForm.ValueTextBox.Text = ItemText7.Text
    End Sub


    ''' <summary>
    ''' A key/value pair whose ToString returns the Key. A list or combo control that displays items
    ''' through ToString therefore shows the key, while the Value stays on the item for code that
    ''' reads it back.
    ''' </summary>
    Friend Class ConfigItem
        Public Property Key() As String
        Public Property Value() As String

        ''' <summary>
        ''' Both properties are set only from these arguments, and nothing here checks for Nothing
        ''' or empty text. ToString therefore returns whatever key was passed in, including Nothing.
        ''' </summary>
        Public Sub New(keyText As String, valueText As String)
            Me.Key = keyText
            Me.Value = valueText
        End Sub

        Public Overrides Function ToString() As String
            Return Me.Key
        End Function
    End Class

End Class
