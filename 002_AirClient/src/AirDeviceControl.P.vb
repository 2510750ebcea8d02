''' <summary>
''' The side panel as the home page holds it: the home page's entries and the account's phones in one list.
''' </summary>
Partial Public Class AirDeviceControl
    Private mDgvDevice As tbDataGridViewEx

    ''' <summary>Makes the entry of the home page's view current; its row raises OnDeviceChange with the view's name, also when it is current already.</summary>
    Private Sub SelectSpecialRow(strView As String)
        Dim row As DataGridViewRow = mDgvDevice?.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) strView.Equals(r.Tag))
        If row Is Nothing Then Return
        If row Is mDgvDevice.CurrentRow Then
            RaiseEvent OnDeviceChange(Me, New AirEventArgs(strView))
        Else
            mDgvDevice.CurrentCell = row.Cells(0)
        End If
    End Sub
End Class
