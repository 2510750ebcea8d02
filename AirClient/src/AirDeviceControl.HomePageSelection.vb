''' <summary>
''' The side panel as the home page holds it: the home page's entries and the account's phones in one list.
''' </summary>
Partial Public Class AirDeviceControl
    Private mDgvDevice As tbDataGridViewEx

    ''' <summary>Makes the entry of the home page's view current; its row raises OnDeviceChange with the view's name.</summary>
    Private Sub SelectSpecialRow(strView As String)
        SelectRow(mDgvDevice?.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) strView.Equals(r.Tag)))
    End Sub

    ''' <summary>
    ''' Makes the row current, which raises OnDeviceChange for it; a row current already raises it
    ''' again. A grid not laid out on screen yet can't scroll to a row (Mono throws), so its choice is only raised.
    ''' </summary>
    Private Sub SelectRow(row As DataGridViewRow)
        If row Is Nothing Then Return
        If row Is mDgvDevice.CurrentRow OrElse mDgvDevice.DisplayedRowCount(False) = 0 Then
            mDgvDevice_CurrentCellChanged(mDgvDevice, New DataGridViewCellEventArgs(0, row.Index))
        Else
            mDgvDevice.CurrentCell = row.Cells(0)
        End If
    End Sub
End Class
