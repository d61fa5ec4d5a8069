' Settings dialog that lists the serial port names the system reports, plus a single 9600 baud
' entry. Its connect and disconnect buttons open or close the shared SerialPortService. A close by
' the user is cancelled and the form hidden, so the same instance keeps its choices when shown
' again.
Imports System.IO.Ports
Imports App.Resources

Class PortForm
    Private Sub FormSerialSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        My.Application.ChangeUICulture(StringTable.GetString194())

        Dim PortList As String() = SerialPort.GetPortNames
        Dim i As Integer

        cmbBaud.Items.Add(9600)

        For i = 0 To UBound(PortList)
            cmbPort.Items.Add(PortList(i))
        Next

        If PortList.Length > 0 Then
            ' Guarded because an empty port list has no item 0; the baud list always holds one
            ' entry, so it needs no such check.
            cmbPort.Text = cmbPort.Items.Item(0)
        End If

        cmbBaud.Text = cmbBaud.Items.Item(0)

        BtDisconnect.Enabled = False


    End Sub

    Private Sub FormSerialSettings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub BtConnect_Click(sender As Object, e As EventArgs) Handles BtConnect.Click
        Try
            SerialPortService.GetInstance().Open(cmbPort.Text)
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BtDisconnect_Click(sender As Object, e As EventArgs) Handles BtDisconnect.Click
        SerialPortService.GetInstance().Close()
    End Sub
End Class
