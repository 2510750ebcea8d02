' Shows a pop-up notification that is not listed in the taskbar and does not take focus when
' shown. It has a title, a relative time, content, action buttons or a More strip, and an optional
' reply box. Property setters write into the designer controls and then re-run the matching
' refresh step; RefreshContent ends in RefreshButton, which sizes the panels and the form. Mouse
' hooks set mHasMouseEnter, which turns clicks into ClickForm and stops timCloseForm from raising
' AutoClose. Leaving the form clears that mark and restarts the close time through the CloseTime
' setter.
Imports System.ComponentModel
Imports System.Threading
Imports quameVik.Android

''' <summary>
''' Pop-up message form. Its layout hangs off mMaxHeight: the chosen button panel, and in Reply
''' style the reply panel, are bottom-aligned to it, and the form is resized to it. Owners act only
''' through the events below. ClickReply, ClickClose and AutoClose carry empty EventArgs, and so
''' does ClickAction for a sent reply, so a handler has to read state such as SendContent from the
''' form; ClickAction from an action button carries that button's ActionModel.
''' </summary>
Public Class frmCommonMsg
    Inherits frmMsgBase
#Region "Identification"

#Region "Property"
    Private mTdClickAction As Thread
    Private lnkContent As New LinkLabel
    ''' <summary>
    ''' 当前窗口被展示的次数 （如果展示只清掉一次的，则这个值一直等于1）
    ''' </summary>
    ''' <remarks></remarks>
    Private mNotifyCount As Integer
    ''' <summary>
    ''' 鼠标是否已关闭过弹出窗口
    ''' </summary>
    ''' <remarks></remarks>
    Private mHasMouseEnter As Boolean
    ''' <summary>
    ''' 无内容时的控件 最小高度
    ''' </summary>
    ''' <remarks></remarks>
    Private minNoContentHeight As Integer
    ''' <summary>
    ''' Holds the CtrlListAction created in RefreshControl. Being non-Nothing marks that this
    ''' control and mfrmMoreAction have already been built, so they are built once per form.
    ''' </summary>
    Private pnlButton As Panel
    Private mfrmMoreAction As frmMoreAction
    ''' <summary>
    ''' Maps a key to a button label. The first entry is matched against the texts of the
    ''' frmMoreAction buttons, and each later entry becomes a tbButtonMore named by its key.
    ''' </summary>
    Private mDicActionMore As Dictionary(Of String, String)
    ''' <summary>
    ''' Action list behind the button panels. Its Count decides which panel RefreshButton picks, and
    ''' InitButtonControl copies its texts onto the buttons.
    ''' </summary>
    Private mListAction As List(Of CommonMsgButton)
    ''' <summary>
    ''' 鼠标移到窗口时 窗口显示光标 （True默认 表示鼠标移到窗口时 窗口显示为可点击光标）
    ''' </summary>
    ''' <remarks></remarks>
    Private mblnFormCursor As Boolean
    ''' <summary>
    ''' 窗口自动关闭的时间 单位ms
    ''' </summary>
    ''' <remarks></remarks>
    Private minCloseTime As Integer
    Private mlistContent As List(Of CommonMsgContent)
    Public Property FormCursor As Boolean
        Get
            Return mblnFormCursor
        End Get
        Set(value As Boolean)
            mblnFormCursor = value
        End Set
    End Property
    ''' <summary>
    ''' The value is kept even when it is zero or less, so Form_MouseLeave and
    ''' txtSendContent_TextChanged can reassign it to restart the same countdown.
    ''' </summary>
    Public Property CloseTime As Integer
        Get
            Return minCloseTime
        End Get
        Set(value As Integer)
            minCloseTime = value
            ' Stopping before starting restarts the countdown from the full interval, even if the
            ' timer was already running. A value of zero or less only stops it, so AutoClose is
            ' never raised.
            If minCloseTime > 0 Then
                timCloseForm.Interval = minCloseTime
                timCloseForm.Stop()
                timCloseForm.Start()
            Else
                timCloseForm.Stop()
            End If
        End Set
    End Property
    Private mIconImageCircular As Boolean
    Public Property IconImageCircular As Boolean
        Get
            Return mIconImageCircular
        End Get
        Set(value As Boolean)
            mIconImageCircular = value
        End Set
    End Property
    ''' <summary>
    ''' Relative-time text worked out once in the Time setter. It is not recomputed as time passes;
    ''' only setting Time again refreshes it.
    ''' </summary>
    Private mstrTimeFrom As String
    Private mdtTime As Date
    Private mIconImage As Image

    Public Property IconImage As Image
        Get
            Return mIconImage
        End Get
        Set(value As Image)
            mIconImage = value
        End Set
    End Property
    Public Property Title As String
        Get
            Return Me.lblTitle.Text
        End Get
        Set(value As String)
            Me.lblTitle.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Setting Content re-runs the whole content layout, which also ends in RefreshButton.
    ''' </summary>
    Public Property Content As String
        Get
            Return Me.txtContent.Text
        End Get
        Set(value As String)
            Me.txtContent.Text = value
            RefreshContent()
        End Set
    End Property
    ''' <summary>
    ''' When this list is non-empty, RefreshContent builds the text from it instead of from Content.
    ''' </summary>
    Public Property ListContent() As List(Of CommonMsgContent)
        Get
            Return mlistContent
        End Get
        Set(value As List(Of CommonMsgContent))
            mlistContent = value
            RefreshContent()
        End Set
    End Property
    Private minContentMaxRowCount As Integer
    ''' <summary>
    ''' Also chooses the layout elsewhere: a value of 1 puts Content into the time label, and
    ''' together with mCanShowLink it moves the text to lnkContent.
    ''' </summary>
    Public Property ContentMaxRowCount As Integer
        Get
            Return minContentMaxRowCount
        End Get
        Set(value As Integer)
            minContentMaxRowCount = value
            RefreshContent()
        End Set
    End Property
    ''' <summary>
    ''' A positive value smaller than lblContent's font height is raised to that height in
    ''' RefreshContent, so rows are never shorter than one line of text.
    ''' </summary>
    Private minContentRowHeight As Integer
    Public Property Time As Date
        Get
            Return Me.mdtTime
        End Get
        Set(value As Date)
            ' For a Date, Nothing is the default value (Date.MinValue), so this branch treats an
            ' unset time as "no time" and clears the text.
            If value = Nothing Then
                Me.mdtTime = Nothing
                Me.mstrTimeFrom = String.Empty
            Else
                Me.mdtTime = value
                Dim lgTimeNow As Long = TsHelper.GetLongTime(Date.Now)
                Dim lgTimeOrigin As Long = TsHelper.GetLongTime(value)
                ' The branches are tried in order, and the first match wins. Equal values give no
                ' text, the same minute gives 刚刚, and a difference under 3600000 gives whole
                ' minutes rounded up. After that come the same day, yesterday, the
                ' EqualDateAndTimeHour case, and finally the full date.
                If lgTimeNow = lgTimeOrigin Then
                    Me.mstrTimeFrom = String.Empty
                ElseIf TsHelper.EqualDateToMinute(Date.Now, value) Then
                    Me.mstrTimeFrom = "刚刚"
                ElseIf lgTimeNow - lgTimeOrigin < 3600000 Then
                    ' Example: a difference of 20000 that crosses a minute boundary gives
                    ' Ceiling(20000/60000) = 1, which is 1分钟前. A difference of 330000 gives
                    ' Ceiling(5.5) = 6, which is 6分钟前.
                    Me.mstrTimeFrom = String.Format("{0}分钟前", CInt(Math.Ceiling((lgTimeNow - lgTimeOrigin) / (60 * 1000))))
                ElseIf TsHelper.EqualDateToDay(Date.Now, value) Then
                    Me.mstrTimeFrom = value.ToString("H:mm")
                ElseIf TsHelper.EqualDate(Date.Now, value.AddDays(1)) Then
                    Me.mstrTimeFrom = String.Format("昨天 {0}", value.ToString("H:mm"))
                ElseIf TsHelper.EqualDateAndTimeHour(Date.Now, value) Then
                    Me.mstrTimeFrom = String.Format("今天 {0}", value.ToString("H:mm"))
                Else
                    Me.mstrTimeFrom = value.ToString("yyyy/M/d H:mm")
                End If
            End If
            ' Pushes the new text into lblTimeFrom right away. In Reply style this also re-aligns
            ' the reply panel.
            RefreshTimeFrom()
        End Set
    End Property
    Public Property Device As AirDevice
    ''' <summary>
    ''' Setting the list copies its entries onto the buttons at once. The panel choice waits for the
    ''' next RefreshButton.
    ''' </summary>
    Public Property Action As List(Of CommonMsgButton)
        Get
            Return mListAction
        End Get
        Set(value As List(Of CommonMsgButton))
            mListAction = value
            InitButtonControl()
        End Set
    End Property
    Public Property HasMouseEnter As Boolean
        Get
            Return mHasMouseEnter
        End Get
        Set(value As Boolean)
            mHasMouseEnter = value
        End Set
    End Property
    Private mViewStyle As MsgViewStyle
    Public Enum MsgViewStyle
        Receive '接收
        Reply '回复
    End Enum
    ''' <summary>
    ''' Changing the style re-runs RefreshViewStyle. Only Reply style triggers a relayout there.
    ''' </summary>
    Public Property ViewStyle As MsgViewStyle
        Get
            Return mViewStyle
        End Get
        Set(value As MsgViewStyle)
            mViewStyle = value
            RefreshViewStyle()
        End Set
    End Property
    Private mMinHeight As Integer
    ''' <summary>
    ''' Height the form is sized to, taken from the designer height in the constructor. The button
    ''' and reply panels are bottom-aligned to it.
    ''' </summary>
    Private mMaxHeight As Integer
    Public Property SendContentPrompt As String
        Get
            Return Me.lblPrompt.Text
        End Get
        Set(value As String)
            Me.lblPrompt.Text = value
        End Set
    End Property
    Public Property SendContent As String
        Get
            Return Me.txtSendContent.Text
        End Get
        Set(value As String)
            Me.txtSendContent.Text = value
        End Set
    End Property
    Private mNoShow As Boolean
    Public Property NoHintVisible As Boolean
        Get
            Return Me.cbNoHint.Visible
        End Get
        Set(value As Boolean)
            Me.cbNoHint.Visible = value
        End Set
    End Property
    Public Property NoHintChecked As Boolean
        Get
            Return Me.cbNoHint.Checked
        End Get
        Set(value As Boolean)
            Me.cbNoHint.Checked = value
        End Set
    End Property

    Protected mCanAlwaysShowButton As Boolean
    Protected mMinShowMessageIndex As Integer
    ''' <summary>
    ''' 是否显示全部链接
    ''' </summary>
    ''' <remarks></remarks>
    Protected mCanShowLink As Boolean
    Protected mLinkUrl As String
    ''' <summary>
    ''' Set only by an Enter KeyDown in txtSendContent. KeyUp sends only when this is True, so an
    ''' Enter that started elsewhere is ignored.
    ''' </summary>
    Private blnKeyDownEnter As Boolean
