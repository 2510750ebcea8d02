Imports quameVik.Android

Partial Public Class frmFile
    ''' <summary>
    ''' Puts the phone list into its panel and hooks the page's handlers: the chosen phone, the
    ''' splitter and the summary of the phones.
    ''' </summary>
    Private Sub InitializeContact()
        pnlScrollPanel.Controls.Add(mDeviceControl)
        AddHandler mDeviceControl.OnDeviceChange, AddressOf OnDeviceSelectionChange
        AddHandler pnlSplit.MouseDown, AddressOf Spliter_MouseDown
        AddHandler pnlSplit.MouseMove, AddressOf Spliter_MouseMove
        AddHandler pnlSplit.MouseUp, AddressOf Spliter_MouseUp
        AddHandler pnlSplit.MouseEnter, AddressOf pnlSplit_MouseEnter
        AddHandler pnlSplit.MouseLeave, AddressOf pnlSplit_MouseLeave
        AddHandler Application.DeviceLicenseList.OnDeviceSummaryChanged, AddressOf OnDeviceSummaryChanged
    End Sub

    ''' <summary>The phone chosen in the main window: its files are shown.</summary>
    Public Overrides Sub SelecteDevice(device As AirDevice)
        MyBase.SelecteDevice(device)
        SeletedDevice(device)
    End Sub

    Private Sub UpdateColumn()
        tbDataGridContacts.AutoResizeColumns()
    End Sub

    ''' <summary>Every linked phone serves its files.</summary>
    Private Function DeviceHasNotSupported(dev As AirDevice) As Boolean
        Return False
    End Function

    ''' <summary>The phone stops a reading it doesn't allow itself, so none is refused here.</summary>
    Private Function DeviceHasNoPermissionOfContact(dev As AirDevice) As Boolean
        Return False
    End Function

    Private Sub ShowSelectContact(dev As AirDevice)
        ShowContact(dev.GetSelectedRowData())
    End Sub

    Private Sub GetClientPoint(ByRef pntClient As Point, pntScreen As Point)
        pntClient = PointToClient(pntScreen)
    End Sub

    ''' <summary>Moves the splitter to the given left edge by widening or narrowing the phone list.</summary>
    Private Sub ChangeWithNew(nValue As Integer)
        Dim col As ColumnStyle = tlpMain.ColumnStyles(0)
        mDeviceWidth = Math.Max(0, CInt(col.Width) + nValue - pnlSplit.Left)
        col.Width = mDeviceWidth
    End Sub
End Class
