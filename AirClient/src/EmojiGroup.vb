''' <summary>定义了表情在组中的位置</summary>
''' <remarks>借助于表情管理中的信息；给每个表情分组一个编号</remarks>
Public Class EmojiGroup
    ' Fields
    Private mType As EmojiGroupType
    ''' <summary>
    ''' Entries of the group in the order they appear in the text given to Code; Item reads them by
    ''' zero-based position.
    ''' </summary>
    Private mArrCode As String()

#Region "Properties"
    Public Property Type As EmojiGroupType
        Get
            Return Me.mType
        End Get
        Set(ByVal value As EmojiGroupType)
            Me.mType = value
        End Set
    End Property

    Public WriteOnly Property Code As String
        Set(ByVal value As String)
            Dim temp As String() = {"" & vbLf}
            ' RemoveEmptyEntries drops blank lines, so repeated line feeds never add empty slots
            ' that would shift later indexes.
            Me.mArrCode = value.Split(temp, StringSplitOptions.RemoveEmptyEntries)
        End Set
    End Property

    Default Public ReadOnly Property Item(ByVal i As Integer) As String
        Get
            ' An index outside the array raises IndexOutOfRangeException.
            Return Me.mArrCode(i)
        End Get
    End Property
#End Region
End Class