#End Region

#Region "EventHandler"
    Public Event ClickAction As EventHandler
    Public Event ClickReply As EventHandler
    Public Event ClickForm As EventHandler
    Public Event DoubleClickForm As EventHandler
    Public Event ClickClose As EventHandler
    Public Event AutoClose As EventHandler
    Public Event NoHintCheckedChanged As EventHandler
    Public Event ViewStyleChanged As EventHandler
#End Region

#End Region

    Sub New()
        InitializeComponent()
        ' Captured right after InitializeComponent, before any refresh resizes the form, so it is
        ' the designer height.
        mMaxHeight = Me.Height
        ' Walks the control tree once. Controls added later, such as the tbButtonMore items or
        ' CtrlListAction, are not walked here.
        HookMouse(Me)
    End Sub
    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            ' The flag is fixed at False, so the tool-window branch below is the one that runs.
            Dim blnShowHandle As Boolean = False
            If blnShowHandle Then
                '窗体显示任务栏
                Return MyBase.CreateParams

            Else
                Dim pra As CreateParams = MyBase.CreateParams
                ' &H80 is the Win32 WS_EX_TOOLWINDOW extended style, which keeps the window off
                ' the taskbar.
                pra.ExStyle = pra.ExStyle Or &H80
                '窗体不在任务栏显示
                Return pra
            End If

        End Get
    End Property

    ''' <summary>
    ''' Returning True lets the pop-up appear without taking focus from the window the user is
    ''' working in.
    ''' </summary>
    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

