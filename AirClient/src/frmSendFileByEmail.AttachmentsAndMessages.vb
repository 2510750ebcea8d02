''' <summary>
''' The rest of the email page: its limits, the attachment keys and list, and the messages it shows.
''' </summary>
Partial Class frmSendFileByEmail

    Private Const MEGA_BYTE As Long = 1024 * 1024
    ''' <summary>The largest attachment Gmail takes (25 MB).</summary>
    Private Const GMAIL_ATTACHMENT_SIZE_LIMIT As Long = 25 * MEGA_BYTE

    Private UploadLimitInfo As UploadLimitInfo

    ''' <summary>The phone chosen in the main window.</summary>
    Private ReadOnly Property ActiveDevice As AirDevice
        Get
            Return Me.Application.DeviceNow
        End Get
    End Property

    Private Function GetAttachmentInfo(strPath As String) As MultiThreadDownloadItemInfo
        Return New MultiThreadDownloadItemInfo() With {.File = New IO.FileInfo(strPath)}
    End Function

    Private Function GetFileKey(f As IO.FileInfo) As String
        Return f.FullName
    End Function

    Private Sub SaveFile(strKey As String, strPath As String)
        Me.Application.PhoneFileMgr.SaveFile(strKey, strPath)
    End Sub

    ''' <summary>
    ''' Files can be added while the count is under the cap; blnShowFiles also lists the files in pnlFile.
    ''' </summary>
    Private Sub UpdateAttachmentLimitInfo(Optional blnShowFiles As Boolean = False)
        lblAttachment.Enabled = mCurrentAttachmentCount < mMaxAttachmentCount
        If Not blnShowFiles Then Return
        pnlFile.Visible = mFilesToSend.Count > 0
        lblFileName.Text = String.Join(", ", mFilesToSend.Values.Select(Function(i) i.File.Name))
        lblSize.Text = MathHelper.GetFileSizeSuffix(mFilesToSend.Values.Sum(Function(i) i.File.Length))
    End Sub

    Private Sub CheckLogInAccount()
        AutoLogin(AddressOf AutoLoginManageAccount, Nothing)
    End Sub

    Private Sub UploadLimitHandler(sender As Object, info As UploadLimitInfo)
        tbMessageBox.Show(TextManager.Instance.APP_TEXT(info.Title), TextManager.Instance.APP_TEXT(info.Message), MessageBoxButtons.OK)
    End Sub

    Private Sub IllegalMailHandler(sender As Object, info As AirIllegalResultInfo)
        tbMessageBox.Show(TextManager.Instance.APP_TEXT(info.Title), TextManager.Instance.APP_TEXT(info.Message), MessageBoxButtons.OK)
    End Sub

    ''' <summary>A light line around the control, drawn by its parent.</summary>
    Private Sub SetPanelShadow(ctl As Control)
        AddHandler ctl.Parent.Paint, Sub(s, e) ControlPaint.DrawBorder(e.Graphics, Rectangle.Inflate(ctl.Bounds, 1, 1), Color.Gainsboro, ButtonBorderStyle.Solid)
    End Sub

    ''' <summary>The guide of the given type, with its texts.</summary>
    Private Function GetGuide(app As IApplication, guideType As Type) As frmSendMailGuide
        Return CType(Activator.CreateInstance(guideType, app.Language.APP_TEXT("SEND_MAIL_GUIDE_TITLE"), app.Language.APP_TEXT("SEND_MAIL_GUIDE_DETAIL"),
                                              app.Language.APP_TEXT("SEND_MAIL_GUIDE_TRY"), app.Language.APP_TEXT("SEND_MAIL_GUIDE_NO_HINT")), frmSendMailGuide)
    End Function

End Class
