' Turns a color into a display name: fully transparent colors get one fixed text, colors whose RGB
' hex form is a key in the shared map get the mapped name, and any other color gets a prefix
' followed by its six-digit hex code.
Imports App.Resources

Class ColorNames


    ''' <summary>
    ''' Keys are compared against the six-digit lowercase hex form NameForColor builds, so only keys
    ''' written that way can match.
    ''' </summary>
    Friend Shared _colorNameMap As New Dictionary(Of String, String) From {
        {StringTable.GetString155(), StringTable.GetString156()}, {StringTable.GetString157(), StringTable.GetString158()},
        {StringTable.GetString159(), StringTable.GetString160()}, {StringTable.GetString161(), StringTable.GetString162()},
        {StringTable.GetString163(), StringTable.GetString164()}, {StringTable.GetString165(), StringTable.GetString166()},
        {StringTable.GetString167(), StringTable.GetString168()}, {StringTable.GetString169(), StringTable.GetString170()},
        {StringTable.GetString171(), StringTable.GetString172()}
    }

    ''' <summary>
    ''' ïŋ―Fïŋ―l ïŋ―ïŋ―ïŋ―ïŋ―ïŋ―ïŋ―Fïŋ―ïŋ―ïŋ―ïŋ―Âïŋ―ïŋ―Ëïŋ―ïŋ―ïŋ―ïŋ―Oïŋ―ïŋ―æ“ūïŋ―ïŋ―ïŋ―Üïŋ―.
    ''' </summary>
    ''' <param name="c">ïŋ―Fïŋ―l.</param>
    ''' <returns>ïŋ―ïŋ―ïŋ―Oïŋ―ïŋ―ÎAïŋ―ïŋ―ïŋ―ïŋ―ÎFïŋ―ïŋ―ïŋ―ïŋ―Âïŋ―ïŋ―Ëïŋ―ïŋ―ïŋ―ïŋ―Oïŋ―ïŋ―.</returns>
    Friend Shared Function NameForColor(c As Color) As String
        '--- ïŋ―Ččïŋ―ïŋ―ïŋ―æū ---
        If c.A = 0 Then Return StringTable.GetString173()

        ' Pads to eight digits, drops the alpha digits and lowercases the rest. Opaque red gives
        ' "ff0000".
        Dim cname As String = Hex(c.ToArgb).PadLeft(8, "0"c).Substring(2).ToLower
        Dim oname As String = StringTable.GetString153()
        ' On a miss TryGetValue sets oname to Nothing, replacing its start value, so the check
        ' below falls through to the hex fallback.
        _colorNameMap.TryGetValue(cname, oname)
        If Not oname Is Nothing Then
            Return oname
        End If
        Return StringTable.GetString174() & cname
    End Function

End Class
