''' <summary>
''' Hosts one Android device's tools in a window: a chooser between the input method and screen
''' mirroring, the mirrored screen, an embedded cloud panel and a title showing the device's name,
''' which can be edited. A choice in the chooser builds the matching view in pnlMain on first use,
''' then adds and selects its tab. Removing a tab from atcTabControl disposes that view and clears
''' its field, so the next choice builds a fresh one. Tab selection and the mirror tab's closing are
''' re-raised to listeners. A rename runs on a worker thread and reports back through BeginInvoke,
''' and mEditStatus keeps edits from overlapping.
''' </summary>
Public Class frmAirTabControl
    Inherits quameVik.Components.tbBaseGuiForm
    ''' <summary>
    ''' Nothing until ShowAirMirror first runs, and again after CloseAirMirror; FormClosing only
    ''' offers to close mirroring while it is set.
    ''' </summary>
    Private mInlineVNC As frmInlineVNC
    Private mSelectControl As ucImeMirrorSelect
    ''' <summary>
    ''' CloseAirIme closes, disposes and clears it; a second call with nothing set returns at once.
    ''' </summary>
    Private mAirIme As ucAirIme
    ''' <summary>
    ''' Whether pnlTop is shown; set from the constructor's argument and by HideTitle.
    ''' </summary>
    Private mShowTitle As Boolean
    Public Event OnSelectionChanged As EventHandler
    ''' <summary>
    ''' Raised with the tab control's arguments when the Mirror tab is being closed.
    ''' </summary>
    Public Event OnAirMirrorConnectStatusChanged As EventHandler(Of quameVik.Android.AirEventArgs)
    ''' <summary>
    ''' Shared by every instance and read only while still Nothing, so later windows reuse the image
    ''' loaded first.
    ''' </summary>
    Private Shared imgTarget As Image
    Private Shared mWanDataIcon As Image

    ''' <summary>
    ''' blnShowTitle False hides pnlTop.
    ''' </summary>
    Public Sub New(application As IApplication, dev As quameVik.Android.AirDevice, Optional blnShowTitle As Boolean = True)

        ' 此调用是设计器所必需的。
        InitializeComponent()
        If imgTarget Is Nothing Then
            imgTarget = Drawing.Bitmap.FromFile(IO.Path.Combine(quameVik.Properties.Settings.LocalDirectory, "img", "tab", "window_icon_mirror.png"))
        End If
        RefreshDeviceStatus()

        Me.pnlFileManagement.BackColor = quameVik.Components.tbGUISettings.BackColor
        Me.pnlTop.BackColor = quameVik.Components.tbGUISettings.BackColor
        Me.pnlDialog.BackColor = quameVik.Components.tbGUISettings.BackColor
        Me.pnlAirCloud.BackColor = quameVik.Components.tbGUISettings.BackColor
        ' A form can only be added to a panel once TopLevel is False.
        Me.pnlAirCloud.Controls.Add(New frmAirCloud(dev) With {.TopLevel = False, .Dock = DockStyle.Fill, .Visible = True})
        Me.ControlBox = False
        Me.MinimizeBox = False

        ' A device with no name gets an empty title; later status changes replace it with the
        ' nickname.
        Title = If(dev.Name, "")
        mApp = application
        mDev = dev
        ' The socket's owner can report other devices too, so the handler filters by serial
        ' number.
        AddHandler dev.AirSocket.Owner.DeviceStatusChanges, AddressOf OnDeviceStatusChanges
        Me.mShowTitle = blnShowTitle
        If Me.mShowTitle = False Then
            Me.SetTitleVisible(mShowTitle)
        End If

        AddHandler Me.FormClosing, AddressOf frmAirTabControl_FormClosing

        AddHandler atcTabControl.Closeing, AddressOf atcTabControl_Closeing
        AddHandler atcTabControl.SelectedChanged, AddressOf atcTabControl_SelectedChanged
        AddHandler atcTabControl.Remove, AddressOf atcTabControl_Remove

        Me.SuspendLayout()
        Me.ResumeLayout()
        ' The chooser goes up first, so it covers pnlMain until a tool is picked.
        ShowSelect()
        InitTabs()
    End Sub
    Private Sub RefreshDeviceStatus()
    End Sub

    ''' <summary>
    ''' A user's close only hides the window and the instance with its tabs stays alive for reuse;
    ''' the program's exit or the system's shutdown closes it.
    ''' </summary>
    Private Sub frmAirTabControl_FormClosing(sender As Object, e As FormClosingEventArgs)
        ' Any other reason, such as application exit or Windows shutdown, passes through and
        ' really closes the form.
        If e.CloseReason <> CloseReason.UserClosing Then Return
        ' Mirroring goes on behind the hidden window unless the settings close it (or, asked, the user does).
        Dim closeType As CloseVNCType = My.Settings.CloseAirMirror
        ' AndAlso binds tighter than OrElse. With a mirror open, DirectClose removes the tab at
        ' once, and None shows the dialog and removes it only on Yes. Any other setting keeps
        ' mirroring. Removing the tab is what disposes the mirror, through atcTabControl_Remove.
        If mInlineVNC IsNot Nothing AndAlso (closeType = CloseVNCType.DirectClose OrElse closeType = CloseVNCType.None AndAlso
            tbMessageBox.ShowDialog(Me, Title, "Close AirMirror?", MessageBoxButtons.YesNo) = DialogResult.Yes) Then RemoveButtonType(AirTabControlButtonType.Mirror)
        Me.Visible = False
        ' Without the cancel, the hidden form would still be closed and disposed.
        e.Cancel = True
    End Sub
    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
    End Sub

    Private Sub atcTabControl_Closeing(sender As Object, e As quameVik.Android.AirEventArgs(Of AirTabControlButtonType, Boolean))
        ' Only the Mirror tab's closing is passed on; other tabs close without notice.
        Select Case e.Parameter1
            Case AirTabControlButtonType.Mirror
                RaiseEvent OnAirMirrorConnectStatusChanged(sender, e)

        End Select
    End Sub
    Private Sub atcTabControl_SelectedChanged(sender As Object, e As EventArgs)
        ' Cached so that SelectedTabType can answer without asking the tab control.
        mSelectedType = atcTabControl.SelectedButtonType
        ShowTab(mSelectedType)

        ' Listeners hear of the change only after the new tab is shown.
        RaiseEvent OnSelectionChanged(sender, e)
    End Sub
    Private mApp As IApplication
    Private mDev As quameVik.Android.AirDevice
    Private mPhoneCall As frmPhoneCall
    ''' <summary>The phone call tab, shown first so that its dial pad is laid out when the number reaches it.</summary>
    Public Sub ShowPhoneCall(contact As quameVik.CoreFoundation.Contact, strPhone As String)
        SelectButtonType(AirTabControlButtonType.PhoneCall)
        OpenPhoneCall(strPhone)
    End Sub
    Private Sub atcTabControl_Remove(sender As Object, e As quameVik.Android.AirEventArgs(Of AirTabControlButtonType))
        Dim mType = e.Parameter1
        ' Office and any type not listed need no cleanup here. The mirror and input method views
        ' are disposed, so the next choice builds them anew.
        Select Case mType
            Case AirTabControlButtonType.Office

            Case AirTabControlButtonType.Mirror
                CloseAirMirror()
            Case AirTabControlButtonType.AirIME
                CloseAirIme()
        End Select
    End Sub

    Public Sub AddButtonType(type As AirTabControlButtonType)
        Me.atcTabControl.AddButton(type)
    End Sub


    Public Sub SelectButtonType(type As AirTabControlButtonType)
        Me.atcTabControl.SelectButtonType(type)
    End Sub
    Public Sub RemoveButtonType(type As AirTabControlButtonType)
        Me.atcTabControl.RemoveButton(type)
    End Sub
    Public Sub RefreshButtonText(type As AirTabControlButtonType, strText As String)
        Me.atcTabControl.RefreshButtonText(type, strText)
    End Sub
    Public Sub RefreshAllButton()
        Me.atcTabControl.ResetButtons()
    End Sub
    Public Sub SetButtonText(buttonType As quameVik.Android.AirTargetType, strText As String)
        ' Sets the text of the tab control as a whole, not of one button, and then rebuilds the
        ' buttons.
        Me.atcTabControl.Text = strText
        atcTabControl.ResetButtons()
    End Sub
    ''' <summary>The choice of the device's tools: the input method or mirroring.</summary>
    Private Sub ShowSelect()
        ' Built only once, so the SelectedChanged handler is never attached twice.
        If mSelectControl Is Nothing Then
            mSelectControl = New ucImeMirrorSelect() With {.Dock = DockStyle.Fill}
            AddHandler mSelectControl.SelectedChanged, AddressOf mSelectControl_SelectedChanged
            Me.pnlMain.Controls.Add(mSelectControl)
        End If
        ' Later calls only raise the chooser above the views already in pnlMain.
        mSelectControl.BringToFront()
    End Sub

    Private Sub mSelectControl_SelectedChanged(sender As Object, e As EventArgs)
        ' Any selection other than AirMirror opens the input method.
        If mSelectControl.SelectedType = ImeMirrorSelectType.AirMirror Then ShowAirMirror() Else ShowAirIme()
    End Sub

    Public Sub ShowAirIme()
        OpenAirIme()
    End Sub

    ''' <summary>The input method and the dial pad in this window: frmAirTabControl.ImeAndPhoneCall.vb.</summary>
    Partial Private Sub OpenAirIme()
    End Sub

    Partial Private Sub OpenPhoneCall(strPhone As String)
    End Sub

    Public Sub CloseAirIme()
        If mAirIme Is Nothing Then Return
        ' Closed before it is disposed; clearing the field makes a second call return at once.
        mAirIme.CloseAirIme()
        mAirIme.Dispose()
        mAirIme = Nothing
    End Sub

    ''' <summary>The phone's screen in this window, made once and then brought to the front.</summary>
    Private Sub ShowAirMirror()
        ' Later calls reuse the existing view instead of building a second frmInlineVNC.
        If mInlineVNC Is Nothing Then
            mInlineVNC = New frmInlineVNC(mDev, Me, mApp) With {.Dock = DockStyle.Fill}
            Me.pnlMain.Controls.Add(mInlineVNC)
            mInlineVNC.Show()
        End If
        mInlineVNC.BringToFront()
        ' The tab is added and selected on every call, so picking mirroring again switches back to
        ' its tab.
        AddButtonType(AirTabControlButtonType.Mirror)
        SelectButtonType(AirTabControlButtonType.Mirror)
    End Sub
    Private Sub OnAirMirrorConntecStatusChanged(sender As Object, e As quameVik.Android.AirEventArgs)
        SetButtonText(AirTabControlButtonType.Mirror, LanguageInterface.GetInstance().GetWord("WORD_SCREEN_MIRROR"))
        Dim blnShow = e.BooleanValue
        If blnShow Then
            ' The same icon file the constructor loads, with the path built by a backslash format
            ' instead of Path.Combine. It is loaded only when the mirror is shown and no instance
            ' has loaded it yet.
            If imgTarget Is Nothing Then
                imgTarget = Drawing.Bitmap.FromFile(String.Format("{0}\img\tab\window_icon_mirror.png", quameVik.Properties.Settings.LocalDirectory))
            End If
        End If
    End Sub
    Private Sub mInlineVNC_Remove(sender As Object, e As EventArgs)
    End Sub

    Private Sub mInlineVNC_Close(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>The input method closed itself: its tab goes (and the tab's removal disposes it).</summary>
    Private Sub mAirIMEVNC_Close(sender As Object, e As EventArgs)
        RemoveButtonType(AirTabControlButtonType.AirIME)
    End Sub
    Private Sub CloseAirMirror()
        If mInlineVNC Is Nothing Then Return
        ' Disposing takes the control out of pnlMain; clearing the field lets ShowAirMirror build
        ' a fresh one.
        mInlineVNC.Dispose()
        mInlineVNC = Nothing
    End Sub


    Public Shadows Property Title As String
        Get
            ' The title is held only in lblUserName. Shadows hides the base form's Title, so
            ' callers typed as the base class reach the base member instead.
            Return Me.lblUserName.Text
        End Get
        Set(value As String)
            Me.lblUserName.Text = value
        End Set
    End Property
    ''' <summary>
    ''' 抬头是否可见
    ''' </summary>
    Public Shadows Property TitleVisible As Boolean
        Get
            Return False
        End Get
        Set(value As Boolean)
        End Set
    End Property

    ''' <summary>The title shows the phone's name as it is now.</summary>
    Private Sub OnDeviceStatusChanges(sender As Object, e As quameVik.Android.AirDeviceStatusArgs)
        ' The event can arrive off the UI thread, so the title is set through BeginInvoke. Events
        ' for another serial number, or arriving before the handle exists, are ignored.
        If e.Device.SerialNumber = mDev.SerialNumber AndAlso Me.IsHandleCreated Then Me.BeginInvoke(Sub() Title = e.Device.NickName)
    End Sub
    ''' <summary>
    ''' 第一次change 在生命周期结束时发出的回调
    ''' </summary>
    Private Sub OnCallBack(sender As Object, e As quameVik.Android.AirEventArgs)
    End Sub
    Public Shadows Sub HideTitle()
        Me.mShowTitle = False
        SetTitleVisible(mShowTitle)
    End Sub
    Private Sub SetTitleVisible(blnVisible As Boolean)
        Me.pnlTop.Visible = blnVisible
    End Sub
    Private Sub atcTabControl_Remove(sender As Object, e As quameVik.Android.AirEventArgs)

    End Sub

    Private Sub atcTabControl_Closeing(sender As Object, e As quameVik.Android.AirEventArgs)

    End Sub


    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>The phone's name becomes editable in the title; a second click ends the edit.</summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' A second click while editing ends the edit. Its EventArgs is not a KeyEventArgs, so the
        ' key filter in endEdit_Click lets it through.
        If mEditStatus = EditNameStatus.Editing Then
            endEdit_Click(sender, e)
            Return
        End If
        mEditStatus = EditNameStatus.Editing
        ' The box starts with the current title, so pressing Enter without changes ends the edit
        ' with no rename.
        txtEditName.Text = Title
        txtEditName.Visible = True
        txtEditName.BringToFront()
        txtEditName.Focus()
    End Sub

    ''' <summary>Enter or leaving the box ends the edit: a new name goes to the phone, an empty one is refused.</summary>
    Private Sub endEdit_Click(sender As Object, e As EventArgs) Handles txtEditName.KeyDown, txtEditName.Leave
        ' Among key presses only Enter ends the edit, while Leave and button clicks always do. The
        ' Editing check drops a Leave that follows an edit already ended.
        If mEditStatus <> EditNameStatus.Editing OrElse (TypeOf e Is KeyEventArgs AndAlso CType(e, KeyEventArgs).KeyCode <> Keys.Enter) Then Return
        txtEditName.Visible = False
        Dim strName As String = txtEditName.Text.Trim()
        ' Names are compared trimmed. With the title "Pixel", typing "  Pixel " ends the edit with
        ' no call to the phone, and a name of only blanks counts as empty and fails.
        If strName = "" Then
            ShowEditFailed()
        ElseIf strName = Title Then
            ShowEndLoading()
        Else
            SetDeviceName(strName)
        End If
    End Sub

    ''' <summary>
    ''' None by default. It is Loading while a rename is in flight, with btnEdit disabled so no new
    ''' edit can start.
    ''' </summary>
    Private mEditStatus As EditNameStatus

    Private Enum EditNameStatus
        None
        Editing
        Loading
    End Enum

    Private Sub ShowEditSuccess()
        ' The title takes the device's NickName as it stands after the call, not the typed text.
        Title = mDev.NickName
        ShowEndLoading()
    End Sub
    Private Sub ShowEditFailed()
        ShowFadeOutNotifier("The name was not changed.")
        ShowEndLoading()
    End Sub
    Private Sub ShowEndLoading()
        mEditStatus = EditNameStatus.None
        btnEdit.Enabled = True
    End Sub
    Private Sub SetDeviceName(strNewName As String)
        mEditStatus = EditNameStatus.Loading
        btnEdit.Enabled = False
        ' The rename runs off the UI thread so the window stays responsive; IsBackground lets the
        ' process exit without waiting for it.
        Call New Threading.Thread(Sub()
                                      Try
                                          mDev.AirSocket.SetDeviceName(strNewName)
                                          ' Results go back through BeginInvoke because the status
                                          ' and the controls belong to the UI thread.
                                          Me.BeginInvoke(New MethodInvoker(AddressOf ShowEditSuccess))
                                      Catch ex As Exception When TypeOf ex Is Net.WebException OrElse TypeOf ex Is InvalidOperationException
                                          Logger.WriteLine(ex)
                                          Me.BeginInvoke(New MethodInvoker(AddressOf ShowEditFailed))
                                      End Try
                                  End Sub) With {.IsBackground = True}.Start()
    End Sub
    Private mSelectedType As AirTabControlButtonType

    Public ReadOnly Property SelectedTabType As AirTabControlButtonType
        Get
            ' Holds the enum's default value until the tab control first reports a selection.
            Return mSelectedType

        End Get
    End Property


    Private Sub frmAirTabControl_TextChanged(sender As Object, e As EventArgs)
    End Sub
    Private mCanLimitDeviceNameLength As Boolean

End Class
