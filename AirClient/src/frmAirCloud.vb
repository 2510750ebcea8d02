' Runs the cloud backup and recovery page for one device. The constructor binds the device, shows
' the download view and points the socket's backup callback at this form. A button click or the
' device's CloudRecover event runs the transfer on a background thread. Progress and the final
' result are sent back to the UI thread with BeginInvoke. The result view depends on the device's
' cancel flag and a database lookup. Settings and guide pages are placed inside the parent tab
' form, and the device and socket hooks are removed before the form closes.
Imports quameVik.Android
Imports System.IO
Imports System.Threading
Imports Helper

Partial Public Class frmAirCloud
    Inherits frmAirBase

#Region " Fields "

    ''' <summary>
    ''' Set in the constructor from the device's cloud item; the other members read m_Dev.CloudItem
    ''' directly.
    ''' </summary>
    Private mCloudItem As AirCloud
    Private mIsManualBackUp As Boolean

#End Region

#Region " Methods "

#Region " New "

    ''' <summary>
    ''' Reads the base form's CurrentDevice; the constructor calls SelecteDevice before anything
    ''' reads this.
    ''' </summary>
    Private ReadOnly Property m_Dev As AirDevice
        Get
            Return CurrentDevice
        End Get
    End Property

    ''' <summary>The tool window of the device that holds this page.</summary>
    Private ReadOnly Property m_MainUI As frmAirTabControl
        Get
            ' CType gives Nothing when there is no parent form and throws if the parent is another
            ' form type, so the ShowCheckSetting, ShowGuide and ShowBackupSuccess calls on it need
            ' this page hosted in a frmAirTabControl.
            Return CType(Me.ParentForm, frmAirTabControl)
        End Get
    End Property

    Private ReadOnly Property lang As LanguageInterface
        Get
            Return App.Language
        End Get
    End Property

    ''' <summary>The client language that has no video guide of the backup, and the client's own.</summary>
    Private Const Msg_Name_AirCloud As String = "zh-cn"
    ''' <summary>
    ''' Compared with "zh-cn" in ShowBackupSuccess to decide whether the video guide link appears.
    ''' </summary>
    Private ReadOnly Property _ClientLanguage As String
        Get
            Return Me.lang.InternationalLanguage
        End Get
    End Property

    ''' <summary>
    ''' The steps run in order: the designer builds the controls, the device is selected so m_Dev
    ''' resolves, and only then are the cloud item and socket read.
    ''' </summary>
    Public Sub New(dev As AirDevice)
        MyBase.New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Me.SelecteDevice(dev)
        ' ShowDownload then sets the first view, a hint plus the start button.
        Me.mCloudItem = m_Dev.CloudItem
        Me.ShowDownload()

        ' Progress restarts at zero each time the page is built.
        m_Dev.BackupProgress = 0
        ' This assigns the single callback slot instead of adding a handler, so it replaces any
        ' earlier callback on the socket.
        m_Dev.AirSocket.OnAirBackup = AddressOf OnAirSocketBackup
    End Sub

    ''' <summary>
    ''' The DirectCast throws if the socket passes any other event args type. The key is stored on
    ''' the cloud item before the message is sent, so SendCloudMsg sees the new key.
    ''' </summary>
    Private Sub OnAirSocketBackup(sender As Object, e As AirEventArgs)
        Me.m_Dev.CloudItem.ActionModelKey = DirectCast(e, AirCloudModelKeyEventArgs).Key
        DirectCast(sender, AirSocket).SendCloudMsg()
    End Sub

    Private Sub RemoveEventHandlers()
        ' With no device there is nothing to unhook; with no socket only the device event is unhooked.
        If Me.m_Dev Is Nothing Then Return
        RemoveHandler Me.m_Dev.CloudRecover, AddressOf OnCloudRecover
        If Me.m_Dev.AirSocket Is Nothing Then Return
        ' Clearing the slot stops the socket from calling back into this form after it has closed.
        Me.m_Dev.AirSocket.OnAirBackup = Nothing
    End Sub

    ''' <summary>
    ''' Chooses the final view. A cancelled run shows the stop view. Otherwise it counts open
    ''' AirCloud rows (sEnd null) for this type and phone uid through parameterized SQL. A count of
    ''' 0 shows the no-file view only for VIP or higher authority. For example, a count of 0 with
    ''' lower authority still shows success.
    ''' </summary>
    Private Sub ShowBackupResult()
        If Me.m_Dev.CloudItem.IsCancel Then
            Me.ShowStopBackup()
        Else
            Dim sbSql As New Text.StringBuilder("Select iData From AirCloud")
            sbSql.Append(" Where iType = @iType")
            sbSql.Append(" And uid = @uid")
            sbSql.Append(" And sEnd Is Null")

            Dim dicParam As New Dictionary(Of String, Object)
            dicParam.Add("@iType", Me.m_Dev.CloudItem.Type)
            dicParam.Add("@uid", Me.m_Dev.Phone.uid)

            Dim intData As Integer = CommonHelper.GetSQLValue(sbSql.ToString(), Me.m_Dev.Phone.db, dicParam)
            If intData = 0 AndAlso Me.m_Dev.Authority >= AirDeviceAuthority.VIP Then 'no backup file
                Me.ShowNoFileBackup()
            Else
                Me.ShowBackupSuccess() 'Backup success         
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' 设置界面元素
    ''' </summary>
    Protected Overrides Sub SetInterface()
        ' Center the hint first, because the later layouts place other controls below its Bottom.
        MyBase.SetInterface()

        'Hint
        Me.btnHint.Left = (Me.Width - btnHint.Width) \ 2

        ' Removing before adding keeps one CloudRecover subscription even when SetInterface runs
        ' again, as OnUserInfoRefresh makes it do.
        RemoveHandler Me.m_Dev.CloudRecover, AddressOf OnCloudRecover
        AddHandler Me.m_Dev.CloudRecover, AddressOf OnCloudRecover

        AddHandler Me.btnOpenFolder.Click, AddressOf lnkOpenFolder_LinkClicked
    End Sub

    ''' <summary>
    ''' The event args are not read; each recover event starts a new run through OnBackup.
    ''' </summary>
    Private Sub OnCloudRecover(evtArgs As AirBackupEventArgs)
        Me.OnBackup(m_Dev, AirCloudType.Recover, New AirCloud)
    End Sub

    ''' <summary>
    ''' 窗体关闭前事件
    ''' </summary>
    ''' <param name="pblnCancelClose"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
        ' Hooks are removed after the base close logic, so the device and socket stop calling into
        ' this page.
        MyBase.BeforeFormClose(pblnCancelClose)

        Me.RemoveEventHandlers()
    End Sub

    ''' <summary>
    ''' Shows the busy view at once. The transfer starts only when the device has a socket. On the
    ''' worker thread, the cancel flag is reset before PullBackup, which gets BackupFolderOf to find
    ''' folders and a progress callback. Every UI change is sent through BeginInvoke, for example p
    ''' = 45 shows "45%". Only InvalidOperationException and IOException lead to the failed view;
    ''' any other exception escapes the worker thread.
    ''' </summary>
    Private Sub OnBackup(dev As AirDevice, type As AirCloudType, cloud As AirCloud)
        Me.ShowBackuping()
        If dev.AirSocket IsNot Nothing Then
            Dim t As New Thread(Sub()
                                    Try
                                        dev.AirSocket.SendCloudMsg()
                                        dev.CloudItem.IsCancel = False
                                        dev.PullBackup(AddressOf BackupFolderOf, Sub(p) Me.BeginInvoke(Sub() Me.lnkProgress.Text = p & "%"))
                                        Me.BeginInvoke(New Action(AddressOf ShowBackupResult))
                                    Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is IOException
                                        Me.BeginInvoke(New Action(AddressOf ShowFailed))
                                    End Try
                                End Sub) With {.IsBackground = True}
            ' A background thread does not keep the process alive if the app exits during a
            ' transfer.
            t.Start()
        End If
    End Sub

    ''' <summary>The backup folder of a kind of file; none for other kinds.</summary>
    Private Function BackupFolderOf(type As AirCloudType) As String
        ' Starts empty, so types other than the four listed, such as SMS, give an empty path.
        Dim pstrFolder As String = ""
        Select Case type
            Case AirCloudType.MUSIC ' Music
                pstrFolder = App.tempUser.FolderMusicBackup
            Case AirCloudType.PHOTO ' Photo
                pstrFolder = App.tempUser.FolderPhotoBackup
            Case AirCloudType.VIDEO ' Video
                pstrFolder = App.tempUser.FolderVideoBackup
            Case AirCloudType.APP ' App
                pstrFolder = App.tempUser.FolderAPPBackup

        End Select
        Return pstrFolder
    End Function

    ''' <summary>
    ''' Kept between shows and rebuilt after Close has disposed it.
    ''' </summary>
    Private mCheckSetting As frmAirCloudSetting

    ''' <summary>
    ''' TopLevel must be False before the form is added to the parent's Controls, because WinForms
    ''' will not add a top-level form as a child. An existing live page is just shown and raised
    ''' again.
    ''' </summary>
    Private Sub ShowCheckSetting()
        If Me.mCheckSetting Is Nothing OrElse Me.mCheckSetting.IsDisposed Then
            Me.mCheckSetting = New frmAirCloudSetting(Me.m_Dev, AddressOf OnSkipSetting)
            Me.mCheckSetting.TopLevel = False
            Me.mCheckSetting.Dock = DockStyle.Fill
            Me.m_MainUI.Controls.Add(Me.mCheckSetting)
            Me.mCheckSetting.BringToFront()
            Me.mCheckSetting.Show()
        Else
            Me.mCheckSetting.Show()
            Me.mCheckSetting.BringToFront()
        End If

        Me.m_MainUI.CloseAllToolPanel()
    End Sub

    ''' <summary>
    ''' Called back by the settings page; it closes the settings page and returns to the busy view.
    ''' </summary>
    Private Sub OnSkipSetting()
        Me.HideCheckSetting()
        Me.ShowBackuping()
    End Sub

    Private Sub HideCheckSetting()
        If Me.mCheckSetting IsNot Nothing Then Me.mCheckSetting.Close()
    End Sub

    Private mGuide As frmAirCloudGuide

    ''' <summary>
    ''' SMS never gets a guide, and no page is built or shown for it; the tool panels still close.
    ''' </summary>
    Private Sub ShowGuide()
        If (Me.mGuide Is Nothing OrElse Me.mGuide.IsDisposed) AndAlso Me.m_Dev.CloudItem.Type <> AirCloudType.SMS Then
            Me.mGuide = New frmAirCloudGuide(Me.m_Dev, Me.m_Dev.CloudItem.Type, AddressOf OnSkipGuide) With {.TopLevel = False, .Dock = DockStyle.Fill}

            Me.m_MainUI.Controls.Add(Me.mGuide)
            Me.mGuide.BringToFront()
            Me.mGuide.Show()
        ElseIf Me.m_Dev.CloudItem.Type <> AirCloudType.SMS Then
            Me.mGuide.Show()
            Me.mGuide.BringToFront()
        End If
        Me.m_MainUI.CloseAllToolPanel()
    End Sub

    Private Sub OnSkipGuide()
        Me.HideGuide()
        Me.ShowBackuping()
        Me.m_MainUI.CloseAllToolPanel()
    End Sub

    Private Sub HideGuide()
        ' Uses the same SMS test as ShowGuide, which never creates a guide for SMS.
        If Me.m_Dev.CloudItem.Type <> AirCloudType.SMS Then Me.mGuide.Close()
    End Sub

    ''' <summary>
    ''' ShowLoading runs before the progress link is placed. The spinner sits one link height lower,
    ''' so the two stack. For example, with the hint bottom at 200 and a link height of 20, the link
    ''' top is 220 and the spinner top is 240.
    ''' </summary>
    Private Sub ShowBackuping()

        'Backuping
        UIHelper.SetHint(Me.btnHint, Me.cmHint)
        Me.btnHintWithLink.Hide()

        Me.ShowLoading()
        Me.btnOpenFolder.Hide()
        Me.btnStartBackup.Hide()

        'Progress link
        Me.lnkProgress.Left = (Me.Width - Me.lnkProgress.Width) \ 2
        Me.lnkProgress.Top = Me.btnHint.Bottom + 20
        Me.lnkProgress.Show()
        Me.lnkProgress.BringToFront()
    End Sub


    Private Sub ShowDownload()
        UIHelper.SetHint(Me.btnHint, Me.lang.DL_CLOUD_DOWNLOAD_HINT)
        Me.btnHint.AccessibleDescription = "Model_Recovery"
        Me.btnHint.AccessibleName = "Recovery"
        ' The height is fixed before ShowLoading and the button placement, because both are
        ' measured from btnHint.Bottom.
        Me.btnHint.Height = 100
        Me.ShowLoading()
        Me.btnStartBackup.Left = (Me.Width - Me.btnStartBackup.Width) \ 2
        Me.btnStartBackup.Top = Me.btnHint.Bottom + 20
        Me.btnStartBackup.Show()
        Me.btnStartBackup.BringToFront()

    End Sub

    ''' <summary>
    ''' Hides the guide picture and video link, then centers the loading animation below the hint
    ''' and the progress link's height.
    ''' </summary>
    Private Sub ShowLoading()

        Me.picGuide.Hide()
        Me.lnkVideoGuide.Hide()

        Me.picConnecting.Image = My.Resources.LOADING_GIF
        Me.picConnecting.SizeMode = PictureBoxSizeMode.CenterImage
        Me.picConnecting.Left = (Me.Width - Me.picConnecting.Width) \ 2
        Me.picConnecting.Top = Me.btnHint.Bottom + 20 + Me.lnkProgress.Height
        Me.picConnecting.Show()
        Me.picConnecting.BringToFront()
    End Sub

    Private Sub OnHintLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
    End Sub
    Private Sub HideLoading()

        Me.picConnecting.Hide()

    End Sub

    ''' <summary>
    ''' Leaves the last progress text showing in place of the spinner.
    ''' </summary>
    Private Sub ShowStopBackup()

        Me.HideLoading()

        Me.btnOpenFolder.Hide()
        Me.btnStartBackup.Hide()

        Me.lnkProgress.Left = (Me.Width - Me.lnkProgress.Width) \ 2
        Me.lnkProgress.Top = Me.btnHint.Bottom + 20
        Me.lnkProgress.Show()
        Me.lnkProgress.BringToFront()
    End Sub

    Private Sub ShowBackupSuccess()
        ' The hint is set first because every position below is measured from btnHint.Bottom.
        UIHelper.SetHint(Me.btnHint, Me.cmHintBackupSuccesss)

        Me.HideLoading()
        ' Back up takes the progress link's place.
        Me.lnkProgress.Hide()
        Me.RefreshVideoGuide()
        Me.btnOpenFolder.Show()
        Me.btnStartBackup.Show()
        ' The video link appears only when the type is not PHOTO, SMS or MUSIC, Show_FS is true,
        ' and the client language is not "zh-cn".
        If Not m_Dev.CloudItem.Type = AirCloudType.PHOTO AndAlso m_Dev.Show_FS _
            AndAlso (Not m_Dev.CloudItem.Type = AirCloudType.SMS) AndAlso (Msg_Name_AirCloud <> _ClientLanguage) AndAlso (Not m_Dev.CloudItem.Type = AirCloudType.MUSIC) Then
            Me.lnkVideoGuide.Show()
        End If
        Me.btnStartBackup.Top = Me.btnHint.Bottom + 20
        Me.btnStartBackup.Left = (Me.Width - Me.btnStartBackup.Width) \ 2
        Me.btnOpenFolder.Top = Me.btnStartBackup.Bottom + 10
        Me.btnOpenFolder.Left = (Me.Width - Me.btnOpenFolder.Width) \ 2

        ' For example, with the hint bottom at 200 and a button height of 30: start is at 220,
        ' open folder at 260, and the video link at 260 + 30 + 20 + 30 = 340.
        Me.lnkVideoGuide.Top = Me.btnOpenFolder.Top + Me.btnStartBackup.Height + 20 + Me.btnStartBackup.Height
        Me.lnkVideoGuide.Left = (Me.Width - Me.lnkVideoGuide.Width) \ 2

        Me.m_MainUI.ShowFadeOutNotifier(Me.lang.AC_BACKUP_SUCCESS)

    End Sub

    ''' <summary>
    ''' Same layout as the stop view but with the no-file hint, and the link hint is hidden.
    ''' </summary>
    Private Sub ShowNoFileBackup()
        UIHelper.SetHint(Me.btnHint, Me.cmHint_NO_FILE_BACKUP)
        Me.btnHintWithLink.Hide()

        Me.HideLoading()

        Me.btnOpenFolder.Hide()
        Me.btnStartBackup.Hide()

        Me.lnkProgress.Left = (Me.Width - Me.lnkProgress.Width) \ 2
        Me.lnkProgress.Top = Me.btnHint.Bottom + 20
        Me.lnkProgress.Show()
        Me.lnkProgress.BringToFront()

    End Sub
    ''' <summary>
    ''' This parameterless overload lets OnBackup wrap it in an Action for BeginInvoke.
    ''' </summary>
    Private Sub ShowFailed()
        Me.ShowFailed(True)
    End Sub
    Private Sub ShowFailed(blnHasLink As Boolean)
        UIHelper.SetHint(Me.btnHint, Me.lang.AC_FAILED_HINT)
        Me.HideLoading()
        ' Back up takes the progress link's place, to try again.
        Me.lnkProgress.Hide()
        Me.btnStartBackup.Show()
    End Sub

    ''' <summary>
    ''' The folder follows the current cloud item's type, so types without a folder pass an empty
    ''' path.
    ''' </summary>
    Private Sub lnkOpenFolder_LinkClicked(sender As Object, e As EventArgs)
        ' Open the folder that matches the backup type
        UIHelper.OpenFolderAndSelectItems(BackupFolderOf(Me.m_Dev.CloudItem.Type), True)
    End Sub

    Private Sub btnStartBackup_Click(sender As Object, e As EventArgs) Handles btnStartBackup.Click
        Me.ShowBackuping()
        ' OnBackup calls ShowBackuping again; the second call lays out the same controls in the
        ' same places.
        Me.OnBackup(m_Dev, AirCloudType.Backup, New AirCloud)
    End Sub

    ''' <summary>
    ''' Only the text changes; ShowBackupSuccess decides visibility and position.
    ''' </summary>
    Private Sub RefreshVideoGuide()
        With Me.lnkVideoGuide
            .Text = Me.lang.AC_VIDEO_ICON_TEXT
        End With
    End Sub

    Private Sub OnDeviceAppVersionChanged(sender As Object, e As AirEventArgs)
        Me.RefreshVideoGuide()
    End Sub

    ''' <summary>
    ''' Rebuilds the interface; the remove-then-add in SetInterface keeps the CloudRecover hook
    ''' single.
    ''' </summary>
    Private Sub OnUserInfoRefresh()
        Me.SetInterface()
    End Sub

    ''' <summary>
    ''' 视频引导事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lnkVideoGuide_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

    End Sub

    Private Sub AutoLogin(ByVal handler As ParameterizedThreadStart, ByVal objParas As Object)


    End Sub

    Private Sub AutoLoginManageAccount(objObject As Object)

    End Sub
    Private Sub AutoLoginExchanged(objObject As Object)
    End Sub


#End Region

End Class