#Region "RefreshControl"

    ''' <summary>
    ''' Picks the visible button layout, lays out the content and reply panels, and resizes the form
    ''' to mMaxHeight. The local pnlButton declared next hides the field of the same name.
    ''' </summary>
    Private Sub RefreshButton()
        Dim intTopPosition As Integer
        intTopPosition = Me.pnlContent.Top
        '判定显示哪个ButtonPanel
        Dim pnlButton As Panel = Nothing
        ' No actions gives pnlButton1. Two, three or one action uses the matching panel, but only
        ' if its first button is visible. Any other case, such as four actions or a hidden first
        ' button, falls back to pnlButton2 below.
        If Me.mListAction Is Nothing OrElse Me.mListAction.Count < 1 Then
            pnlButton = Me.pnlButton1
        ElseIf Me.mListAction.Count = 2 AndAlso Me.btn2Action1.Visible Then
            pnlButton = Me.pnlButton2
        ElseIf Me.mListAction.Count = 3 AndAlso Me.btn3Action1.Visible Then
            pnlButton = Me.pnlButton3
        ElseIf Me.mListAction.Count = 1 AndAlso Me.btnMoreAction1.Visible Then
            pnlButton = Me.pnlButtonMore
        End If
        If pnlButton Is Nothing Then
            pnlButton = Me.pnlButton2
        End If
        '将指定ButtonPanel ,相关全部下压，并且 可形成回复状态
        pnlButton.Top = Me.mMaxHeight - pnlButton.Height
        ' Content runs from its top down to pnlButton1's top, whichever panel was picked above.
        Me.pnlContent.Height = Me.pnlButton1.Top - intTopPosition
        If Me.mViewStyle = MsgViewStyle.Reply Then
            Me.pnlReply.Visible = True
            ' Example: with mMaxHeight 200 and a reply panel 60 high, pnlReply.Top is 140. A
            ' 30-high pnlButton1 then sits at 110, just above the reply panel.
            Me.pnlReply.Top = Me.mMaxHeight - Me.pnlReply.Height
            Me.pnlContent.Height = Me.pnlReply.Top - intTopPosition
            Me.pnlButton1.Top = Me.pnlReply.Top - Me.pnlButton1.Height
        Else
            Me.pnlReply.Visible = False
        End If
        If blnFormClosing Then
            Return
        End If
        ' A difference under 2 pixels counts as already sized, which avoids a resize and its
        ' Invoke.
        If Math.Abs(Me.Height - mMaxHeight) < 2 Then
            Return
        End If
        ' The resize is marshalled to the UI thread through TsHelper.InvokeControl. The lambda
        ' checks the closing and disposed state again, because the form may have changed by the
        ' time it runs.
        TsHelper.InvokeControl(Me,
                               Sub()
                                   If blnFormClosing OrElse Me.IsDisposed OrElse Me.Disposing Then
                                       Return
                                   End If
                                   Me.Height = mMaxHeight
                               End Sub)
    End Sub

    ''' <summary>
    ''' Index 0 fills the first button of the 2-, 3- and More layouts, and index 1 fills the second.
    ''' Index 2 fills only btn3Action3, and later entries are not used. Only the two More buttons
    ''' get an ActionModel Tag.
    ''' </summary>
    Private Sub InitButtonControl()
        Dim touActionCount As Object
        For touActionCount = 0 To mListAction.Count - 1
            Select Case touActionCount
                Case 0
                    Me.btn2Action1.Text = mListAction(touActionCount).Text
                    Me.btn3Action1.Text = mListAction(touActionCount).Text
                    Me.btnMoreAction1.Text = mListAction(touActionCount).Text
                    Me.btnMoreAction1.Tag = New ActionModel With {
                        .ActionId = mListAction(touActionCount).ActionId,
                        .CodeAction = mListAction(touActionCount).CodeAction,
                        .Extra = mListAction(touActionCount).Extra
                        }
                Case 1
                    Me.btn2Action2.Text = mListAction(touActionCount).Text
                    Me.btn3Action2.Text = mListAction(touActionCount).Text
                    Me.btnMoreAction2.Text = mListAction(touActionCount).Text
                    Me.btnMoreAction2.Tag = New ActionModel With {
                        .ActionId = mListAction(touActionCount).ActionId,
                        .CodeAction = mListAction(touActionCount).CodeAction,
                        .Extra = mListAction(touActionCount).Extra
                        }
                Case 2
                    Me.btn3Action3.Text = mListAction(touActionCount).Text
            End Select
        Next
    End Sub

    Public Sub RefreshIcon()
    End Sub

    ''' <summary>
    ''' Sets the content panel height from the row settings, re-opens the More buttons (which ends
    ''' in RefreshButton), then formats the text from ListContent or from Content.
    ''' </summary>
    Private Sub RefreshContent()
        ' The row height is raised to the font height only when it is positive; a zero row height
        ' stays zero.
        If minContentRowHeight > 0 AndAlso minContentRowHeight < lblContent.Font.Height Then
            minContentRowHeight = lblContent.Font.Height
        End If
        ' Example: 3 rows at 18 pixels give 3*18+10 = 64. The extra 10 pixels are added whatever
        ' the row count.
        Dim intHeight As Integer = minContentMaxRowCount * minContentRowHeight + 10
        If Me.pnlContent.Height <> intHeight Then
            Me.pnlContent.Height = intHeight
        End If
        ' Shows the More buttons again, which also re-runs RefreshButton, so every content change
        ' re-lays out the panels and the form height.
        RefreshMoreState(True)
        ' Thread.Abort makes the aborted thread throw ThreadAbortException, which is the type
        ' RefreshControl catches on its own.
        If Me.mTdClickAction IsNot Nothing AndAlso Me.mTdClickAction.Name = 1000000 AndAlso Not Me.txtContent.Text.Equals(Me.lblContent.Text) Then
            Me.mTdClickAction.Abort()
        End If
        Dim strContent As String
        strContent = Me.txtContent.Text
        '内容控制
        If mlistContent IsNot Nothing AndAlso mlistContent.Count > 0 Then
            strContent = MultiRecordString(mlistContent)
        Else
            strContent = ControlOneContent(strContent)
        End If
    End Sub

    ''' <summary>
    ''' In single-row link mode the text goes to lnkContent and an empty string is returned.
    ''' Otherwise lnkContent is cleared and the text is checked against the row limit.
    ''' </summary>
    Private Function ControlOneContent(strContent As String) As String
        Dim blnRowCountGreaterThanMax As Boolean
        '链接控制
        If minContentMaxRowCount = 1 AndAlso mCanShowLink Then
            Me.lnkContent.Text = strContent
            Return String.Empty
        Else
            If Me.lnkContent.Visible Then
                Me.lnkContent.Text = String.Empty
                Me.lnkContent.Visible = False
            End If
        End If
        '行数量控制
        blnRowCountGreaterThanMax = strContent.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr).Count(Function(str) str = vbCr) + 1 > minContentMaxRowCount
        ' Rows are counted by turning CRLF and LF into CR and adding one. For example, "a", CRLF,
        ' "b", LF, "c" has 3 rows, which is over a limit of 2. Text within the limit passes
        ' through unchanged only while lblContent is still empty; once it holds text, every call
        ' reformats it through SimpleRecordString.
        If Not blnRowCountGreaterThanMax AndAlso Me.lblContent.Text.Length = 0 Then
            Return strContent
        End If
        Me.lblContent.Text = SimpleRecordString(strContent)
        Return Me.lblContent.Text
    End Function
    ''' <summary>
    ''' Builds the text from lblContent's current text, trimmed, then a new line, then
    ''' strAddContent, and runs it through the one-argument version. The result is a String returned
    ''' as Object.
    ''' </summary>
    Public Function ControlOneContent(strContent As String, strAddContent As String) As Object
        Dim strContentAdd As String = Me.lblContent.Text.Trim & Environment.NewLine & strAddContent
        Return ControlOneContent(strContentAdd)
    End Function

    Public Function ContentHeightCheck(strContent As String) As Boolean
        If Me.lblContent.Visible Then
            '判定内容是否需要缩略 缩略条件及缩略位数

            Return True
        End If
        Return True
    End Function

    Private Sub OnLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
    End Sub
    ''' <summary>
    ''' Multi-row content keeps only the relative time in lblTimeFrom. Single-row content shows
    ''' Content followed by the time in the same label.
    ''' </summary>
    Private Sub RefreshTimeFrom()
        If minContentMaxRowCount > 1 Then
            Me.lblTimeFrom.Text = Me.mstrTimeFrom
        Else
            Me.lblTimeFrom.Text = Me.txtContent.Text & " " & Me.mstrTimeFrom
        End If

        If Me.lblTitle.Visible Then
            ' Shrinks the title so it ends where the time label begins. For example, Left 40,
            ' Right 300 and a time label at 250 give a width of 210.
            If Me.lblTitle.Right > Me.lblTimeFrom.Left Then
                Me.lblTitle.Width = Me.lblTimeFrom.Left - Me.lblTitle.Left
            End If
        End If
        ' The reply panel is bottom-aligned to mMaxHeight again, so it stays in place after the
        ' labels change.
        If mViewStyle = MsgViewStyle.Reply Then
            Me.pnlReply.Top = Me.mMaxHeight - Me.pnlReply.Height
        End If
    End Sub

    Private Sub RefreshViewStyle()
        Dim blnReceive As Boolean
        Dim blnReply As Boolean
        Dim intNotifyTop As Integer
        Dim intNotifyLeft As Integer
        Dim blnContentEditable As Boolean
        Dim blnActionPanelEnabled As Boolean

        blnReceive = True
        blnReply = False
        intNotifyTop = My.Vars.MaxScreenBounds.Top
        intNotifyLeft = My.Vars.MaxScreenBounds.Left
        blnContentEditable = False
        blnActionPanelEnabled = True
        ' Only the Reply case has a layout effect here, by calling RefreshButton; the Receive case
        ' changes nothing on the form.
        Select Case ViewStyle
            Case MsgViewStyle.Receive
                blnReceive = True
            Case MsgViewStyle.Reply
                blnReceive = False
                blnReply = True
                blnContentEditable = True
                blnActionPanelEnabled = False
                intNotifyTop = My.Vars.WorkingArea.Top
                intNotifyLeft = My.Vars.WorkingArea.Right
                '操作条隐藏
                RefreshButton()
        End Select
    End Sub

    ''' <summary>
    ''' Runs the whole refresh in order: style, icon, content, then time, then the lazily built
    ''' action controls.
    ''' </summary>
    Public Sub RefreshControl()
        '获取弹出框最大位置
        RefreshViewStyle()
        RefreshIcon()

        RefreshContent()

        ' A set time refreshes its text. With no time, leftover text is cleared; if there is none
        ' to clear, the view style is refreshed again.
        If Me.mdtTime <> Nothing Then
            RefreshTimeFrom()
        ElseIf Me.mstrTimeFrom <> String.Empty Then
            Me.mstrTimeFrom = String.Empty
            Me.lblTimeFrom.Text = Me.mstrTimeFrom
        Else
            RefreshViewStyle()
        End If

        Try
            '操作条
            If Me.mListAction IsNot Nothing AndAlso Me.mListAction.Count > 0 Then

                '控件不存在，则创建控件
                If Me.pnlButton Is Nothing Then
                    ' The VisibleChanged handler is attached before the disposed check, so an
                    ' early return leaves a handler on a control that is never stored.
                    Dim tmp_mfrmMoreAction As New AirClient.CtrlListAction

                    AddHandler tmp_mfrmMoreAction.VisibleChanged, AddressOf mfrmMoreAction_VisibleChanged

                    If Me.Disposing OrElse Me.IsDisposed Then
                        Return
                    End If

                    ' A CtrlListAction is stored in a Panel field, so it must be a Panel. Storing
                    ' it marks the controls as built for later calls.
                    Me.pnlButton = tmp_mfrmMoreAction
                    Me.mfrmMoreAction = New frmMoreAction()
                    ' This reads Visible on a frmMoreAction that was just constructed, before it
                    ' is shown in the With block below.
                    Me.pnlButtonMore.Visible = Not mfrmMoreAction.Visible
                End If

                With mfrmMoreAction
                    .Visible = True
                    ' Only the first dictionary entry is matched against btn2Action2 to
                    ' btn2Action5. The first button whose text equals its value is hidden and
                    ' takes the key as its Tag.
                    If mDicActionMore IsNot Nothing AndAlso mDicActionMore.Count > 0 Then
                        If .btn2Action2.Text = mDicActionMore.Values(0) Then
                            .btn2Action2.Visible = False
                            .btn2Action2.Tag = mDicActionMore.Keys(0)
                        ElseIf .btn2Action3.Text = mDicActionMore.Values(0) Then
                            .btn2Action3.Visible = False
                            .btn2Action3.Tag = mDicActionMore.Keys(0)
                        ElseIf .btn2Action4.Text = mDicActionMore.Values(0) Then
                            .btn2Action4.Visible = False
                            .btn2Action4.Tag = mDicActionMore.Keys(0)
                        ElseIf .btn2Action5.Text = mDicActionMore.Values(0) Then
                            .btn2Action5.Visible = False
                            .btn2Action5.Tag = mDicActionMore.Keys(0)
                        End If
                        .btnMore.Visible = False
                        ' Entries after the first replace GroupBox1's contents. Each becomes a
                        ' tbButtonMore whose Name is the key; its label is not set here.
                        If mDicActionMore.Count > 1 Then
                            .GroupBox1.Controls.Clear()
                            For i As Integer = 1 To mDicActionMore.Count - 1
                                Dim temp As New tbButtonMore
                                temp.Name = mDicActionMore.Keys(i)
                                .GroupBox1.Controls.Add(temp)
                            Next
                        End If
                    End If
                End With

            End If

        Catch ex As System.Threading.ThreadAbortException

        Catch ex As Exception
            ' A ThreadAbortException is swallowed by the catch above, while any other failure is
            ' logged and the refresh stops at that point.
            Logger.WriteLine(ex)
        End Try

    End Sub

