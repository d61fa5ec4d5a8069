''' <summary>
''' Holds one device's four fields; ToString writes them comma-separated after "$PRM", with Payload
''' rendered by JObject's own text.
''' </summary>
Structure DeviceInfo
    Friend Identifier As String
    Friend Description As String
    Friend Category As String
    Friend Payload As Newtonsoft.Json.Linq.JObject

    Public Overrides Function ToString() As String
        Return String.Format("$PRM,{0},{1},{2},{3}", Identifier, Description, Category, Payload)
    End Function

End Structure
