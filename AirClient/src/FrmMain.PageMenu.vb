''' <summary>
''' The main window's menu of module pages: a radio button a page. A page is made on its first
''' click, fills the view area, follows the phone chosen in the list and is told when it becomes
''' the selected one. The notifications open in the message centre, which owns that page; the settings open their window.
''' </summary>
Partial Public Class FrmMain

    Private ReadOnly mPages As New Dictionary(Of tbRadioButton, frmAirBase)
    Private mClickedItem As tbRadioButton

    Private Sub rdoModule_CheckedChanged(sender As Object, e As EventArgs) Handles rdoHome.CheckedChanged, rdoSMS.CheckedChanged, rdoContacts.CheckedChanged, rdoCallRecords.CheckedChanged, rdoFile.CheckedChanged
        Dim rdo As tbRadioButton = CType(sender, tbRadioButton)
        If Not rdo.Checked Then Return
        mClickedItem = rdo
        Dim page As frmAirBase = Nothing
        If Not mPages.TryGetValue(rdo, page) Then
            page = NewPage(rdo)
            mPages(rdo) = page
            page.TopLevel = False
            page.FormBorderStyle = FormBorderStyle.None
            page.Dock = DockStyle.Fill
            Me.pnlMainView.Controls.Add(page)
            page.Show()
            If mDeviceNow IsNot Nothing Then page.SelecteDevice(mDeviceNow)
            AddHandler OnDeviceChanged, Sub(s, ev) page.SelecteDevice(ev.Device)
        End If
        For Each p As frmAirBase In mPages.Values
            If p.tbSelected <> (p Is page) Then
                p.tbSelected = p Is page
                p.OnSelectedChanged()
            End If
        Next
        page.BringToFront()
    End Sub

    Private Function NewPage(rdo As tbRadioButton) As frmAirBase
        If rdo Is rdoHome Then Return New frmAirMirrorHome(Me)
        If rdo Is rdoSMS Then Return New frmAndroidSMS(Me)
        If rdo Is rdoContacts Then Return New frmContacts(Me)
        If rdo Is rdoFile Then Return New frmFile(Me)
        Return New frmCallRecords(Me)
    End Function

    Private Sub btnNotify_Click(sender As Object, e As EventArgs) Handles btnNotify.Click
        If frmMsgCenter.Instance Is Nothing OrElse frmMsgCenter.Instance.IsDisposed Then frmMsgCenter.Instance = New frmMsgCenter()
        frmMsgCenter.Instance.ShowNotify(Me)
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        GotoSettings()
    End Sub
End Class