#End Region

#Region "Form event"

#Region "Custom event"

    ''' <summary>
    ''' The pointer on the pop-up marks the mouse as entered, so a click raises ClickForm; a click
    ''' that came with no mouse enter only marks it and focuses the form. Marking the mouse as
    ''' entered also stops AutoClose, and OnFormMouseLeave resets it.
    ''' </summary>
    Private Sub AddFromClick()
        If mHasMouseEnter Then
            RaiseEvent ClickForm(Me, New EventArgs())
        Else
            EnterForm()
        End If
    End Sub
    ''' <summary>
    ''' btnClose is not in this list: a click on it only raises ClickClose.
    ''' </summary>
    Private Sub frmCommonMsg_Click(sender As Object, e As EventArgs) Handles MyBase.Click, lblTimeFrom.Click, lblTitle.Click, pnlContent.Click, txtContent.Click, lblContent.Click, picIcon.Click
        AddFromClick()

    End Sub

    Private Sub AddFromDoubleClick()
        RaiseEvent DoubleClickForm(Me, New EventArgs())
    End Sub
    Private Sub frmCommonMsg_DoubleClick(sender As Object, e As EventArgs) Handles MyBase.DoubleClick, lblTimeFrom.DoubleClick, lblTitle.DoubleClick, pnlContent.DoubleClick, txtContent.DoubleClick, lblContent.DoubleClick, picIcon.DoubleClick
        AddFromDoubleClick()
    End Sub

