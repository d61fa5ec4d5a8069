''' <summary>
''' Checks that ColorNames.NameForColor gives "Red", a "Colour" plus hex-digits fallback, and
''' "Transparent" whenever alpha is zero.
''' </summary>
Public Class ColorNamesTests

    <Fact>
    Public Sub NamesKnownUnknownAndTransparentColours()
        Assert.Equal("Red", ColorNames.NameForColor(Color.FromArgb(255, 255, 0, 0)))
        Assert.Equal("Colour 123456", ColorNames.NameForColor(Color.FromArgb(255, &H12, &H34, &H56)))
        Assert.Equal("Transparent", ColorNames.NameForColor(Color.FromArgb(0, 255, 0, 0)))
    End Sub

End Class
