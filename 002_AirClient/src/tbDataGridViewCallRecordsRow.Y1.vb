Imports quameVik.Android

Partial Public Class tbDataGridViewCallRecordsRow
    Public mPhotoId As String
    Public Property CallInfo As CallInfo
    Public Property IsAllRecord As Boolean

    Public Sub New(app As IApplication)
    End Sub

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