#End Region

#Region "系统事件"
    ''' <summary>
    ''' Clearing the mouse mark and setting blnFormClosing before the base call stops later layout
    ''' and mouse-leave work. Stopping timCloseForm means AutoClose cannot be raised after closing
    ''' starts.
    ''' </summary>
    Protected Overrides Sub OnClosing(e As CancelEventArgs)
        mHasMouseEnter = False
        blnFormClosing = True
        mInit = False
        timCloseForm.Stop()
        MyBase.OnClosing(e)
    End Sub

#Region "鼠标事件"

    Protected Overrides Sub OnLocationChanged(e As EventArgs)
        MyBase.OnLocationChanged(e)
    End Sub

    Protected Overrides Sub OnSizeChanged(e As EventArgs)
        MyBase.OnSizeChanged(e)
    End Sub

#End Region

    ''' <summary>
    ''' The close button only raises ClickClose; the owner decides whether to close the form.
    ''' </summary>
    Private Sub btn_close_free_position_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        RaiseEvent ClickClose(Me, New EventArgs())
    End Sub

    ''' <summary>
    ''' Works as a one-shot timer: it stops after the first tick. If the mouse is on the form, that
    ''' tick is dropped and nothing is raised until a leave restarts the timer.
    ''' </summary>
    Private Sub timCloseForm_Tick(sender As Object, e As EventArgs) Handles timCloseForm.Tick
        If Not mHasMouseEnter Then
            RaiseEvent AutoClose(Me, New EventArgs)
        End If
        timCloseForm.Stop()
    End Sub

    ''' <summary>
    ''' btnClose is included here, so it shows the hand cursor too when FormCursor is True.
    ''' </summary>
    Private Sub Control_MouseEnter(sender As Object, e As EventArgs) Handles lblTimeFrom.MouseEnter, lblTitle.MouseEnter, btnClose.MouseEnter, picIcon.MouseEnter, lblContent.MouseEnter
        '窗体显示为可点击
        If mblnFormCursor Then
            Me.Cursor = Cursors.Hand
        End If

    End Sub
    Private Sub Control_MouseLeave(sender As Object, e As EventArgs) Handles lblTimeFrom.MouseLeave, lblTitle.MouseLeave, btnClose.MouseLeave, picIcon.MouseLeave, lblContent.MouseLeave
        '窗体显示为可点击
        If mblnFormCursor Then
            Me.Cursor = Cursors.Arrow
        End If
    End Sub
    ''' <summary>
    ''' Public so an owner can clear the mark too. It does not restart the close timer;
    ''' Form_MouseLeave does that.
    ''' </summary>
    Public Sub OnFormMouseLeave()
        mHasMouseEnter = False
    End Sub
    ''' <summary>
    ''' The pointer entering the pop-up or any of its controls marks the mouse as entered; once it has
    ''' left the pop-up, OnFormMouseLeave resets the mark and the close time starts again.
    ''' </summary>
    Private Sub HookMouse(ctl As Control)
        AddHandler ctl.MouseEnter, Sub() mHasMouseEnter = True
        AddHandler ctl.MouseLeave, AddressOf Form_MouseLeave
        For Each c As Control In ctl.Controls
            HookMouse(c)
        Next
    End Sub
    ''' <summary>
    ''' A child's MouseLeave also fires when the pointer moves between controls inside the form.
    ''' Checking the cursor against the form's screen bounds ignores those, so only a real exit
    ''' clears the mark and restarts the countdown.
    ''' </summary>
    Private Sub Form_MouseLeave(sender As Object, e As EventArgs)
        If blnFormClosing OrElse Me.Bounds.Contains(Cursor.Position) Then Return
        OnFormMouseLeave()
        Me.CloseTime = minCloseTime
    End Sub
    ''' <summary>
    ''' A click on a form not yet entered only arms ClickForm for the next click, and the form takes
    ''' focus.
    ''' </summary>
    Private Function EnterForm() As Boolean
        mHasMouseEnter = True
        Me.Focus()
    End Function

    ''' <summary>
    ''' Keeps mNoShow in step with the check box before the owner is told, so a handler can rely on
    ''' the mark already being updated.
    ''' </summary>
    Private Sub cbNoShow_CheckedChanged(sender As Object, e As EventArgs)
        mNoShow = Me.cbNoHint.Checked
        RaiseEvent NoHintCheckedChanged(Me, New EventArgs())
    End Sub

