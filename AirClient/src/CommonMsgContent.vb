''' <summary>
''' Pairs a content kind with its text, passing html content through UiUtil.formatText once during
''' construction; other kinds keep their text unchanged.
''' </summary>
Public Class CommonMsgContent
    Private mType As CommonMsgContentType
    Public mContent As String

    Public Property Type As CommonMsgContentType
        Get
            Return mType
        End Get
        Set(ByVal value As CommonMsgContentType)
            mType = value
        End Set
    End Property

    Public Property Content As String
        Get
            Return mContent
        End Get
        Set(ByVal value As String)
            mContent = value
        End Set
    End Property

    Public Sub New(ByVal type As CommonMsgContentType, ByVal content As String)
        Me.Content = content
        ' Only the constructor formats, so setting Content later stores the text as given, even
        ' for html.
        Select Case type
            Case CommonMsgContentType.html
                Me.Content = UiUtil.formatText(Me.Content)
        End Select
        Me.Type = type
    End Sub

End Class
