Imports quameVik.Components

Public Class ucDialHistory

    Private mIsLoading As Boolean
    ''' <summary>
    ''' Raised when the user presses Enter in the dial box.
    ''' </summary>
    Public Event Enter As EventHandler
    Dim mCurrentPhoneNumber As String
    Private mGrid As DataGridView

    Public Sub New()
        InitializeComponent()

        'zh: 拨号盘
        InitDataGrid()


    End Sub

    ''' <summary>
    ''' 初始化历史记录的DataGridView
    ''' </summary>
    Private Sub InitDataGrid()
        ' A read-only grid with one column filling the width, no headers and no blank new row, so
        ' each row holds exactly one number.
        mGrid = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .ColumnHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        mGrid.Columns.Add("colNumber", "")
        Me.pnlHistory.Controls.Add(mGrid)
        AddHandler mGrid.CellClick, AddressOf OnSelectionChanged
    End Sub

    ''' <summary>A click on a number of the history puts it into the dial box.</summary>
    Private Sub OnSelectionChanged(sender As Object, e As EventArgs)
        ' CurrentRow is Nothing when the grid has no rows.
        If mGrid.CurrentRow IsNot Nothing Then txtCurrent.Text = CStr(mGrid.CurrentRow.Cells(0).Value)
    End Sub

    ''' <summary>
    ''' Reads and writes the dial box text directly; no separate copy is kept.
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
                ' Keys.D0 to Keys.D9 are consecutive values, so the offset from D0 is the digit:
                ' Keys.D7 gives '7'. Keys not matched below are ignored.
                txtCurrent.Text &= ChrW(AscW("0"c) + key - Keys.D0)
            Case Keys.Multiply
                txtCurrent.Text &= "*"
            Case Keys.Divide
                txtCurrent.Text &= "#"
        End Select
    End Sub

    Public Sub AddPhoneNumber(strPhoneNumber As String)
        ' Null or empty numbers are not recorded.
        If String.IsNullOrEmpty(strPhoneNumber) Then Return
        Me.AddRow(strPhoneNumber)
    End Sub

    Private Sub AddRow(ByVal strPhoneNumber As String)
        ' Inserting at index 0 keeps the newest number on top; repeated numbers are added again.
        mGrid.Rows.Insert(0, strPhoneNumber)
    End Sub

    Private Sub btnBackspace_Click(sender As Object, e As EventArgs) Handles btnBackspace.Click
        ' The length check avoids a negative Substring length on empty text.
        If txtCurrent.Text.Length > 0 Then txtCurrent.Text = txtCurrent.Text.Substring(0, txtCurrent.Text.Length - 1)
    End Sub


    Private Sub txtAlterNickname_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCurrent.KeyPress
        ' Enter arrives as character 13, the same value as Keys.Enter.
        If e.KeyChar = ChrW(Keys.Enter) Then RaiseEvent Enter(Me, EventArgs.Empty)
    End Sub

    Private Sub txtAlterNickname_TextChanged(sender As Object, e As EventArgs)
    End Sub

End Class
