' A user control that lists phone numbers in a read-only grid and runs a batch of calls by raising
' events to its host, which does the dialing. Start raises StartCall for a new batch or ResumeCall
' after a pause, Pause raises PauseCall, and Clear raises EndCall once a batch has begun before
' emptying the list. The host adds numbers with AddNumber and tags each row with an id through
' SetRowID. It then reports progress with SetRowStatus, which finds rows by that tag. Finish
' readies the control so the next Start begins a new batch.
Imports System.Threading
Imports System.Windows.Forms.ComponentModel
Imports System.Windows.Forms.Design
Imports quameVik.Android
Imports quameVik.Components

Public Class ucBatchCall

    Public Event StartCall As EventHandler
    Public Event ResumeCall As EventHandler
    Public Event PauseCall As EventHandler
    Public Event EndCall As EventHandler

    Public Event SelectNumber As EventHandler(Of AirEventArgs(Of String))
    Public Event ImportNumbers As EventHandler

    Private mApplication As IApplication
    Private Language As quameVik.CoreFoundation.LanguageInterface

    ''' <summary>
    ''' Each entry pairs the grid row index that Rows.Add returned with its number; the third number
    ''' added after a clear gets index 2.
    ''' </summary>
    Private mNumbers As List(Of Tuple(Of Integer, String))
    Private mStatus As BatchCallStatus
    Private mIsLoading As Boolean
    Private mHasClose As Boolean
    ''' <summary>
    ''' Decides whether Start raises StartCall or ResumeCall and whether Clear raises EndCall; Start
    ''' sets it False and Finish sets it True again.
    ''' </summary>
    Public mIsNewBatch As Boolean
    Private mSetting As frmDialPadSetting
    Private mGrid As DataGridView

    Public Enum BatchCallStatus
        Processing
        Ended
    End Enum

    Sub New()


        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        InitDataGrid()
        mIsNewBatch = True

    End Sub

    Private Sub InitDataGrid()
        mNumbers = New List(Of Tuple(Of Integer, String))
        ' Rows come only from AddNumber because the grid is read-only and has no add row; column 0
        ' holds the number and column 1 the status text.
        mGrid = New DataGridView With {.Dock = DockStyle.Bottom, .Height = 150, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .ColumnHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        mGrid.Columns.Add("colNumber", "")
        mGrid.Columns.Add("colStatus", "")
        Me.pnlMain.Controls.Add(mGrid)
        ' Only mouse clicks reach the handler, so moving between rows with the keyboard raises no
        ' SelectNumber.
        AddHandler mGrid.CellMouseClick, AddressOf OnSelectionChanged
    End Sub

    ''' <summary>A row clicked hands its number to the host (SelectNumber).</summary>
    Private Sub OnSelectionChanged(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
        ' RowIndex is -1 for header clicks, so only real rows hand over a number.
        If e.RowIndex >= 0 Then RaiseEvent SelectNumber(Me, New AirEventArgs(Of String)(CStr(mGrid.Rows(e.RowIndex).Cells(0).Value)))
    End Sub

    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click

        RaiseEvent ImportNumbers(Me, EventArgs.Empty)


    End Sub

    ''' <summary>
    ''' The returned index is what the host passes to SetRowID(index, id); the status cell starts
    ''' empty.
    ''' </summary>
    Public Function AddNumber(ByVal number As String) As Integer
        Dim index As Integer = mGrid.Rows.Add(number, "")
        mNumbers.Add(Tuple.Create(index, number))
        Return index
    End Function

    Private Sub ShowGoPremium(ByVal dev As AirDevice)


    End Sub


    Private Sub lnkRemoteControlPay_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
    End Sub

    Private Sub AutoLogin(ByVal handler As ParameterizedThreadStart, ByVal objParas As Object)

    End Sub

    Private Sub AutoLoginManageAccount(ByVal objObject As Object)
    End Sub

    Private Sub AutoLoginExchanged(ByVal objObject As Object)
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click

        mStatus = BatchCallStatus.Processing
        ' Swapping visibility keeps one of Start and Pause on screen at a time.
        btnStart.Visible = False
        btnPause.Visible = True


        ' Start after a pause resumes the batch; otherwise a new batch starts (Finish marks the next as new again).
        If mIsNewBatch Then
            mIsNewBatch = False
            RaiseEvent StartCall(Me, EventArgs.Empty)
        Else
            RaiseEvent ResumeCall(Me, EventArgs.Empty)
        End If
    End Sub


    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ' A batch under way ends with its list.
        If Not mIsNewBatch Then RaiseEvent EndCall(Me, EventArgs.Empty)
        ' Both the list and the grid are emptied, so row indices start again at zero.
        mNumbers.Clear()
        mGrid.Rows.Clear()
    End Sub

    Public Sub SetRowID(ByVal index As Integer, ByVal lngID As Long)
        ' The id is stored as a boxed Long, and SetRowStatus compares it with Long.Equals, so a
        ' tag of any other type would never match.
        mGrid.Rows(index).Tag = lngID
    End Sub


    Public Sub SetRowID(ByVal strPhoneNumber As String, ByVal lngID As Long)

    End Sub

    Public Function GetRowState(ByVal lngID As Long) As DialState


    End Function

    Public Sub SelectRow(ByVal lngID As Long)


    End Sub

    Public Sub ClearRowStatus()
        For Each row As DataGridViewRow In mGrid.Rows
            row.Cells(1).Value = ""
        Next
    End Sub

    Public Sub SetRowStatus(ByVal lngID As Long, ByVal state As DialState, ByVal strMsg As String)
        For Each row As DataGridViewRow In mGrid.Rows
            ' A Nothing message falls back to the state's enum name, while an empty string is
            ' shown as is; every row carrying the id is updated, and rows without a tag never
            ' match.
            If lngID.Equals(row.Tag) Then row.Cells(1).Value = If(strMsg, state.ToString())
        Next
    End Sub

    Private Sub btnPause_Click(sender As Object, e As EventArgs) Handles btnPause.Click

        mStatus = BatchCallStatus.Ended

        btnPause.Visible = False
        btnStart.Visible = True


        ' mIsNewBatch stays False here, so the next Start raises ResumeCall rather than StartCall.
        RaiseEvent PauseCall(Me, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Shows the picture and the Start button again (the next Start begins a new batch); mStatus is left unchanged here.
    ''' </summary>
    Public Sub Finish()

        picBatch.Visible = True

        btnStart.Visible = True
        btnPause.Visible = False
        mIsNewBatch = True

    End Sub

    Private Sub btnSetting_Click(sender As Object, e As EventArgs) Handles btnSetting.Click


    End Sub

    Private Sub btnFeedback_Click(sender As Object, e As EventArgs) Handles btnFeedback.Click

    End Sub

    Public Property Numbers As List(Of Tuple(Of Integer, String))
        Get
            ' The getter returns the live list; the setter replaces it without touching the grid
            ' rows.
            Return mNumbers
        End Get
        Set(value As List(Of Tuple(Of Integer, String)))
            mNumbers = value
        End Set
    End Property
End Class
