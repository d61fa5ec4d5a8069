''' <summary>
''' Asks the display devices on the network who they are. The command goes out as one UDP datagram
''' to the given port at the address in the DeviceAddress setting, and every answer that arrives
''' within half a second in the form DeviceInfo.ToString writes becomes a DeviceInfo.
''' </summary>
Friend Class DeviceFinder

    Private Const AnswerWaitMs As Integer = 500

    Private ReadOnly _port As Integer
    Private ReadOnly _command As String

    Friend Sub New(port As Integer, command As String)
        _port = port
        _command = command
    End Sub

    Friend Function GetDevices() As List(Of DeviceInfo)
        Dim devices As New List(Of DeviceInfo)
        Using client As New Net.Sockets.UdpClient()
            Dim query = Text.Encoding.ASCII.GetBytes(_command)
            client.Send(query, query.Length, SettingsAccess.Settings.DeviceAddress, _port)
            Dim waitUntil = DateTime.Now.AddMilliseconds(AnswerWaitMs)
            Do
                Dim remaining = CInt((waitUntil - DateTime.Now).TotalMilliseconds)
                If remaining <= 0 Then Exit Do
                client.Client.ReceiveTimeout = remaining
                Dim sender As Net.IPEndPoint = Nothing
                Dim answer As String
                Try
                    answer = Text.Encoding.UTF8.GetString(client.Receive(sender))
                Catch ex As Net.Sockets.SocketException
                    ' A time-out, or no one listening at the address, ends the search.
                    Exit Do
                End Try
                Dim device As DeviceInfo = Nothing
                If TryParse(answer.TrimEnd(ControlChars.Cr, ControlChars.Lf), device) Then devices.Add(device)
            Loop
        End Using
        Return devices
    End Function

    ''' <summary>
    ''' Reads "$PRM,identifier,description,category,json". The JSON may hold commas of its own, so
    ''' the line is split into five fields at most. An empty JSON field gives a Nothing Payload.
    ''' </summary>
    Private Shared Function TryParse(answer As String, ByRef device As DeviceInfo) As Boolean
        Dim fields = answer.Split(New Char() {","c}, 5)
        If fields.Length <> 5 OrElse fields(0) <> "$PRM" Then Return False
        device = New DeviceInfo With {.Identifier = fields(1), .Description = fields(2), .Category = fields(3)}
        If fields(4).Trim() = "" Then Return True
        Try
            device.Payload = Newtonsoft.Json.Linq.JObject.Parse(fields(4))
        Catch ex As Newtonsoft.Json.JsonReaderException
            Return False
        End Try
        Return True
    End Function

End Class
