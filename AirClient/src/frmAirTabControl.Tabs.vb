Partial Public Class frmAirTabControl
    ''' <summary>
    ''' Made the first time the file tab is chosen, then kept in its panel and reused.
    ''' </summary>
    Private mFileManagement As frmAndroidFile

    ''' <summary>The window's fixed tabs; the input method and mirroring get theirs when opened.</summary>
    Private Sub InitTabs()
        For Each type In {AirTabControlButtonType.Select, AirTabControlButtonType.FileManagment, AirTabControlButtonType.AirCloud, AirTabControlButtonType.PhoneCall}
            ' These four tabs cannot be closed, unlike the input method and mirroring tabs added
            ' later.
            Me.atcTabControl.AddButton(type).CanClose = False
        Next
        SelectButtonType(AirTabControlButtonType.Select)
    End Sub

    ''' <summary>Shows the panel of the chosen tab and the tool in it.</summary>
    Private Sub ShowTab(type As AirTabControlButtonType)
        Me.pnlFileManagement.Visible = (type = AirTabControlButtonType.FileManagment)
        Me.pnlAirCloud.Visible = (type = AirTabControlButtonType.AirCloud)
        Me.pnlPhoneCall.Visible = (type = AirTabControlButtonType.PhoneCall)
        Me.pnlDialog.Visible = (type = AirTabControlButtonType.Dailog)
        ' The main panel shows only when none of the four panels above is chosen: for AirIME,
        ' every other check is False, so pnlMain becomes visible.
        Me.pnlMain.Visible = Not (Me.pnlFileManagement.Visible OrElse Me.pnlAirCloud.Visible OrElse Me.pnlPhoneCall.Visible OrElse Me.pnlDialog.Visible)
        ' Dailog has no case here, so choosing it only shows its panel.
        Select Case type
            Case AirTabControlButtonType.Select
                ShowSelect()
            Case AirTabControlButtonType.AirIME
                ShowAirIme()
            Case AirTabControlButtonType.AirMirror, AirTabControlButtonType.Mirror
                ShowAirMirror()
            Case AirTabControlButtonType.PhoneCall
                ' Nothing means the dial pad is shown without adding a number to call.
                OpenPhoneCall(Nothing)
            Case AirTabControlButtonType.FileManagment
                If mFileManagement Is Nothing Then
                    mFileManagement = New frmAndroidFile(mApp, mDev) With {.TopLevel = False, .Dock = DockStyle.Fill}
                    Me.pnlFileManagement.Controls.Add(mFileManagement)
                End If
                ' Shown on every selection, whether just made or reused.
                mFileManagement.Show()
        End Select
    End Sub
End Class
