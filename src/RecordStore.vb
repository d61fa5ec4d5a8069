''' <summary>
''' The records kept per serial number. SelectionForm stores a fresh Entry under the serial it is
''' about to send to, then Initialize starts every record it holds afresh.
''' </summary>
Friend Module RecordStore

    Friend Entries As New Dictionary(Of String, Entry)

    Friend Sub Initialize()
        For Each serial In Entries.Keys.ToList()
            Entries(serial) = New Entry()
        Next
    End Sub

End Module

''' <summary>
''' One serial number's record.
''' </summary>
Friend Class Entry
End Class
