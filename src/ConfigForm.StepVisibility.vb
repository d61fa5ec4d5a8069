Imports App.Resources

Partial Friend Class ConfigForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds which settings fields show from AxisXCombo and AxisYCombo. ImageBox, ValueBox and
    ''' ParamImageBox form two rows, indexes 1 to 7 and 8 to 14. ItemPicture, ItemText and
    ''' ParamPicture form one row, indexes 1 to 7. Every If below runs on its own and only ever sets
    ''' Visible to True. The result is therefore the union of all matching blocks, and their order
    ''' does not matter.
    ''' </summary>
    Private Sub UpdateStepVisibility(sender As Object, e As EventArgs)
        ' Everything is hidden first so that a smaller choice than the previous one leaves no
        ' stale fields showing. The blocks below never set anything back to False, so this reset
        ' must stay ahead of them.
        ParamImageBox1.Visible = False
        ' Every control that any block below can switch on has to be in this reset list. That is
        ' 63 controls, the same set the final block shows. A control added to a block but left out
        ' here would stay visible after a smaller choice.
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
        ' ParamPicture has only indexes 1 to 7 because it belongs to the single row. No block
        ' refers to a ParamPicture above 7.
        ParamPicture1.Visible = False
        ParamPicture2.Visible = False
        ParamPicture3.Visible = False
        ParamPicture4.Visible = False
        ParamPicture5.Visible = False
        ParamPicture6.Visible = False
        ParamPicture7.Visible = False
        ' ImageBox shares its fourteen indexes with ValueBox and ParamImageBox. The blocks below
        ' switch the three on for the same indexes, except where a block leaves one out and relies
        ' on its X-only block to supply it.
        ImageBox1.Visible = False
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
        ' ItemPicture, like ItemText and ParamPicture, is switched on only by the blocks that pair
        ' an X value with the Y value from GetString345.
        ItemPicture1.Visible = False
        ItemPicture2.Visible = False
        ItemPicture3.Visible = False
        ItemPicture4.Visible = False
        ItemPicture5.Visible = False
        ItemPicture6.Visible = False
        ItemPicture7.Visible = False
        ' Hiding a ValueBox leaves its Text untouched. SaveSettings therefore still writes all
        ' fourteen values, whether their boxes are shown or not.
        ValueBox1.Visible = False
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
        ' SaveSettings and UpdateVisibility write and read ItemText1 to ItemText7 whatever their
        ' visibility, so hidden item texts still take part in every save and load.
        ItemText1.Visible = False
        ItemText2.Visible = False
        ItemText3.Visible = False
        ItemText4.Visible = False
        ItemText5.Visible = False
        ItemText6.Visible = False
        ItemText7.Visible = False

        ' Any exception from SendToBoard is caught, and the visibility rules still run
        ' afterwards. MessageBox.Show is modal, so every field stays hidden while the notice is
        ' open and reappears once it is closed. The notice shows again on each call that fails.
        Try
            ' This only queues the message with Essential priority for the shared serial service.
            ' It runs on every call, whatever the X and Y values, so each call adds one more
            ' entry. The message is queued before any visibility rule runs, so it is queued even
            ' if a later statement throws.
            SendToBoard(StringTable.GetString354())
        Catch ex As Exception
            ' Reached only when getting the service instance or enqueueing throws. The caught
            ' exception is not used, and the box shows fixed text from the string table.
            MessageBox.Show(StringTable.GetString355(), StringTable.GetString356(), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        '------------------CONDITIONS-------------------
        If AxisXCombo.Text = StringTable.GetString341() Then
            ' The X value alone sets how many first-row fields show, always starting from index 1.
            ' GetString341 gives 1, 343 gives 2, 345 gives 3, 347 gives 4, 348 gives 5, 349 gives
            ' 6 and 350 gives 7. If the text matches none of these, no first-row field is shown
            ' here. The blocks for Y below also require one of these X values.
            ImageBox1.Visible = True
            ' With Y at GetString341 as well, the Y check below only sets ImageBox1 again. That
            ' pair therefore shows these three fields and nothing more.
            ValueBox1.Visible = True
            ' No X-only block ever shows indexes 8 to 14. Those need a matching Y block as well.
            ParamImageBox1.Visible = True
        End If
        ' Each X block lists its whole range itself rather than building on the smaller blocks.
        ' Changing one count means editing that block only.
        If AxisXCombo.Text = StringTable.GetString343() Then
            ' Two indexes per type, six fields in all. The Y blocks further down can only add to
            ' these, never remove them.
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
        End If
        ' Three indexes per type, nine fields. The same string is also a Y value further down,
        ' where it selects the blocks that add the single row.
        If AxisXCombo.Text = StringTable.GetString345() Then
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
        ' Four indexes per type, twelve fields.
        If AxisXCombo.Text = StringTable.GetString347() Then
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
        ' Five indexes per type, fifteen fields.
        If AxisXCombo.Text = StringTable.GetString348() Then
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
        ' Six indexes per type, eighteen fields. This block lists ValueBox before ParamImageBox,
        ' unlike its neighbours. Since each line only sets True, the listing order changes
        ' nothing.
        If AxisXCombo.Text = StringTable.GetString349() Then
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
        ' Only this X value shows index 7 of the first row. In the same way, index 14 of the
        ' second row and index 7 of the single row appear only together with this value.
        If AxisXCombo.Text = StringTable.GetString350() Then
            ' Seven indexes per type, 21 fields: the whole first row.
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

        '-----------------------------------------------------
        If AxisYCombo.Text = StringTable.GetString341() Then
            ' This check ignores AxisXCombo and adds only ImageBox1, with no second row. With an X
            ' value that matches no block, ImageBox1 is the only field shown.
            ImageBox1.Visible = True
        End If

        ' The Y value 343 adds the second row for ImageBox, ValueBox and ParamImageBox. Each
        ' first-row index i gets the partner index i + 7. For example, X at GetString345 shows
        ' indexes 1 to 3 and 8 to 10. No block pairs 343 with X at GetString341, so that pair
        ' shows only the three first-row fields at index 1.
        If AxisYCombo.Text = StringTable.GetString343() And AxisXCombo.Text = StringTable.GetString343() Then
            ' Y is tested first here and X first in the blocks that follow, and And gives the same
            ' result either way. VB's And evaluates both sides, which is harmless here because
            ' both are plain string comparisons. This block adds partners 8 and 9 for each type,
            ' twelve fields. The X-only block already set the six first-row ones, and setting True
            ' twice has no further effect.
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
            ' Under this Y value the single row stays hidden for every X value. ItemPicture,
            ' ItemText and ParamPicture appear only with the Y value from GetString345.
            ParamImageBox9.Visible = True
        End If

        ' With X at GetString345: indexes 1 to 3 and 8 to 10 per type, 18 fields.
        If AxisXCombo.Text = StringTable.GetString345() And AxisYCombo.Text = StringTable.GetString343() Then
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

        ' Indexes 1 to 4 and 8 to 11 per type, 24 fields. The same X with the Y value from
        ' GetString345 gives 36, because the single row is added.
        If AxisXCombo.Text = StringTable.GetString347() And AxisYCombo.Text = StringTable.GetString343() Then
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

        ' Indexes 1 to 5 and 8 to 12 per type, 30 fields.
        If AxisXCombo.Text = StringTable.GetString348() And AxisYCombo.Text = StringTable.GetString343() Then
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
            ' Every block in this Y set keeps the i and i + 7 pattern, so a first-row index and
            ' its second-row partner are always switched on together.
            ParamImageBox12.Visible = True
        End If

        ' This block lists ParamImageBox1 to 5 but not ParamImageBox6. ParamImageBox6 still
        ' appears because the X-only block for the same value sets it. Narrowing or removing the
        ' X-only blocks would therefore change this combination.
        If AxisXCombo.Text = StringTable.GetString349() And AxisYCombo.Text = StringTable.GetString343() Then
            ' This block sets 35 fields. With ParamImageBox6 from the X-only block, the form shows
            ' 36: six first-row and six second-row indexes for each of the three types.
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

        ' ValueBox7, ParamImageBox6 and ParamImageBox7 come from the X-only block for
        ' GetString350, not from this one. The combined result still has both full rows.
        If AxisXCombo.Text = StringTable.GetString350() And AxisYCombo.Text = StringTable.GetString343() Then
            ' This block sets 39 fields. The X-only block adds the three it leaves out, giving 42,
            ' fourteen of each row type.
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ImageBox3.Visible = True
            ImageBox4.Visible = True
            ImageBox5.Visible = True
            ImageBox6.Visible = True
            ' ImageBox7 is set both here and by the X-only block. ImageBox14 comes only from this
            ' block or from the full block at the end, and both need X at GetString350.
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

        '--------------------------------------------------
        If AxisXCombo.Text = StringTable.GetString341() And AxisYCombo.Text = StringTable.GetString345() Then
            ' The Y value 345 adds both the second row and the single ItemPicture, ItemText and
            ' ParamPicture row. Each uses as many indexes as the X value gives. Unlike the 343
            ' checks, this set also covers X at GetString341, giving indexes 1 and 8 plus
            ' ItemPicture1, ItemText1 and ParamPicture1. A Y value other than 341, 343 or 345
            ' matches no block, so only the first row from the X value shows.
            ImageBox1.Visible = True
            ' Nine fields in this block. The single row takes the same index as the first row,
            ' with no +7 offset: ItemPicture1 goes with ImageBox1, not ImageBox8.
            ImageBox8.Visible = True
            ItemPicture1.Visible = True
            ValueBox1.Visible = True
            ValueBox8.Visible = True
            ItemText1.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox8.Visible = True
            ' With X at GetString341, no block for the other Y value adds index 8. This Y value is
            ' therefore the only way to show ImageBox8 for that X.
            ParamPicture1.Visible = True
        End If

        ' Each block in this Y set lists everything its X-only block sets, so the form shows
        ' exactly what the block lists, with no reliance on the X-only blocks. With X at
        ' GetString343 that is indexes 1, 2, 8 and 9 for the row types and 1 and 2 for the single
        ' row, 18 fields.
        If AxisXCombo.Text = StringTable.GetString343() And AxisYCombo.Text = StringTable.GetString345() Then
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ImageBox8.Visible = True
            ImageBox9.Visible = True
            ItemPicture1.Visible = True
            ItemPicture2.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
            ValueBox8.Visible = True
            ValueBox9.Visible = True
            ItemText1.Visible = True
            ItemText2.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox8.Visible = True
            ParamImageBox9.Visible = True
            ParamPicture1.Visible = True
            ParamPicture2.Visible = True
        End If

        ' 27 fields: three indexes per row type in each of the two rows, plus three each of
        ' ItemPicture, ItemText and ParamPicture.
        If AxisXCombo.Text = StringTable.GetString345() And AxisYCombo.Text = StringTable.GetString345() Then
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ImageBox3.Visible = True
            ImageBox8.Visible = True
            ImageBox9.Visible = True
            ImageBox10.Visible = True
            ItemPicture1.Visible = True
            ItemPicture2.Visible = True
            ItemPicture3.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
            ValueBox3.Visible = True
            ValueBox8.Visible = True
            ValueBox9.Visible = True
            ValueBox10.Visible = True
            ItemText1.Visible = True
            ItemText2.Visible = True
            ItemText3.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox3.Visible = True
            ParamImageBox8.Visible = True
            ParamImageBox9.Visible = True
            ParamImageBox10.Visible = True
            ParamPicture1.Visible = True
            ParamPicture2.Visible = True
            ' Compared with the same X under the Y value from GetString343, this adds exactly the
            ' nine single-row fields.
            ParamPicture3.Visible = True
        End If

        ' Worked case with a count of 4: ImageBox, ValueBox and ParamImageBox show 1 to 4 and 8 to
        ' 11. ItemPicture, ItemText and ParamPicture show 1 to 4. That totals 36 visible fields.
        If AxisXCombo.Text = StringTable.GetString347() And AxisYCombo.Text = StringTable.GetString345() Then
            ImageBox1.Visible = True
            ImageBox2.Visible = True
            ImageBox3.Visible = True
            ImageBox4.Visible = True
            ImageBox8.Visible = True
            ImageBox9.Visible = True
            ImageBox10.Visible = True
            ImageBox11.Visible = True
            ItemPicture1.Visible = True
            ItemPicture2.Visible = True
            ItemPicture3.Visible = True
            ItemPicture4.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
            ValueBox3.Visible = True
            ValueBox4.Visible = True
            ValueBox8.Visible = True
            ValueBox9.Visible = True
            ValueBox10.Visible = True
            ValueBox11.Visible = True
            ItemText1.Visible = True
            ItemText2.Visible = True
            ItemText3.Visible = True
            ItemText4.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox3.Visible = True
            ParamImageBox4.Visible = True
            ParamImageBox8.Visible = True
            ParamImageBox9.Visible = True
            ParamImageBox10.Visible = True
            ParamImageBox11.Visible = True
            ParamPicture1.Visible = True
            ParamPicture2.Visible = True
            ParamPicture3.Visible = True
            ParamPicture4.Visible = True
        End If

        ' Indexes 1 to 5 and 8 to 12 for the row types and 1 to 5 for the single row: 45 fields.
        If AxisXCombo.Text = StringTable.GetString348() And AxisYCombo.Text = StringTable.GetString345() Then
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
            ItemPicture1.Visible = True
            ItemPicture2.Visible = True
            ItemPicture3.Visible = True
            ItemPicture4.Visible = True
            ItemPicture5.Visible = True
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
            ItemText1.Visible = True
            ItemText2.Visible = True
            ItemText3.Visible = True
            ItemText4.Visible = True
            ItemText5.Visible = True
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
            ParamPicture1.Visible = True
            ParamPicture2.Visible = True
            ParamPicture3.Visible = True
            ParamPicture4.Visible = True
            ParamPicture5.Visible = True
        End If

        ' 54 fields. ParamImageBox6 is listed here, so this pair does not depend on the X-only
        ' block the way the pair with the other Y value does.
        If AxisXCombo.Text = StringTable.GetString349() And AxisYCombo.Text = StringTable.GetString345() Then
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
            ItemPicture1.Visible = True
            ItemPicture2.Visible = True
            ItemPicture3.Visible = True
            ItemPicture4.Visible = True
            ItemPicture5.Visible = True
            ItemPicture6.Visible = True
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
            ItemText1.Visible = True
            ItemText2.Visible = True
            ItemText3.Visible = True
            ItemText4.Visible = True
            ItemText5.Visible = True
            ItemText6.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox3.Visible = True
            ParamImageBox4.Visible = True
            ParamImageBox5.Visible = True
            ParamImageBox6.Visible = True
            ParamImageBox8.Visible = True
            ParamImageBox9.Visible = True
            ParamImageBox10.Visible = True
            ParamImageBox11.Visible = True
            ParamImageBox12.Visible = True
            ParamImageBox13.Visible = True
            ParamPicture1.Visible = True
            ParamPicture2.Visible = True
            ParamPicture3.Visible = True
            ParamPicture4.Visible = True
            ParamPicture5.Visible = True
            ' Compared with the full set, the nine missing fields are indexes 7 and 14 of each row
            ' type and index 7 of each single-row type.
            ParamPicture6.Visible = True
        End If

        ' Only this pair shows every field: 14 each of ImageBox, ValueBox and ParamImageBox and 7
        ' each of ItemPicture, ItemText and ParamPicture, 63 in all.
        If AxisXCombo.Text = StringTable.GetString350() And AxisYCombo.Text = StringTable.GetString345() Then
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
            ItemPicture1.Visible = True
            ItemPicture2.Visible = True
            ItemPicture3.Visible = True
            ItemPicture4.Visible = True
            ItemPicture5.Visible = True
            ItemPicture6.Visible = True
            ItemPicture7.Visible = True
            ValueBox1.Visible = True
            ValueBox2.Visible = True
            ValueBox3.Visible = True
            ValueBox4.Visible = True
            ValueBox5.Visible = True
            ValueBox6.Visible = True
            ValueBox7.Visible = True
            ValueBox8.Visible = True
            ValueBox9.Visible = True
            ValueBox10.Visible = True
            ValueBox11.Visible = True
            ValueBox12.Visible = True
            ValueBox13.Visible = True
            ValueBox14.Visible = True
            ItemText1.Visible = True
            ItemText2.Visible = True
            ItemText3.Visible = True
            ItemText4.Visible = True
            ItemText5.Visible = True
            ItemText6.Visible = True
            ' ItemText7 is filled by every load and written by every save, yet only this pair puts
            ' it on screen.
            ItemText7.Visible = True
            ParamImageBox1.Visible = True
            ParamImageBox2.Visible = True
            ParamImageBox3.Visible = True
            ParamImageBox4.Visible = True
            ParamImageBox5.Visible = True
            ParamImageBox6.Visible = True
            ParamImageBox7.Visible = True
            ParamImageBox8.Visible = True
            ParamImageBox9.Visible = True
            ParamImageBox10.Visible = True
            ParamImageBox11.Visible = True
            ParamImageBox12.Visible = True
            ParamImageBox13.Visible = True
            ParamImageBox14.Visible = True
            ParamPicture1.Visible = True
            ParamPicture2.Visible = True
            ParamPicture3.Visible = True
            ParamPicture4.Visible = True
            ParamPicture5.Visible = True
            ParamPicture6.Visible = True
            ' Nothing after the blocks checks that any field ended up visible. An X value that
            ' matches no block, together with any Y other than GetString341, leaves all 63 fields
            ' hidden.
            ParamPicture7.Visible = True
        End If
    End Sub

End Class
