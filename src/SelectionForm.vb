' Lets the user pick a mode, an offset and a line from three linked combo boxes, shows a picture
' for each choice, and sends the three selected values as queued serial commands. Choosing a mode
' in ComboBoxMode rebinds ComboBoxOffset and ComboBoxLine to lists for that mode. That rebinding
' in turn raises the handlers that pick the offset and line pictures. Every list item pairs a
' caption from StringTable with a value. The picture handlers match on the displayed caption,
' while Button1_Click sends the bound values. The form is hidden rather than destroyed when the
' user closes it, so its selections persist between showings.
Imports App.Resources

''' <summary>
''' Holds no fields of its own. All state sits in the controls (the three combo boxes, the picture
''' boxes, ProgressBar1, Timer1 and LabelSn), which the handlers read and write.
''' </summary>
Class SelectionForm

    ''' <summary>
    ''' Fills ComboBoxMode with seven mode captions. Each item's value comes by position from a
    ''' fixed sequence (GetString620, 622, 624 and onward), the same sequence every list in this
    ''' form uses. So the value sent later identifies the item's position in its list rather than
    ''' its caption.
    ''' </summary>
    Private Sub SelectionForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sampleData As New List(Of ListItem)

        sampleData.Add(New ListItem(StringTable.GetString619(), StringTable.GetString620()))
        sampleData.Add(New ListItem(StringTable.GetString621(), StringTable.GetString622()))
        sampleData.Add(New ListItem(StringTable.GetString623(), StringTable.GetString624()))

        sampleData.Add(New ListItem(StringTable.GetString625(), StringTable.GetString626()))
        sampleData.Add(New ListItem(StringTable.GetString627(), StringTable.GetString628()))
        sampleData.Add(New ListItem(StringTable.GetString629(), StringTable.GetString630()))
        sampleData.Add(New ListItem(StringTable.GetString631(), StringTable.GetString632()))

        ' DisplayMember and ValueMember are set before DataSource so the combo binds with the
        ' right member names. Assigning a non-empty DataSource selects the first item and raises
        ' SelectedIndexChanged, which fills the offset and line combos during load.
        With ComboBoxMode
            .DisplayMember = StringTable.GetString351()
            .ValueMember = StringTable.GetString633()
            ' ToArray binds a fixed snapshot, so the list can be discarded or reused without
            ' altering the combo's items.
            .DataSource = sampleData.ToArray
        End With
    End Sub

    ''' <summary>
    ''' Intercepts only a user close (title-bar button, Alt+F4, system menu), cancelling it and
    ''' hiding the form so the same instance and its selections survive. Closes for other reasons,
    ''' such as application exit or Windows shutdown, go through unchanged.
    ''' </summary>
    Private Sub SelectionForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the offset list, the line list and PictureBox1 for whichever mode caption
    ''' ComboBoxMode now shows. The checks are independent Ifs rather than ElseIf, so every one is
    ''' evaluated, and text matching none leaves both dependent combos and PictureBox1 as they were.
    ''' Example: the first mode caption (GetString619) shows GetBitmap44, gives ComboBoxOffset two
    ''' items valued GetString620 and 622, and gives ComboBoxLine six items valued 620 through 630.
    ''' </summary>
    Private Sub ComboBoxMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMode.SelectedIndexChanged
        ' StretchImage scales each bitmap to the box, so images of different sizes fill the same
        ' area.
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        If ComboBoxMode.Text = StringTable.GetString619() Then
            PictureBox1.Image = Resources2.GetBitmap44()

            Dim sampleData As New List(Of ListItem)
            sampleData.Add(New ListItem(StringTable.GetString634(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString635(), StringTable.GetString622()))

            ' Rebinding ComboBoxOffset resets its selection to the first item, which raises
            ' ComboBoxOffset_SelectedIndexChanged and refreshes PictureBoxOffset for that item.
            With ComboBoxOffset
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With

            ' Clearing and reusing the list is harmless because ComboBoxOffset was bound to the
            ' array copy made by ToArray, not to this list.
            sampleData.Clear()

            sampleData.Add(New ListItem(StringTable.GetString606(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString607(), StringTable.GetString622()))
            sampleData.Add(New ListItem(StringTable.GetString608(), StringTable.GetString624()))
            sampleData.Add(New ListItem(StringTable.GetString609(), StringTable.GetString626()))
            sampleData.Add(New ListItem(StringTable.GetString610(), StringTable.GetString628()))
            sampleData.Add(New ListItem(StringTable.GetString611(), StringTable.GetString630()))
            ' Binding the line list likewise raises ComboBoxLine_SelectedIndexChanged, so
            ' PictureBox4 follows the new first line item.
            With ComboBoxLine
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With
        End If
        ' Same pattern as the first mode, with two offset items and a three-item line list.
        If ComboBoxMode.Text = StringTable.GetString621() Then
            PictureBox1.Image = Resources2.GetBitmap42()
            Dim sampleData As New List(Of ListItem)
            sampleData.Add(New ListItem(StringTable.GetString636(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString637(), StringTable.GetString622()))


            With ComboBoxOffset
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With

            sampleData.Clear()
            sampleData.Add(New ListItem(StringTable.GetString638(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString639(), StringTable.GetString622()))
            sampleData.Add(New ListItem(StringTable.GetString640(), StringTable.GetString624()))
            With ComboBoxLine
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With

        End If
        ' The line captions GetString638 to 640 here are the same three as the previous mode's, so
        ' both modes show the same line pictures. Only the offset list and the mode picture
        ' differ.
        If ComboBoxMode.Text = StringTable.GetString623() Then
            PictureBox1.Image = Resources2.GetBitmap40()
            Dim sampleData As New List(Of ListItem)
            sampleData.Add(New ListItem(StringTable.GetString641(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString642(), StringTable.GetString622()))
            sampleData.Add(New ListItem(StringTable.GetString643(), StringTable.GetString624()))

            With ComboBoxOffset
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With

            sampleData.Clear()
            sampleData.Add(New ListItem(StringTable.GetString638(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString639(), StringTable.GetString622()))
            sampleData.Add(New ListItem(StringTable.GetString640(), StringTable.GetString624()))
            With ComboBoxLine
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With
        End If
        ' Three offset items and four line items, valued by position from GetString620 to 626.
        If ComboBoxMode.Text = StringTable.GetString625() Then
            PictureBox1.Image = Resources2.GetBitmap38()
            Dim sampleData As New List(Of ListItem)
            sampleData.Add(New ListItem(StringTable.GetString644(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString645(), StringTable.GetString622()))
            sampleData.Add(New ListItem(StringTable.GetString646(), StringTable.GetString624()))
            With ComboBoxOffset
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With

            sampleData.Clear()
            sampleData.Add(New ListItem(StringTable.GetString647(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString648(), StringTable.GetString622()))
            sampleData.Add(New ListItem(StringTable.GetString649(), StringTable.GetString624()))
            sampleData.Add(New ListItem(StringTable.GetString650(), StringTable.GetString626()))
            With ComboBoxLine
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With
        End If
        ' This mode and the following ones bind one shared eight-item line list (GetString554 to
        ' 561). In that list the eighth value is GetString655, which follows 632 in every
        ' eight-item list here.
        If ComboBoxMode.Text = StringTable.GetString627() Then
            PictureBox1.Image = Resources2.GetBitmap37()
            Dim sampleData As New List(Of ListItem)
            sampleData.Add(New ListItem(StringTable.GetString651(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString652(), StringTable.GetString622()))
            sampleData.Add(New ListItem(StringTable.GetString653(), StringTable.GetString624()))
            sampleData.Add(New ListItem(StringTable.GetString654(), StringTable.GetString626()))
            With ComboBoxOffset
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With

            sampleData.Clear()
            sampleData.Add(New ListItem(StringTable.GetString554(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString555(), StringTable.GetString622()))
            sampleData.Add(New ListItem(StringTable.GetString556(), StringTable.GetString624()))
            sampleData.Add(New ListItem(StringTable.GetString557(), StringTable.GetString626()))
            sampleData.Add(New ListItem(StringTable.GetString558(), StringTable.GetString628()))
            sampleData.Add(New ListItem(StringTable.GetString559(), StringTable.GetString630()))
            sampleData.Add(New ListItem(StringTable.GetString560(), StringTable.GetString632()))
            sampleData.Add(New ListItem(StringTable.GetString561(), StringTable.GetString655()))
            With ComboBoxLine
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With
        End If
        If ComboBoxMode.Text = StringTable.GetString629() Then
            PictureBox1.Image = Resources2.GetBitmap35()
            Dim sampleData As New List(Of ListItem)
            sampleData.Add(New ListItem(StringTable.GetString656(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString657(), StringTable.GetString622()))
            sampleData.Add(New ListItem(StringTable.GetString658(), StringTable.GetString624()))
            sampleData.Add(New ListItem(StringTable.GetString659(), StringTable.GetString626()))
            With ComboBoxOffset
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With
            sampleData.Clear()
            sampleData.Add(New ListItem(StringTable.GetString554(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString555(), StringTable.GetString622()))
            sampleData.Add(New ListItem(StringTable.GetString556(), StringTable.GetString624()))
            sampleData.Add(New ListItem(StringTable.GetString557(), StringTable.GetString626()))
            sampleData.Add(New ListItem(StringTable.GetString558(), StringTable.GetString628()))
            sampleData.Add(New ListItem(StringTable.GetString559(), StringTable.GetString630()))
            sampleData.Add(New ListItem(StringTable.GetString560(), StringTable.GetString632()))
            sampleData.Add(New ListItem(StringTable.GetString561(), StringTable.GetString655()))
            With ComboBoxLine
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With
        End If
        ' The eight offset items here use the same value sequence as the line list. So an offset
        ' and a line in the same position send the same value string, distinguished only by their
        ' command prefixes.
        If ComboBoxMode.Text = StringTable.GetString631() Then
            PictureBox1.Image = Resources2.GetBitmap32()
            Dim sampleData As New List(Of ListItem)
            sampleData.Add(New ListItem(StringTable.GetString660(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString661(), StringTable.GetString622()))
            sampleData.Add(New ListItem(StringTable.GetString662(), StringTable.GetString624()))
            sampleData.Add(New ListItem(StringTable.GetString663(), StringTable.GetString626()))
            sampleData.Add(New ListItem(StringTable.GetString664(), StringTable.GetString628()))
            sampleData.Add(New ListItem(StringTable.GetString665(), StringTable.GetString630()))
            sampleData.Add(New ListItem(StringTable.GetString666(), StringTable.GetString632()))
            sampleData.Add(New ListItem(StringTable.GetString667(), StringTable.GetString655()))
            With ComboBoxOffset
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With
            sampleData.Clear()
            sampleData.Add(New ListItem(StringTable.GetString554(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString555(), StringTable.GetString622()))
            sampleData.Add(New ListItem(StringTable.GetString556(), StringTable.GetString624()))
            sampleData.Add(New ListItem(StringTable.GetString557(), StringTable.GetString626()))
            sampleData.Add(New ListItem(StringTable.GetString558(), StringTable.GetString628()))
            sampleData.Add(New ListItem(StringTable.GetString559(), StringTable.GetString630()))
            sampleData.Add(New ListItem(StringTable.GetString560(), StringTable.GetString632()))
            sampleData.Add(New ListItem(StringTable.GetString561(), StringTable.GetString655()))
            With ComboBoxLine
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With

        End If
        If ComboBoxMode.Text = StringTable.GetString668() Then
            PictureBox1.Image = Resources2.GetBitmap30()
            Dim sampleData As New List(Of ListItem)
            sampleData.Add(New ListItem(StringTable.GetString669(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString670(), StringTable.GetString622()))

            With ComboBoxOffset
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With
            sampleData.Clear()
            sampleData.Add(New ListItem(StringTable.GetString554(), StringTable.GetString620()))
            sampleData.Add(New ListItem(StringTable.GetString555(), StringTable.GetString622()))
            sampleData.Add(New ListItem(StringTable.GetString556(), StringTable.GetString624()))
            sampleData.Add(New ListItem(StringTable.GetString557(), StringTable.GetString626()))
            sampleData.Add(New ListItem(StringTable.GetString558(), StringTable.GetString628()))
            sampleData.Add(New ListItem(StringTable.GetString559(), StringTable.GetString630()))
            sampleData.Add(New ListItem(StringTable.GetString560(), StringTable.GetString632()))
            sampleData.Add(New ListItem(StringTable.GetString561(), StringTable.GetString655()))
            With ComboBoxLine
                .DisplayMember = StringTable.GetString351()
                .ValueMember = StringTable.GetString633()
                .DataSource = sampleData.ToArray
            End With
        End If
    End Sub

    ''' <summary>
    ''' Shows the picture for the line caption now in ComboBoxLine. Each caption is a separate If,
    ''' so all are tested, the last match wins, and a caption matching none keeps the previous
    ''' image.
    ''' </summary>
    Private Sub ComboBoxLine_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxLine.SelectedIndexChanged
        PictureBox4.SizeMode = PictureBoxSizeMode.StretchImage


        ' Example: choosing the first mode binds GetString606 as the first line item, so
        ' PictureBox4 gets GetBitmap60 straight after the mode change.
        If ComboBoxLine.Text = StringTable.GetString606() Then
            PictureBox4.Image = Resources2.GetBitmap60()
        End If
        If ComboBoxLine.Text = StringTable.GetString607() Then
            PictureBox4.Image = Resources2.GetBitmap47()
        End If
        If ComboBoxLine.Text = StringTable.GetString608() Then
            PictureBox4.Image = Resources2.GetBitmap106()
        End If
        If ComboBoxLine.Text = StringTable.GetString609() Then
            PictureBox4.Image = Resources2.GetBitmap63()
        End If
        If ComboBoxLine.Text = StringTable.GetString610() Then
            PictureBox4.Image = Resources2.GetBitmap70()
        End If
        If ComboBoxLine.Text = StringTable.GetString611() Then
            PictureBox4.Image = Resources2.GetBitmap78()
        End If
        ' GetString638 to 640 are the line captions shared by the second and third modes.
        If ComboBoxLine.Text = StringTable.GetString638() Then
            PictureBox4.Image = Resources2.GetBitmap59()
        End If
        If ComboBoxLine.Text = StringTable.GetString639() Then
            PictureBox4.Image = Resources2.GetBitmap86()
        End If
        If ComboBoxLine.Text = StringTable.GetString640() Then
            PictureBox4.Image = Resources2.GetBitmap98()
        End If
        If ComboBoxLine.Text = StringTable.GetString647() Then
            PictureBox4.Image = Resources2.GetBitmap58()
        End If
        If ComboBoxLine.Text = StringTable.GetString648() Then
            PictureBox4.Image = Resources2.GetBitmap82()
        End If

        If ComboBoxLine.Text = StringTable.GetString649() Then
            PictureBox4.Image = Resources2.GetBitmap90()
        End If
        If ComboBoxLine.Text = StringTable.GetString650() Then
            PictureBox4.Image = Resources2.GetBitmap97()
        End If
        ' Captions GetString554 to 561 form the shared eight-item line list, so these pictures
        ' appear for every mode that binds it.
        If ComboBoxLine.Text = StringTable.GetString554() Then
            PictureBox4.Image = Resources2.GetBitmap48()
        End If
        If ComboBoxLine.Text = StringTable.GetString555() Then
            PictureBox4.Image = Resources2.GetBitmap74()
        End If
        If ComboBoxLine.Text = StringTable.GetString556() Then
            PictureBox4.Image = Resources2.GetBitmap79()
        End If
        If ComboBoxLine.Text = StringTable.GetString557() Then
            PictureBox4.Image = Resources2.GetBitmap83()
        End If
        If ComboBoxLine.Text = StringTable.GetString558() Then
            PictureBox4.Image = Resources2.GetBitmap87()
        End If
        If ComboBoxLine.Text = StringTable.GetString559() Then
            PictureBox4.Image = Resources2.GetBitmap91()
        End If
        If ComboBoxLine.Text = StringTable.GetString560() Then
            PictureBox4.Image = Resources2.GetBitmap94()
        End If
        If ComboBoxLine.Text = StringTable.GetString561() Then
            PictureBox4.Image = Resources2.GetBitmap99()
        End If
        If ComboBoxLine.Text = StringTable.GetString563() Then
            PictureBox4.Image = Resources2.GetBitmap102()
        End If
        If ComboBoxLine.Text = StringTable.GetString565() Then
            PictureBox4.Image = Resources2.GetBitmap51()
        End If
        If ComboBoxLine.Text = StringTable.GetString567() Then
            PictureBox4.Image = Resources2.GetBitmap55()
        End If
        If ComboBoxLine.Text = StringTable.GetString569() Then
            PictureBox4.Image = Resources2.GetBitmap57()
        End If
        If ComboBoxLine.Text = StringTable.GetString571() Then
            PictureBox4.Image = Resources2.GetBitmap61()
        End If
        If ComboBoxLine.Text = StringTable.GetString573() Then
            PictureBox4.Image = Resources2.GetBitmap64()
        End If
        If ComboBoxLine.Text = StringTable.GetString575() Then
            PictureBox4.Image = Resources2.GetBitmap65()
        End If
        If ComboBoxLine.Text = StringTable.GetString577() Then
            PictureBox4.Image = Resources2.GetBitmap67()
        End If
        If ComboBoxLine.Text = StringTable.GetString579() Then
            PictureBox4.Image = Resources2.GetBitmap68()
        End If
        If ComboBoxLine.Text = StringTable.GetString581() Then
            PictureBox4.Image = Resources2.GetBitmap71()
        End If
        If ComboBoxLine.Text = StringTable.GetString583() Then
            PictureBox4.Image = Resources2.GetBitmap72()
        End If
        If ComboBoxLine.Text = StringTable.GetString585() Then
            PictureBox4.Image = Resources2.GetBitmap77()
        End If
    End Sub

    ''' <summary>
    ''' Maps three offset captions to bitmaps 114, 126 and 134. ComboBoxOffset_SelectedIndexChanged
    ''' shows the same three images for captions GetString641 to 643.
    ''' </summary>
    Private Sub ComboBoxOffset_SelectedIndexChanged_1(sender As Object, e As EventArgs)
        PictureBoxOffset.SizeMode = PictureBoxSizeMode.StretchImage


        If ComboBoxOffset.Text = StringTable.GetString671() Then
            PictureBoxOffset.Image = Resources2.GetBitmap114()
        End If
        If ComboBoxOffset.Text = StringTable.GetString672() Then
            PictureBoxOffset.Image = Resources2.GetBitmap126()
        End If
        If ComboBoxOffset.Text = StringTable.GetString673() Then
            PictureBoxOffset.Image = Resources2.GetBitmap134()
        End If
    End Sub

    ''' <summary>
    ''' Rebinds ComboBoxOffset to a new empty List, which removes its items. It then checks the
    ''' combo text against two captions to choose an offset picture.
    ''' </summary>
    Private Sub ComboBoxMode_DropDown(sender As Object, e As EventArgs)
        Dim sampleData As New List(Of ListItem)

        With ComboBoxOffset
            .DisplayMember = StringTable.GetString351()
            .ValueMember = StringTable.GetString352()
            .DataSource = sampleData
        End With
        PictureBoxOffset.SizeMode = PictureBoxSizeMode.StretchImage

        If ComboBoxOffset.Text = StringTable.GetString674() Then
            PictureBoxOffset.Image = Resources2.GetBitmap115()
        End If
        If ComboBoxOffset.Text = StringTable.GetString675() Then
            PictureBoxOffset.Image = Resources2.GetBitmap127()
        End If
    End Sub

    ''' <summary>
    ''' Chooses PictureBoxOffset's image for the caption ComboBoxOffset now shows, with the checks
    ''' grouped by the mode whose list supplies each caption. This runs whenever the mode handler
    ''' rebinds the offset list as well as on user picks. A caption matching none of the checks
    ''' leaves the previous image.
    ''' </summary>
    Private Sub ComboBoxOffset_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxOffset.SelectedIndexChanged
        PictureBoxOffset.SizeMode = PictureBoxSizeMode.StretchImage
        ' These eight captions are the eight-item offset list bound for the GetString631 mode.
        If ComboBoxOffset.Text = StringTable.GetString660() Then
            PictureBoxOffset.Image = Resources2.GetBitmap110()
        End If
        If ComboBoxOffset.Text = StringTable.GetString661() Then
            PictureBoxOffset.Image = Resources2.GetBitmap117()
        End If
        If ComboBoxOffset.Text = StringTable.GetString662() Then
            PictureBoxOffset.Image = Resources2.GetBitmap118()
        End If
        If ComboBoxOffset.Text = StringTable.GetString663() Then
            PictureBoxOffset.Image = Resources2.GetBitmap121()
        End If
        If ComboBoxOffset.Text = StringTable.GetString664() Then
            PictureBoxOffset.Image = Resources2.GetBitmap123()
        End If
        If ComboBoxOffset.Text = StringTable.GetString665() Then
            PictureBoxOffset.Image = Resources2.GetBitmap129()
        End If
        If ComboBoxOffset.Text = StringTable.GetString666() Then
            PictureBoxOffset.Image = Resources2.GetBitmap130()
        End If
        If ComboBoxOffset.Text = StringTable.GetString667() Then
            PictureBoxOffset.Image = Resources2.GetBitmap135()
        End If
        If ComboBoxOffset.Text = StringTable.GetString656() Then
            PictureBoxOffset.Image = Resources2.GetBitmap111()
        End If
        If ComboBoxOffset.Text = StringTable.GetString657() Then
            PictureBoxOffset.Image = Resources2.GetBitmap119()
        End If
        If ComboBoxOffset.Text = StringTable.GetString658() Then
            PictureBoxOffset.Image = Resources2.GetBitmap124()
        End If
        If ComboBoxOffset.Text = StringTable.GetString659() Then
            PictureBoxOffset.Image = Resources2.GetBitmap131()
        End If
        If ComboBoxOffset.Text = StringTable.GetString651() Then
            PictureBoxOffset.Image = Resources2.GetBitmap112()
        End If
        If ComboBoxOffset.Text = StringTable.GetString652() Then
            PictureBoxOffset.Image = Resources2.GetBitmap120()
        End If
        If ComboBoxOffset.Text = StringTable.GetString653() Then
            PictureBoxOffset.Image = Resources2.GetBitmap125()
        End If
        If ComboBoxOffset.Text = StringTable.GetString654() Then
            PictureBoxOffset.Image = Resources2.GetBitmap132()
        End If
        ' GetString641 to 646 come from the third and fourth modes' offset lists. Captions 641 to
        ' 643 reuse bitmaps 114, 126 and 134.
        If ComboBoxOffset.Text = StringTable.GetString644() Then
            PictureBoxOffset.Image = Resources2.GetBitmap113()
        End If
        If ComboBoxOffset.Text = StringTable.GetString645() Then
            PictureBoxOffset.Image = Resources2.GetBitmap122()
        End If
        If ComboBoxOffset.Text = StringTable.GetString646() Then
            PictureBoxOffset.Image = Resources2.GetBitmap133()
        End If
        If ComboBoxOffset.Text = StringTable.GetString641() Then
            PictureBoxOffset.Image = Resources2.GetBitmap114()
        End If
        If ComboBoxOffset.Text = StringTable.GetString642() Then
            PictureBoxOffset.Image = Resources2.GetBitmap126()
        End If
        If ComboBoxOffset.Text = StringTable.GetString643() Then
            PictureBoxOffset.Image = Resources2.GetBitmap134()
        End If
        If ComboBoxOffset.Text = StringTable.GetString636() Then
            PictureBoxOffset.Image = Resources2.GetBitmap116()
        End If
        If ComboBoxOffset.Text = StringTable.GetString637() Then
            PictureBoxOffset.Image = Resources2.GetBitmap128()
        End If
        ' GetString634 and 635, the first mode's two offsets, show bitmaps 115 and 127.
        If ComboBoxOffset.Text = StringTable.GetString634() Then
            PictureBoxOffset.Image = Resources2.GetBitmap115()
        End If
        If ComboBoxOffset.Text = StringTable.GetString635() Then
            PictureBoxOffset.Image = Resources2.GetBitmap127()
        End If
    End Sub

    ''' <summary>
    ''' Sets the offset picture scaling and rebinds ComboBoxOffset to an empty List, which removes
    ''' its items.
    ''' </summary>
    Private Sub ComboBoxOffset_DropDown(sender As Object, e As EventArgs)
        PictureBoxOffset.SizeMode = PictureBoxSizeMode.StretchImage
        Dim sampleData As New List(Of ListItem)
        With ComboBoxOffset
            .DisplayMember = StringTable.GetString351()
            .ValueMember = StringTable.GetString352()
            .DataSource = sampleData
        End With
    End Sub

    ''' <summary>
    ''' Only sets PictureBoxOffset's scaling and touches neither combo.
    ''' </summary>
    Private Sub ComboBoxLine_DropDown(sender As Object, e As EventArgs)
        PictureBoxOffset.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    ''' <summary>
    ''' Maps the same three captions as ComboBoxOffset_SelectedIndexChanged_1, but to bitmaps 113,
    ''' 122 and 133.
    ''' </summary>
    Private Sub ComboBoxOffset_DropDownClosed(sender As Object, e As EventArgs)
        PictureBoxOffset.SizeMode = PictureBoxSizeMode.StretchImage
        If ComboBoxOffset.Text = StringTable.GetString671() Then
            PictureBoxOffset.Image = Resources2.GetBitmap113()
        End If
        If ComboBoxOffset.Text = StringTable.GetString672() Then
            PictureBoxOffset.Image = Resources2.GetBitmap122()
        End If
        If ComboBoxOffset.Text = StringTable.GetString673() Then
            PictureBoxOffset.Image = Resources2.GetBitmap133()
        End If
    End Sub

    ''' <summary>
    ''' Maps four captions to bitmaps 112, 120, 125 and 132. ComboBoxOffset_SelectedIndexChanged
    ''' shows these same images for GetString651 to 654.
    ''' </summary>
    Private Sub ComboBoxOffset_SelectedIndexChanged_2(sender As Object, e As EventArgs)
        PictureBoxOffset.SizeMode = PictureBoxSizeMode.StretchImage

        If ComboBoxOffset.Text = StringTable.GetString676() Then
            PictureBoxOffset.Image = Resources2.GetBitmap112()
        End If
        If ComboBoxOffset.Text = StringTable.GetString677() Then
            PictureBoxOffset.Image = Resources2.GetBitmap120()
        End If
        If ComboBoxOffset.Text = StringTable.GetString678() Then
            PictureBoxOffset.Image = Resources2.GetBitmap125()
        End If
        If ComboBoxOffset.Text = StringTable.GetString673() Then
            PictureBoxOffset.Image = Resources2.GetBitmap132()
        End If
    End Sub

    ''' <summary>
    ''' Sends the selected mode, offset and line as three commands about one second apart, while
    ''' Timer1 advances ProgressBar1. Async with Await Task.Delay frees the UI thread between sends,
    ''' which lets timer ticks run and the progress bar repaint. A blocking wait would freeze both.
    ''' </summary>
    Private Async Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim sessionId As Integer
        ' A new Entry is stored under LabelSn.Text before RecordStore.Initialize is called, so
        ' each click starts from a fresh entry for that key.
        RecordStore.Entries(LabelSn.Text) = New Entry()
        RecordStore.Initialize()
        Timer1.Start()
        Try
            ' Reading the session id inside the Try means a failure here, or while building or
            ' queuing a command, shows the message box. Otherwise it would escape this Async Sub,
            ' where no caller could catch it.
            sessionId = SettingsAccess.Settings.SessionId
            ' Each command is built from a command-specific prefix, the session id, the chosen
            ' item's bound value, a separator, LabelSn.Text and a terminator. The & operator turns
            ' the Integer and the Object SelectedValue into text. Example: with the first item
            ' selected in each combo, all three commands carry value GetString620 and differ only
            ' in their prefixes (708, 710, 711).
            SendCommand(StringTable.GetString708() & sessionId & ComboBoxMode.SelectedValue & StringTable.GetString709() & (LabelSn.Text & StringTable.GetString178()))
            ' The delay spaces out when commands are queued; it does not wait for the previous one
            ' to be written or answered.
            Await Task.Delay(1000)
            SendCommand(StringTable.GetString710() & sessionId & ComboBoxOffset.SelectedValue & StringTable.GetString709() & (LabelSn.Text & StringTable.GetString178()))
            Await Task.Delay(1000)

            SendCommand(StringTable.GetString711() & sessionId & ComboBoxLine.SelectedValue & StringTable.GetString709() & (LabelSn.Text & StringTable.GetString178()))
        Catch ex As Exception
            MessageBox.Show(StringTable.GetString355(), StringTable.GetString356(), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        ' Runs after both the normal path and a caught exception, so the bar is reset and the
        ' timer stopped once the sequence ends.
        ProgressBar1.Value = 0
        Timer1.Stop()


    End Sub

    ''' <summary>
    ''' Converts the command to text with CStr and queues it with Essential priority on the
    ''' SerialPortService instance returned by GetInstance.
    ''' </summary>
    Private Sub SendCommand(command As Object)
        SerialPortService.GetInstance().Enqueue(CStr(command), SerialPortService.WritePriority.Essential)
    End Sub

    ''' <summary>
    ''' Each tick adds 400 to ProgressBar1. Increment clamps at the bar's Maximum, so a long run
    ''' stops at full instead of throwing.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ProgressBar1.Increment(400)
    End Sub


    ''' <summary>
    ''' Item type bound to the combo boxes. The constructor fills only Caption and Value, so Tooltip
    ''' and Hint stay Nothing for every item built in this form.
    ''' </summary>
    Friend Class ListItem
        Public Property Caption As String
        Public Property Value As String
        Public Property Tooltip As String
        Public Property Hint As String
        Public Sub New(ByVal captionText As String,
                   ByVal itemValue As String)
            Me.Caption = captionText
            Me.Value = itemValue
        End Sub
    End Class
    ''' <summary>
    ''' Key and text pair whose constructor sets both properties from its two arguments.
    ''' </summary>
    Friend Class OptionEntry
        Public Property Key As String
        Public Property Text As String

        Public Sub New(ByVal entryKey As String,
                   ByVal entryText As String)
            Me.Key = entryKey
            Me.Text = entryText
        End Sub
    End Class
End Class
