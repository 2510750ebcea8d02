Imports quameVik.Android

Partial Public Class tbDataGridViewCallRecordsRow
    Public mPhotoId As String
    Private mCallInfo As CallInfo
    Public Property IsAllRecord As Boolean

    ''' <summary>
    ''' The call the row shows (also its Tag, which the page reads): its name (or number) as title,
    ''' the number as remark when a name is shown, its date as time, its type.
    ''' </summary>
    Public Property CallInfo As CallInfo
        Get
            Return mCallInfo
        End Get
        Set(value As CallInfo)
            mCallInfo = value
            Me.Tag = value
            Me.tbTitle = If(String.IsNullOrEmpty(value.Name), value.PhoneNumber, value.Name)
            Me.tbRemark = If(String.IsNullOrEmpty(value.Name), Nothing, value.PhoneNumber)
            Me.tbTime = value.CallDate.ToLocalTime().ToString("g")
            Me.tbCallType = value.CallType
        End Set
    End Property

    ''' <summary>The 80-pixel row's layout: the offsets, fonts and colours Paint draws with.</summary>
    Public Sub New(app As IApplication)
        Me.Height = 80
        ' The background a row draws until it is the first displayed one and builds its own.
        mIconTop = Me.tbBackgroundImage : mSelectIconTop = Me.tbBackgroundImage
        mIconLeft = 16 : mIconSize = New Size(48, 48)
        mTitleLeft = 80 : mTitleTop = 16 : mTitleRight = 400
        mTitleFont = New Font("Arial", 10) : mTitleColor = Color.Black : mSelectTitleColor = Color.Black : mMissTitleColor = Color.Red
        mRemarkLeft = 80 : mRemarkBotton = 32 : mRemarkFont = New Font("Arial", 9) : mRemarkColor = Color.Gray : mSelectRemarkColor = Color.Gray
        mTimeRight = 600 : mTimeTop = 16 : mTimeFont = mRemarkFont : mTimeColor = Color.Gray : mSelectTimeColor = Color.Gray
        ' The delete area under the time (its image a blank placeholder of the area's size).
        mDeleteImage = New Bitmap(My.Resources.f_btn_delete_n, 16, 16) : mDeleteRight = mTimeRight
    End Sub

    ''' <summary>A row taken out of its grid (deleted) stops listening to the grid's mouse: its handlers are on the grid.</summary>
    Private Function Detached(sender As Object) As Boolean
        If Me.DataGridView IsNot Nothing Then Return False
        Dim dgv As DataGridView = DirectCast(sender, DataGridView)
        RemoveHandler dgv.MouseMove, AddressOf Me.DataGridView_MouseMove
        RemoveHandler dgv.MouseDown, AddressOf Me.DataGridView_MouseDown
        RemoveHandler dgv.MouseUp, AddressOf Me.DataGridView_MouseUp
        Return True
    End Function

    Public ReadOnly Property Phone As String
        Get
            Return CallInfo.PhoneNumber
        End Get
    End Property

    Public ReadOnly Property ShowingCallInfo As String
        Get
            Return CallInfo.PhoneNumber
        End Get
    End Property

    Public ReadOnly Property Time As DateTime
        Get
            Return CallInfo.CallDate
        End Get
    End Property
End Class
