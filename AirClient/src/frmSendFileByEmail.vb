' Lets the user write an email, attach local files and send it over SMTP from a worker thread.
' Files come in through the file dialog or by dropping them on the main panel. AddFiles keeps only
' existing files that are within the size limit and not already attached, and counts them against
' a per-mail limit. Each accepted file is registered with PhoneFileMgr and stored in three
' dictionaries keyed by its file key, and mTasks supplies the attachments at send time. The result
' is passed back to the UI thread, which reports any failure, clears the form and shows either the
' success panel or the email view again.
Imports quameVik.Android
Imports quameVik.Components
Imports System.IO
Imports quameVik.Android.ContentType
Imports quameVik.CoreFoundation
Imports System.Net.Mail
Imports System.ComponentModel
Imports System.Threading

Public Class frmSendFileByEmail
    Inherits frmAirBase
    
    ''' <summary>
    ''' Holds the key that the last SaveFileItem call returned; AddTaskToCache reads it, so the list
    ''' overload of AddTask must set it before any caching.
    ''' </summary>
    Private mFileKey As String
    Private mCurrentView As ViewStyle

    Private Enum ViewStyle
        Email = 0
        Success = 1
    End Enum

    Public Sub New(application As IApplication, parent As frmAirMirrorHome)
        MyBase.New(application)

        InitializeComponent()

        Me.Dock = DockStyle.Fill
        rtxtContent.InnerControl.Font = New Font("Microsoft Yahei", 11)
        Me.mParent = parent
    End Sub

    Private mHasCancel As Boolean
    ''' <summary>
    ''' Maps each PhoneFileMgr key to a file key; its values are the only attachments
    ''' ThreadSendEmail adds to the message.
    ''' </summary>
    Private mTasks As Dictionary(Of String, String)
    ''' <summary>
    ''' Both this map and mFilesToSend go from file key to item info; AddFiles uses mFilesToSend to
    ''' skip a file that is already attached.
    ''' </summary>
    Private mTaskPaths As Dictionary(Of String, MultiThreadDownloadItemInfo)
    Private mFilesToSend As Dictionary(Of String, MultiThreadDownloadItemInfo)
    Private pnlDragDrop As TransparentPanel
    Private mGuide As frmSendMailGuide
    Private mStateMgr As ContactStateMgr
    Private mParent As frmAirMirrorHome
    Private mCanChangeToEmail As Boolean
    ''' <summary>
    ''' The current count rises by one for each accepted file and is reset by Clear; BrowseFile and
    ''' Panel_DragDrop compare it with the maximum.
    ''' </summary>
    Private mMaxAttachmentCount As Integer
    Private mCurrentAttachmentCount As Integer
    Private shadowFrm As tbBaseGuiForm

    Protected Overrides Sub SetInterface()
        MyBase.SetInterface()
    End Sub

    Protected Overrides Sub InitControls()
        ' Lets ChangeToEmail switch views once only.
        mCanChangeToEmail = True
        ' The maps are created before any handler is attached, because AddFiles, AddTaskToCache
        ' and ThreadSendEmail all read them.
        mFilesToSend = New Dictionary(Of String, MultiThreadDownloadItemInfo)
        mTaskPaths = New Dictionary(Of String, MultiThreadDownloadItemInfo)()
        mTasks = New Dictionary(Of String, String)()
        ' With AcceptsTab off, Tab moves the focus out of the body instead of typing a tab
        ' character.
        rtxtContent.InnerControl.AcceptsTab = False
        AddHandler btnNew.Click, AddressOf Me.btnNew_Click
        AddHandler btnSend.Click, AddressOf Me.btnSend_Click
        AddHandler picAttachment.Click, AddressOf Me.BrowseFile
        AddHandler lblAttachment.Click, AddressOf Me.BrowseFile
        ' DragEnter must set an effect other than None, or WinForms never raises DragDrop on the
        ' panel.
        AddHandler pnlMain.DragEnter, AddressOf Me.Panel_DragEnter
        AddHandler pnlMain.DragDrop, AddressOf Me.Panel_DragDrop
        GesturesMgr.AddHover(btnRemove, picUploading, lblFileName, lblSize, lblSpeed)
        SetPanelShadow(Me.pnlContent)
        SetPanelShadow(Me.rtxtContent)
        SetPanelShadow(Me.tlpMain)
        AddHandler btnCancel.Click, AddressOf Me.btnCancel_Click

        picUploading.Image = My.Resources.file_transfer_file
        lblFileName.Font = New Font("Arial", 9)
        lblSize.Font = lblFileName.Font
        lblSpeed.Font = lblFileName.Font
        ' SwitchView toggles only pnlSuccess, so the email view is whatever shows when that panel
        ' is hidden.
        pnlFile.Visible = False
        lblSendInfo.Font = New Font("Arial Unicode MS", 11)
        pnlSuccess.Visible = False
        SwitchView(ViewStyle.Email)
        mGuide = GetGuide(Me.Application, GetType(frmSendMailGuide))

        'https://support.google.com/mail/answer/6584?hl=en
        'Max attachment size for gmail and yahoo mail
        mMaxAttachmentCount = CInt(Math.Floor(24 * 1024 * 0.8 / (Contact.QUAMEVIK_PREMIUM_FILE_SIZE / MEGA_BYTE)))
        ' The limit above is 24*1024*0.8 divided by the premium file size in megabytes, rounded
        ' down; for example, a ratio of 100 gives 19660.8/100 = 196.6, so 196 files.
        Me.mCurrentAttachmentCount = 0
        UpdateAttachmentLimitInfo(True)
        mGuide.ShowGuide()

    End Sub

    Private Sub InitWebBrowser(ByRef wb As tbWebBrowserEx)
        With wb

        End With
    End Sub

    ''' <summary>
    ''' Current image max size
    ''' </summary>
    Private Function GetMaxFileSize() As Long
        ' The limit is the same for every account; AddFiles rejects only files strictly larger
        ' than it, so a file of exactly this size is accepted.
        Return GMAIL_ATTACHMENT_SIZE_LIMIT

    End Function

    Private Sub lnkMsg_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        BrowseFile()
    End Sub

    ''' <summary>
    ''' Browse current computer to find the file
    ''' </summary>
    Private Sub BrowseFile()
        ' The limit is tested once, before the dialog opens; AddFiles then takes every qualifying
        ' file in the selection and only increments the count.
        If mCurrentAttachmentCount >= mMaxAttachmentCount Then
            ShowAttachmentLimit()
            Return
        End If

        ' A cancelled dialog returns without changing anything.
        If Not ofdAttachments.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Return
        AddFiles(ofdAttachments.FileNames)
    End Sub

    ''' <summary>
    ''' Attaches the files chosen in the dialog or dropped on the page.
    ''' </summary>
    Private Sub AddFiles(files As String())
        Dim blnIsAdded As Boolean
        ' File.Exists is false for folders and for missing paths, so a dropped folder adds
        ' nothing.
        For Each strFilePath As String In files.Where(AddressOf File.Exists)
            Dim f As New FileInfo(strFilePath)
            'Ignore files if its size overstep the limit size
            Dim lngMaxSize As Long = GetMaxFileSize()
            If f.Length > lngMaxSize Then

                Dim info As MultiThreadDownloadItemInfo = GetAttachmentInfo(strFilePath)
                ' Debug.Assert and the expression inside it run only in DEBUG builds; the lookup
                ' above runs in every build.
                Debug.Assert(info IsNot Nothing AndAlso info.File IsNot Nothing AndAlso info.File.Length > lngMaxSize, "Ignore files if its size overstep the limit size")

                ShowExceedMaxFileSize(lngMaxSize)
                Continue For
            End If

            'Ignore the file if already exist
            If mFilesToSend.ContainsKey(GetFileKey(f)) Then Continue For

            ' Duplicates were skipped just above using the same GetFileKey value that
            ' AddTaskToCache stores, so a file chosen twice is counted once.
            AddTask(GetAttachmentInfo(f.FullName), True)
            mCurrentAttachmentCount += 1
            UpdateAttachmentLimitInfo(True)
            blnIsAdded = True
        Next
        ' Only when at least one file was accepted do the Send button, the guide and its messages
        ' change; if every file was rejected, the form stays as it was.
        If blnIsAdded Then
            btnSend.Enabled = True
            UpdateAttachmentLimitInfo()
            mGuide.Hide()
            Application.RemoveSendMailGuideMsgs()
        End If

    End Sub

    Private Sub ShowAttachmentLimit()
        Dim objMsg As New AirMsgInfo
        objMsg.ContainFile = False
        objMsg.TimeOut = 5
        objMsg.Text = TextManager.Instance.APP_TEXT("MORE_ALLOWED_PER_EMAIL")
        Me.Application.MessageManager.Add(objMsg)
    End Sub

    Private Sub ShowExceedMaxFileSize(lngMaxSize As Long)
        Dim objMsg As New AirMsgInfo
        objMsg.ContainFile = False
        objMsg.TimeOut = 5
        Dim strMaxSize As String = MathHelper.GetFileSizeSuffix(lngMaxSize)
        ' The size limit, formatted with its unit, fills the placeholder in the localized text.
        objMsg.Text = String.Format(TextManager.Instance.APP_TEXT("DOC_GOT_THROTTLED"), strMaxSize)
        Me.Application.MessageManager.Add(objMsg)

    End Sub

    Private Sub ShowGoPremium(dev As AirDevice)
        ' Opens the upgrade form for the given device with a back-type notification; dev must not
        ' be Nothing, since its UserName is read.
        Me.Application.PushFrm(Me, GetType(frmUpgrade), quameVik.CoreFoundation.NotificationMessage.TYPE_BACK, False, dev, dev.UserName)

    End Sub

    Private Sub AutoLogin(handler As ParameterizedThreadStart, objParas As Object)
        Dim bg As System.ComponentModel.BackgroundWorker = New System.ComponentModel.BackgroundWorker()
        ' The handler runs on the worker's thread-pool thread, and no completion handler is
        ' attached, so nothing returns to the UI thread.
        AddHandler bg.DoWork, Sub(s, ev) handler(ev.Argument)

        bg.RunWorkerAsync(objParas)
    End Sub

    Private Sub AutoLoginManageAccount(objObject As Object)
        Me.Application.SyncClient.ManageSocialsSummary()
    End Sub

    Private Sub OnFileTransfer(sender As Object, e As AirFileArgs)
        If e Is Nothing OrElse e.Updates Is Nothing OrElse e.Updates.Count = 0 Then Return
        ' Items arriving here are added with blnIsNew False, so they are not cached, never enter
        ' mTasks and are not attached to outgoing mail.
        AddTask(e.Updates, e.SourceDevice.DeviceID, False, e.Data, TypeHelper.DateTimeToUnixTime(DateTime.Now))
    End Sub

    Private Sub OnTaskAdd(item As MultiThreadDownloadItem)
    End Sub

    Private Sub AddTask(itemInfo As MultiThreadDownloadItemInfo, blnIsNew As Boolean)
        ' The device id comes from the hash of the current time. When blnIsNew is True the inner
        ' call has already cached the item, and the ContainsKey guards make the second
        ' AddTaskToCache change nothing.
        AddTask(New List(Of MultiThreadDownloadItemInfo)(New MultiThreadDownloadItemInfo() {itemInfo}), String.Format("HostTransfer_{0}", Now.GetHashCode), blnIsNew)
        AddTaskToCache(itemInfo)
    End Sub


    Private Sub AddTask(itemInfos As List(Of MultiThreadDownloadItemInfo), strDeviceID As String, blnIsNew As Boolean, Optional strOrder As String = "1", Optional lngTime As Long = 0)
        For Each item In itemInfos
            ' The key returned here becomes mFileKey, which AddTaskToCache uses as the mTasks key.
            Dim strKey As String = Me.Application.PhoneFileMgr.SaveFileItem(item, New Uri("mailto:"))
            mFileKey = strKey

            Dim filePath As String = item.File.FullName

            'Update file info
            If Not item.DestinationPath = filePath Then
                item.DestinationPath = filePath
                Me.Application.FileMgr.OnFileItemUpdated(item)
                SaveFile(strKey, filePath)
            End If

            If blnIsNew Then
                AddTaskToCache(item)
            End If
        Next
    End Sub


    Private Sub AddTaskToCache(itemInfo As MultiThreadDownloadItemInfo)

        Dim strKey As String = GetTaskKey(itemInfo)
        ' If mFileKey or the task key is Nothing, Dictionary.ContainsKey throws
        ' ArgumentNullException.
        If Not mTasks.ContainsKey(mFileKey) Then
            mTasks.Add(mFileKey, strKey)
        End If
        If Not mTaskPaths.ContainsKey(strKey) Then
            mTaskPaths.Add(strKey, itemInfo)
        End If
        If Not mFilesToSend.ContainsKey(strKey) Then
            mFilesToSend.Add(strKey, itemInfo)
        End If
    End Sub

    Private Function GetTaskKey(item As MultiThreadDownloadItemInfo) As String
        ' A Nothing result here would make the ContainsKey calls in AddTaskToCache throw.
        If item Is Nothing OrElse item.File Is Nothing Then Return Nothing
        Return GetFileKey(item.File)
    End Function

    Private Sub OnDownloading(sender As Object, e As MultiThreadDownloadEventArgs)
    End Sub

    Private Sub OnDownloaded(sender As Object, e As MultiThreadDownloadCompletedEventArgs)
    End Sub

    Private Sub PreUploadFile()

    End Sub

#Region " Send Email "

    ''' <summary>
    ''' The message is built and sent on a worker thread; its result is shown when it is known.
    ''' </summary>
    Private Sub btnSend_Click(sender As Object, e As EventArgs)
        ' Hides the parent's web view before the send starts.
        mParent.tbWeb.Visible = False
        SendEmail()

    End Sub

    Private Sub SendEmail()

        ' The fields are read here on the UI thread, because WinForms controls may only be used
        ' from the thread that created them.
        Dim strContent As String = rtxtContent.InnerControl.Text
        Dim strSubject As String = txtSubject.Text
        Dim email As String = txtEmail.Text
        ' ThreadSendEmail unpacks this array in the same order: body, subject, address.
        ThreadPool.QueueUserWorkItem(AddressOf Me.ThreadSendEmail, (New Object() {strContent, strSubject, email}))

    End Sub

    Private Sub ThreadSendEmail(obj As Object)
        Dim paras As Object() = obj
        Dim strContent As String = CStr(paras(0))
        Dim strSubject As String = CStr(paras(1))
        Dim strTo As String = CStr(paras(2))
        Try
            Dim mMsg As New System.Net.Mail.MailMessage
            mMsg.Subject = strSubject
            mMsg.Body = strContent
            ' An empty address raises ArgumentException and a malformed one raises
            ' FormatException; both are caught below.
            mMsg.To.Add(strTo)

            ' Each file key is turned into a path through PhoneFileMgr.GetFileKey before it is
            ' attached.
            For Each key As String In mTasks.Values
                Dim strPath As String = Me.Application.PhoneFileMgr.GetFileKey(key)
                mMsg.Attachments.Add(New Attachment(strPath))
            Next
            ' The server is the one of the program's settings (system.net/mailSettings).
            Using smtp As New SmtpClient()
                smtp.Send(mMsg)
            End Using
            ' BeginInvoke runs the result on the UI thread, OnSuccess first and then OnUpLoadInfo.
            Me.BeginInvoke(Sub()
                               OnSuccess()
                               OnUpLoadInfo(AirUploadInternetErrorCode.Succeed)
                           End Sub)

        Catch ex As Exception
            ' A missing or bad address is an illegal mail; the server's refusal an SMTP error.
            Dim code As AirUploadInternetErrorCode = If(TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException, AirUploadInternetErrorCode.IllegalMailErr,
                                                        If(TypeOf ex Is SmtpException, AirUploadInternetErrorCode.SmtpErr, AirUploadInternetErrorCode.NOCONNECTION))
            ' For example, an SmtpException becomes SmtpErr, while a FileNotFoundException from a
            ' missing attachment matches neither test and becomes NOCONNECTION.
            Me.BeginInvoke(Sub() OnUpLoadInfo(code))
        End Try
    End Sub

    Private Sub OnSuccess()
        pbUpload.Visible = False
        Me.rtxtContent.InnerControl.Text = ""
        CheckLogInAccount()

    End Sub

    ''' <summary>
    ''' Whatever the code, the form is cleared; a sent mail shows the success view, a failure the email view.
    ''' </summary>
    Private Sub OnUpLoadInfo(intCode As Integer)
        ' The Integer code is compared with the AirUploadInternetErrorCode values.
        Select Case intCode
            Case AirUploadInternetErrorCode.FileSizeLimitErr
                UploadLimitInfo = UploadLimitInfo.AttachmentFileInfo
                UploadLimitInfo.Title = "FILE_TRANSFER_FILE_TOO_LARGE_TITLE"
                UploadLimitInfo.Message = "FILE_TRANSFER_FILE_TOO_LARGE_MSG"
                UploadLimitHandler(Me, UploadLimitInfo)
            ' ThreadSendEmail produces only IllegalMailErr, SmtpErr and NOCONNECTION from this
            ' list.
            Case AirUploadInternetErrorCode.NOCONNECTION,
                 AirUploadInternetErrorCode.StereotypeErr,
                 AirUploadInternetErrorCode.GMailRateLimitErr,
                 AirUploadInternetErrorCode.IllegalMailErr,
                 AirUploadInternetErrorCode.Err,
                 AirUploadInternetErrorCode.IllegalMailErr,
                 AirUploadInternetErrorCode.SmtpErr,
                 AirUploadInternetErrorCode.ServerErr
                Dim un As New AirIllegalResultInfo
                un.Title = "TRANSFER_FAILED_TITLE_EMAIL"
                un.Message = "TRANSFER_FAILED_MSG_EMAIL"
                IllegalMailHandler(Me, un)
            ' Success needs no message here; the view switch below shows the success panel.
            Case AirUploadInternetErrorCode.Succeed

        End Select

        Me.Clear()
        ' A code that matches no case shows no message, but the form is still cleared and returns
        ' to the email view.
        Me.SwitchView(If(intCode = AirUploadInternetErrorCode.Succeed, ViewStyle.Success, ViewStyle.Email))
    End Sub

    ''' <summary>
    ''' Only the body, the attachment lists and their count are reset. Subject and address keep
    ''' their values.
    ''' </summary>
    Private Sub Clear()
        rtxtContent.InnerControl.Text = String.Empty
        ' Emptying the maps and the count lets the same files be attached again; btnSend stays
        ' enabled.
        mFilesToSend.Clear()
        mTasks.Clear()
        mTaskPaths.Clear()
        mCurrentAttachmentCount = 0
        UpdateAttachmentLimitInfo()
        pnlFile.Visible = False
    End Sub

#End Region

#Region " Switch Panel "

    Private Sub btnNew_Click(sender As Object, e As EventArgs)
        Me.SwitchView(ViewStyle.Email)
    End Sub

    Private Sub SwitchView(view As ViewStyle)
        mCurrentView = view
        ' Records the view and shows pnlSuccess only for Success.
        pnlSuccess.Visible = view = ViewStyle.Success
    End Sub

#End Region

    ''' <summary>
    ''' Cancel current send task
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs)

    End Sub

    Public Sub ChangeToEmail()
        ' mCanChangeToEmail is set True only in InitControls, so only the first call switches
        ' views.
        If Me.mCanChangeToEmail Then
            SwitchView(ViewStyle.Email)
            Me.mCanChangeToEmail = False
        End If
    End Sub

    Private Sub btnSend_KeyDown(sender As Object, e As KeyEventArgs)
    End Sub

    Private Sub pnlMain_Resize(sender As Object, e As EventArgs)

    End Sub

    Private Sub WebBrowser_NewMessage(sender As tbWebBrowser, message As String)
    End Sub

    Private Sub LoadContact()

    End Sub

    Private mAllContacts As List(Of Contact)

    Private Sub OnDeviceChanged(sender As Object, e As AirEventArgs)
        mGuide.HideGuide()
    End Sub

    Private Sub OnLoadComplete(sender As Object, e As AirEventArgs)
        Dim src As AirDevice = CType(sender, AirDevice)
        ' Load events from any device other than the active one are ignored.
        If Not src Is Me.ActiveDevice Then Return

        ' The new List copies the contacts into a snapshot that later changes to the manager's
        ' collection do not affect.
        Dim conts As List(Of Contact) = New List(Of Contact)(Me.Application.ContactMgr.GetAllContacts)
        mAllContacts = conts

    End Sub


    Private Function GetContactsJson(blnSucceed As Boolean, _
                                     conts As List(Of Contact), _
                                     dev As AirDevice,
                                     ByRef blnIsEmpty As Boolean) As Object

    End Function

    Private Sub frmHomepage_SizeChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub WebBrowser_DragOver(sender As System.Object, e As System.Windows.Forms.HtmlElementEventArgs)
        ' Setting ReturnValue to False cancels the browser's default drag-over handling.
        e.ReturnValue = False


    End Sub

    Private Sub Panel_DragLeave(sender As Object, e As System.EventArgs)
    End Sub

    Private Sub Panel_MouseLeave(sender As Object, e As System.EventArgs)
    End Sub

    Private Sub Panel_DragEnter(sender As Object, e As DragEventArgs)
        e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub Panel_DragDrop(sender As Object, e As DragEventArgs)
        ' DragEnter accepts every drag, so drags that carry no file list are dropped here.
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then Return
        ' The same limit test as in BrowseFile, made before the dropped paths reach AddFiles.
        If mCurrentAttachmentCount >= mMaxAttachmentCount Then
            ShowAttachmentLimit()
        Else
            AddFiles(CType(e.Data.GetData(DataFormats.FileDrop), String()))
        End If
    End Sub

    Private Sub rtxtSMSMessage_Drop(sender As Object, e As DragEventArgs)

    End Sub

End Class
