' Stores named color grids as XML files in one directory under the machine-wide application data
' folder, which the constructor creates. Each file has an element carrying the display name and
' grid size, followed by one element per cell with its color and x, y position. LoadPalettes scans
' the directory into PaletteEntry items whose FileId is the file name stem; ReadColorGrid and
' DeletePalette take that FileId, and SavePalette returns it after sanitizing the given name.
' Colors round-trip through toStringColor and toColor as a prefixed hex ARGB value.
Imports App.Resources

''' <summary>
''' ïŋ―uïŋ―`ïŋ―@ïŋ―óđ†ïŋ―pïŋ―ïŋ―ïŋ―î“ïŋ―ïŋ―pïŋ―\ïŋ―ïŋ―.
''' </summary>
Friend Class PaletteStorage
    ''' <summary>
    ''' ïŋ―Ý’nïŋ―ïŋ―fïŋ―Bïŋ―ïŋ―ïŋ―Nïŋ―gïŋ―ïŋ―.
    ''' </summary>
    Public Sub New()
        '--- ïŋ―Ý’nïŋ―fïŋ―Bïŋ―ïŋ―ïŋ―Nïŋ―gïŋ―ïŋ―ïŋ―ïŋ―ïŋ―ïŋ― ---
        IO.Directory.CreateDirectory(getDiagramConfigDirPath())
    End Sub

    ''' <summary>
    ''' ïŋ―Ý’nïŋ―Ýïŋ―ïŋ―Ûgïŋ―ïŋ―ïŋ―fïŋ―Bïŋ―ïŋ―ïŋ―Nïŋ―gïŋ―ïŋ―Ôïŋ―ïŋ―Ü‚ïŋ―.
    ''' </summary>
    ''' <returns>ïŋ―Ý’nïŋ―Ýïŋ―ïŋ―Ûgïŋ―ïŋ―ïŋ―fïŋ―Bïŋ―ïŋ―ïŋ―Nïŋ―gïŋ―ïŋ―ïŋ―ïŋ―ïŋ―ïŋ―ïŋ―ïŋ―ïŋ―ïŋ―ïŋ―ïŋ―ïŋ―pïŋ―X.</returns>
    Private Function getDiagramConfigDirPath()
        Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData),
                                    StringTable.GetString139(), StringTable.GetString140())
    End Function

    ''' <summary>
    ''' ïŋ―Ý’lïŋ―tïŋ―@ïŋ―Cïŋ―ïŋ―ïŋ―pïŋ―X.
    ''' </summary>
    Private Function getDiagramConfigFilePath(fnm As String) As String
        ' Uses the name as given, without the invalid-character replacement SavePalette applies,
        ' so it expects a FileId.
        Return IO.Path.Combine(getDiagramConfigDirPath(), fnm & StringTable.GetString141())
    End Function


    ''' <summary>
    ''' ïŋ―ïŋ―ïŋ―ïŋ―ŨĖ_ïŋ―Cïŋ―Aïŋ―Oïŋ―ïŋ―tïŋ―@ïŋ―Cïŋ―ïŋ―ïŋ―ïŋ―ïŋ―æ“ūïŋ―ïŋ―ïŋ―ïŋ―.
    ''' </summary>
    ''' <param name="fnm">ïŋ―tïŋ―@ïŋ―Cïŋ―ïŋ―ïŋ―ïŋ―.</param>
    ''' <returns>ïŋ―tïŋ―@ïŋ―Cïŋ―ïŋ―ïŋ―ïŋ―.</returns>
    Private Function getSafeFileName(ByVal fnm As String)
        ' Each character not allowed in a file name becomes an underscore, so "a:b" gives "a_b".
        For Each ic In IO.Path.GetInvalidFileNameChars()
            fnm = fnm.Replace(ic, "_"c)
        Next
        Return fnm
    End Function

    ''' <summary>
    ''' ïŋ―ÛC^ïŋ―[ïŋ―Doïŋ―ïŋ―ïŋ―Æ‚Ėïŋ―ïŋ―ïŋ―ïŋ―ïŋ―Ųïŋ―Į‚ïŋ―.
    ''' </summary>
    ''' <returns>ïŋ―ïŋ―ïŋ―Æ‚Ėïŋ―ïŋ―ïŋ―ïŋ―ïŋ―.</returns>
    Friend Sub LoadPalettes(ByRef result As List(Of PaletteEntry))
        result.Clear()
        For Each fnm In IO.Directory.EnumerateFiles(getDiagramConfigDirPath())
            ' The comparison is exact and case-sensitive, so only files whose extension matches
            ' the one SavePalette appends are listed.
            If IO.Path.GetExtension(fnm) = StringTable.GetString141() Then
                'ïŋ―tïŋ―@ïŋ―Cïŋ―ïŋ―ïŋ―Ė“ïŋ―ïŋ―eïŋ―ïŋ―ÇÝïŋ―ïŋ―Üïŋ―.
                Dim reader As Xml.XmlTextReader = Nothing
                Try
                    reader = New Xml.XmlTextReader(fnm)
                    reader.DtdProcessing = Xml.DtdProcessing.Prohibit
                    ' Only the first element with that name is read; if its name attribute is
                    ' missing nm is Nothing and CompareNames sorts the entry last.
                    reader.ReadToFollowing(StringTable.GetString142())
                    Dim nm As String = reader(StringTable.GetString143())
                    reader.Close()
                    result.Add(New PaletteEntry(nm, IO.Path.GetFileNameWithoutExtension(fnm)))
                Catch ex As Exception
                    If Not reader Is Nothing Then
                        reader.Close()
                    End If
                End Try
            End If
        Next
        result.Sort(AddressOf PaletteEntry.CompareNames)
    End Sub

    ''' <summary>
    ''' ïŋ―ïŋ―ïŋ―ïŋ―eïŋ―ÝIDïŋ―^ïŋ―ïŋ―ïŋ―Cïŋ―ïŋ―ïŋ―ïŋ―ïŋ―æ“ūïŋ―ïŋ―ïŋ―ïŋ―.
    ''' </summary>
    ''' <param name="name">ïŋ―ÝIDïŋ―^ïŋ―ïŋ―ïŋ―Cïŋ―ïŋ―ïŋ―ïŋ―.</param>
    ''' <returns>ïŋ―ïŋ―ïŋ―ïŋ―eïŋ―Ý‚ÌAïŋ―Ė‰æïŋ―Bïŋ―ïŋ―ïŋ―ïŋ―ïŋ―ïŋ―ïŋ―Fïŋ―ïŋ―ïŋ―Ýïŋ―.</returns>
    Friend Function ReadColorGrid(ByVal name As String) As Color(,)
        ' The name is the file identifier (PaletteEntry.FileId), not the display name.
        Dim fp = getDiagramConfigFilePath(name)
        Dim reader As Xml.XmlTextReader = Nothing
        Try
            'ïŋ―ïŋ―ïŋ―Cïŋ―ïŋ―ïŋ―Ôïŋ―
            reader = New Xml.XmlTextReader(fp)
            reader.DtdProcessing = Xml.DtdProcessing.Prohibit
            reader.ReadToFollowing(StringTable.GetString142())
            Dim nm As String = reader(StringTable.GetString143())
            Dim imgW As UInt32 = reader(StringTable.GetString144())
            Dim imgH As UInt32 = reader(StringTable.GetString145())
            ' The array is indexed (x, y); a width of 3 and height of 2 gives x from 0 to 2 and y
            ' from 0 to 1.
            Dim result(imgW - 1, imgH - 1) As Color
            ' Cells can come in any order since each carries its own position; a position outside
            ' the declared size throws and the whole read returns Nothing.
            While reader.ReadToFollowing(StringTable.GetString149())
                Dim c As Color = toColor(reader(StringTable.GetString146()))
                Dim posX As UInt32 = reader(StringTable.GetString147())
                Dim posY As UInt32 = reader(StringTable.GetString148())
                result(posX, posY) = c
            End While
            reader.Close()
            Return result
        Catch ex As Exception
            If Not reader Is Nothing Then
                reader.Close()
            End If
        End Try
        Return Nothing
    End Function

    Friend Function SavePalette(ByVal name As String, cc As Color(,), Optional force As Boolean = False)
        Dim nm As String = getSafeFileName(name)
        Dim fp = IO.Path.Combine(getDiagramConfigDirPath(), nm & StringTable.GetString141())
        ' With force False an existing file needs confirmation; answering No returns Nothing and
        ' leaves the file untouched.
        If Not force AndAlso IO.File.Exists(fp) Then
            If MessageBox.Show(StringTable.GetString150(), StringTable.GetString151(), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation,
                               MessageBoxDefaultButton.Button2) = DialogResult.No Then
                Return Nothing
            End If
        End If

        Dim settings As New Xml.XmlWriterSettings
        settings.Indent = True
        Dim writer As Xml.XmlWriter = Xml.XmlWriter.Create(fp, settings)
        writer.WriteStartDocument()
        writer.WriteStartElement(StringTable.GetString142())
        ' The unsanitized name is kept here, so the display name can differ from the returned file
        ' stem.
        writer.WriteAttributeString(StringTable.GetString143(), name)
        writer.WriteAttributeString(StringTable.GetString144(), cc.GetLength(0))
        writer.WriteAttributeString(StringTable.GetString145(), cc.GetLength(1))
        For i = 0 To cc.GetLength(0) - 1
            For j = 0 To cc.GetLength(1) - 1
                Dim c = cc(i, j)
                writer.WriteStartElement(StringTable.GetString149())
                writer.WriteAttributeString(StringTable.GetString146(), toStringColor(c))
                writer.WriteAttributeString(StringTable.GetString147(), i)
                writer.WriteAttributeString(StringTable.GetString148(), j)
                writer.WriteEndElement()
            Next
        Next
        writer.WriteFullEndElement()
        writer.WriteEndDocument()
        writer.Close()
        Return nm
    End Function

    Private Function toStringColor(c As Color) As String
        ' Hex of ToArgb gives uppercase digits without leading zeros; opaque red is -65536,
        ' written as FFFF0000 after the prefix.
        Return StringTable.GetString152() & Hex(c.ToArgb())
    End Function

    Private Function toColor(s As String) As Color
        s = s.Replace(StringTable.GetString152(), StringTable.GetString153())
        ' Base-16 parsing of eight digits wraps into the sign bit, so FFFF0000 becomes -65536
        ' again and FromArgb restores opaque red.
        Return Color.FromArgb(Convert.ToInt32(s, 16))
    End Function

    Friend Sub DeletePalette(c As PaletteEntry)
        ' Removes the file by its stem, not by the display name.
        IO.File.Delete(getDiagramConfigFilePath(c.FileId))
    End Sub

    ''' <summary>
    ''' ïŋ―Zïŋ―Nïŋ―V.
    ''' </summary>
    Friend Class PaletteEntry
        Friend Property Name As String
        Friend Property FileId As String

        Friend Sub New(nm As String, id As String)
            Me.Name = nm
            Me.FileId = id
        End Sub

        ''' <summary>
        ''' Comparer for List.Sort; named entries are ordered by culture-sensitive String.CompareTo.
        ''' </summary>
        Friend Shared Function CompareNames(x As PaletteEntry, y As PaletteEntry)
            ' Two unnamed entries are equal; otherwise an unnamed one sorts last.
            If x Is Nothing OrElse x.Name Is Nothing Then Return If(y Is Nothing OrElse y.Name Is Nothing, 0, 1)
            If y Is Nothing OrElse y.Name Is Nothing Then Return -1
            Return x.Name.CompareTo(y.Name)
        End Function

    End Class
End Class
