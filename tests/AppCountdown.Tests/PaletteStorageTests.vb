''' <summary>
''' Round-trips colour layouts through PaletteStorage, which keeps them as .layout XML files in a
''' shared application-data folder. It also checks how malformed files and out-of-range cells are
''' handled.
''' </summary>
Public Class PaletteStorageTests

    ''' <summary>
    ''' The folder the storage lists; the second test writes files into it directly.
    ''' </summary>
    Private ReadOnly _folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "AppCountdown", "Layouts")

    Private Function Grid() As Color(,)
        ' A 3 by 2 grid, with upper bounds 2 and 1. Only two corners are set, one
        ' half-transparent, and the other cells stay empty colours.
        Dim cells(2, 1) As Color
        cells(0, 0) = Color.FromArgb(255, 255, 0, 0)
        cells(2, 1) = Color.FromArgb(128, 0, 0, 255)
        Return cells
    End Function

    ''' <summary>
    ''' LoadPalettes fills the list it is given rather than returning one.
    ''' </summary>
    Private Function Layouts(storage As PaletteStorage) As List(Of PaletteStorage.PaletteEntry)
        Dim entries As New List(Of PaletteStorage.PaletteEntry)
        storage.LoadPalettes(entries)
        Return entries
    End Function

    <Fact>
    Public Sub SavesListsReadsBackAndDeletesALayout()
        Dim storage As New PaletteStorage()
        Dim id = storage.SavePalette("Test a/b", Grid(), True)
        ' The slash becomes an underscore in the file id, while the entry's name keeps the slash.
        Assert.Equal("Test a_b", id)

        Dim entry = Layouts(storage).Single(Function(e) e.FileId = id)
        Assert.Equal("Test a/b", entry.Name)
        Dim cells = storage.ReadColorGrid(id)
        Assert.Equal(2, cells.GetUpperBound(0))
        Assert.Equal(1, cells.GetUpperBound(1))
        ' Compared by ToArgb because Color equality also compares names. Alpha is part of the
        ' value, so 128 must survive.
        Assert.Equal(Grid()(0, 0).ToArgb(), cells(0, 0).ToArgb())
        Assert.Equal(Grid()(2, 1).ToArgb(), cells(2, 1).ToArgb())

        storage.DeletePalette(entry)
        Assert.DoesNotContain(Layouts(storage), Function(e) e.FileId = id)
    End Sub

    <Fact>
    Public Sub LeavesOutMalformedFilesAndRefusesCellsOutsideTheSize()
        Dim storage As New PaletteStorage()
        ' Truncated XML that cannot be parsed.
        File.WriteAllText(Path.Combine(_folder, "broken.layout"), "<Layout name=")
        ' A 1 by 1 layout whose single cell sits at x=1, one past the width.
        File.WriteAllText(Path.Combine(_folder, "outside.layout"),
                          "<Layout name=""outside"" width=""1"" height=""1""><Cell color=""#FFFF0000"" x=""1"" y=""0"" /></Layout>")
        Try
            Dim ids = Layouts(storage).Select(Function(e) e.FileId).ToList()
            Assert.DoesNotContain("broken", ids)
            ' Its header parses, so the file is listed; the bad cell only shows when it is read,
            ' and ReadColorGrid then returns Nothing.
            Assert.Contains("outside", ids)
            Assert.Null(storage.ReadColorGrid("outside"))
        Finally
            File.Delete(Path.Combine(_folder, "broken.layout"))
            File.Delete(Path.Combine(_folder, "outside.layout"))
        End Try
    End Sub

End Class