#Region "OperatingMethod"

    ''' <summary>
    ''' 显示或收起操作条 btnMoreAction2、btnMoreAction1、btnMoreActionMore点击触发操作
    ''' </summary>
    ''' <param name="blnShow"></param>
    ''' <remarks></remarks>
    Private Sub RefreshMoreState(blnShow As Boolean)
        ' Showing also makes pnlButtonMore visible. Hiding leaves the panel up and hides only its
        ' two action buttons. Either way, btnMoreAction1's visibility decides whether
        ' RefreshButton can pick pnlButtonMore for one action.
        If blnShow Then
            Me.pnlButtonMore.Visible = True
            Me.btnMoreAction2.Visible = True
            Me.btnMoreAction1.Visible = True
            Me.btnMoreActionMore.tbMoreImageState = tbButtonSeparateMore.MoreState.Open
        Else
            Me.btnMoreAction2.Visible = False
            Me.btnMoreAction1.Visible = False
            Me.btnMoreActionMore.tbMoreImageState = tbButtonSeparateMore.MoreState.Close
        End If
        RefreshButton()
    End Sub

#End Region

#Region "MoreAction"

    Private Sub mfrmMoreAction_VisibleChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnMoreActionMore_MouseMove(sender As Object, e As MouseEventArgs) Handles btnMoreActionMore.MouseMove

    End Sub
    Private Sub btnMoreActionMore_MouseLeave(sender As Object, e As EventArgs) Handles btnMoreActionMore.MouseLeave

    End Sub

#End Region

#End Region

#End Region

    ''' <summary>
    ''' For btnMoreAction1 and btnMoreAction2 the Tag holds an ActionModel; for the other buttons
    ''' TryCast gives Nothing. The event's sender is the form, not the button; its arguments carry
    ''' the ActionModel.
    ''' </summary>
    Private Sub btnAction_Click(sender As Object, e As EventArgs) Handles btnMoreAction1.Click, btnMoreAction2.Click, btn3Action1.Click, btn3Action2.Click, btn3Action3.Click, btn2Action2.Click, btn2Action1.Click
        Dim actionModel As ActionModel
        actionModel = TryCast((CType(sender, Control)).Tag, ActionModel)
        RaiseEvent ClickAction(Me, New AirEventArgs(Of ActionModel)(actionModel))
    End Sub

    ''' <summary>
    ''' Replaces each "#key#" in action with the matching ExtraDictionary value, or removes it when
    ''' the value is Nothing. For example, "open?id=#uid#" with uid = 42 gives "open?id=42". Keys
    ''' are replaced in dictionary order, and placeholders with no matching key are left as they
    ''' are.
    ''' </summary>
    Public Function GetBehaviorAction(notify As AirNotify, action As String) As String
        ' Text without any "#" skips the loop and is returned as it is.
        If action.Contains("#") Then
            For Each value In notify.ExtraDictionary
                If value.Value Is Nothing Then
                    action = action.Replace("#" & value.Key & "#", "")
                Else
                    action = action.Replace("#" & value.Key & "#", value.Value.ToString)
                End If

            Next
        End If
        Return action
    End Function

    Private Sub txtSendContent_MouseMove(sender As Object, e As MouseEventArgs) Handles txtSendContent.MouseMove
        ' The prompt label is shown over the box only while the text uses the 0xCCCCCC gray
        ' foreground.
        If txtSendContent.ForeColor = Color.FromArgb(&HFFCCCCCC) Then
            Me.lblPrompt.Visible = True
            lblPrompt.Show()
            lblPrompt.BringToFront()
        End If

    End Sub

    Private Sub lblPrompt_Click(sender As Object, e As EventArgs) Handles lblPrompt.Click
        txtSendContent.Focus()
    End Sub
    Private Sub txtSendContent_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSendContent.KeyDown
        If e.KeyCode = Keys.Enter Then
            blnKeyDownEnter = True
            ' Suppressing the key press keeps Enter from adding a line break to the reply.
            e.SuppressKeyPress = True

        End If
    End Sub
    Private Sub txtSendContent_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSendContent.KeyUp
        If Not e.KeyCode = Keys.Enter Then
            Return
        End If

        ' The flag is cleared before sending, so a single press sends once even if KeyUp repeats.
        If Not blnKeyDownEnter Then
            Return
        End If
        blnKeyDownEnter = False
        SendReplyContent()
    End Sub
    Private Sub txtSendContent_LostFocus(sender As Object, e As EventArgs) Handles txtSendContent.LostFocus
        ' The prompt is shown again only when the box holds nothing but whitespace.
        If txtSendContent.Text.Trim.Length >= 1 Then
            lblPrompt.Hide()
            lblPrompt.SendToBack()
        Else
            lblPrompt.Show()
            lblPrompt.BringToFront()
        End If
    End Sub
    Private Sub txtSendContent_GetFoucs(sender As Object, e As EventArgs)
        lblPrompt.Hide()

    End Sub
    ''' <summary>
    ''' Each key typed into the reply starts the close time again, so a reply being written keeps the pop-up.
    ''' </summary>
    Private Sub txtSendContent_TextChanged(sender As Object, e As EventArgs) Handles txtSendContent.TextChanged
        Me.CloseTime = minCloseTime
        ' The send button is greyed while the reply is blank after trimming, matching the check in
        ' SendReplyContent.
        If Me.txtSendContent.Text.Trim.Length = 0 Then
            Me.btnSend.ForeColor = My.Consts.ColorGrayLight
        Else
            Me.btnSend.ForeColor = My.Consts.ColorGray
        End If
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        SendReplyContent()
    End Sub
    Private Sub SendReplyContent()
        ' A reply is sent only when lnkContent is hidden and the text is not blank after trimming.
        ' Enter and btnSend both come through here.
        If Not lnkContent.Visible AndAlso txtSendContent.Text.Trim.Length <> 0 Then
            RaiseEvent ClickAction(Me, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' btnClosed raises ClickReply, not ClickClose, so the owner handles it as a reply-panel
    ''' action.
    ''' </summary>
    Private Sub btnClosed_Click(sender As Object, e As EventArgs) Handles btnClosed.Click
        RaiseEvent ClickReply(Me, New EventArgs())

    End Sub

    Private Sub btnShare_Click(sender As Object, e As EventArgs)
        RaiseEvent ClickAction(Me, New EventArgs())
    End Sub
End Class
