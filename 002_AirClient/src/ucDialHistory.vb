Imports quameVik.Components

Public Class ucDialHistory

    Private mIsLoading As Boolean
    Public Event Enter As EventHandler
    Dim mCurrentPhoneNumber As String

    ''' <summary>
    ''' InitializeComponent creates the controls, so it must run before InitDataGrid.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        'zh: 拨号盘
        InitDataGrid()


    End Sub

    ''' <summary>
    ''' 初始化历史记录的DataGridView
    ''' </summary>
    Private Sub InitDataGrid()

    End Sub

    Private Sub OnSelectionChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' The number is held only in txtCurrent, so setting this replaces anything typed and reading
    ''' it returns the box's current text.
    ''' </summary>
    Public Property PhoneNumber() As String
        Get
            Return txtCurrent.Text
        End Get
        Set(ByVal value As String)
            txtCurrent.Text = value
        End Set
    End Property


    Public Sub AppendPhoneNumber(ByVal key As Keys)
        ' The pad reports star as Multiply and hash as Divide.
        Select Case key
            Case Keys.D0 To Keys.D9
                txtCurrent.Text &= ChrW(AscW("0"c) + key - Keys.D0)
            Case Keys.Multiply
                txtCurrent.Text &= "*"
            Case Keys.Divide
                txtCurrent.Text &= "#"
        End Select
    End Sub

    Public Sub AddPhoneNumber(strPhoneNumber As String)
    End Sub

    Private Sub AddRow(ByVal strPhoneNumber As String)
    End Sub

    Private Sub btnBackspace_Click(sender As Object, e As EventArgs)
    End Sub


    Private Sub txtAlterNickname_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    Private Sub txtAlterNickname_TextChanged(sender As Object, e As EventArgs)
    End Sub

End Class
