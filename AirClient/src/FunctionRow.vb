''' <summary>
''' Holds one menu row's name, hit rectangle and hover flag, and raises its RowClick event when a
''' caller invokes OnRowClick. The hover flag starts False and is written only when the new value
''' differs.
''' </summary>
Public Class FunctionRow
    Private mStrRowName As String
    Private mRtRowRectangle As Rectangle
    Private mRowHover As Boolean
    Public Sub New()
        MyBase.New()
        Me.mRowHover = False
    End Sub
    Public Property RowName As String
        Get
            Return mStrRowName
        End Get
        Set(value As String)
            Me.mStrRowName = value
        End Set
    End Property

    Public Property RowRectangle As Rectangle
        Get
            Return Me.mRtRowRectangle
        End Get
        Set(value As Rectangle)
            Me.mRtRowRectangle = value
        End Set
    End Property

    Public Property RowHover As Boolean
        Get
            Return Me.mRowHover
        End Get
        Set(value As Boolean)
            If Me.mRowHover <> value Then
                Me.mRowHover = value
            End If

        End Set
    End Property

    Public Event RowClick As EventHandler

    Public Sub OnRowClick()
        ' Sends this row as the sender with empty event args; nothing in this class calls it, so
        ' the owning menu must call it when the row is clicked.
        RaiseEvent RowClick(Me, New System.EventArgs)
    End Sub

End Class
