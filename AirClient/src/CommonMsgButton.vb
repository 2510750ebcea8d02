''' <summary>
''' Holds a message button's type string, caption text and enabled flag; the two-argument
''' constructor chains to the three-argument one with enabled True.
''' </summary>
Public Class CommonMsgButton
    Private mType As String
    Private mText As String
    Private mEnabled As Boolean = True

    Public Property Type As String
        Get
            Return mType
        End Get
        Set(ByVal value As String)
            mType = value
        End Set
    End Property

    Public Property Text As String
        Get
            Return mText
        End Get
        Set(ByVal value As String)
            mText = value
        End Set
    End Property

    ''' <summary>
    ''' Declared without As, so it is typed Object; assigned values are converted to Boolean when
    ''' stored in mEnabled.
    ''' </summary>
    Public Property Enabled
        Get
            Return mEnabled
        End Get
        Set(ByVal value)
            mEnabled = value
        End Set
    End Property

    Public Sub New(ByVal strType As String, ByVal strText As String)
        Me.New(strType, strText, True)
    End Sub

    Public Sub New(ByVal strType As String, ByVal strText As String, ByVal blnEnabled As Boolean)
        Type = strType
        Text = strText
        ' mEnabled already starts True, so only a False argument needs to change it.
        If blnEnabled <> True Then
            Enabled = False
        End If
    End Sub


End Class
