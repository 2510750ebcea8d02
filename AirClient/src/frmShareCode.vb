' A form that takes a code typed into txtAlterNickname, checks its length with spaces removed,
' keeps the accepted text in ShareCode and raises Save for the host. If the check fails,
' lblAlterFailure is shown and Save is not raised. Save carries Nothing as sender and arguments,
' so listeners read the code from ShareCode.
Imports quameVik.Android
Imports quameVik.CoreFoundation

Public Class frmShareCode

    Public Event Skip As EventHandler
    Public Event Save As EventHandler

    Private _ShareCode As String

    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Me.TextIconResourceKey = "icon_nav_share_code"
    End Sub

    Protected Overrides Sub SetInterface()
        MyBase.SetInterface()
    End Sub

    Private Sub TxtAlterNickname_GetText(sender As Object, e As EventArgs)
        ' Spaces are stripped before the test, so text such as "   " counts as empty and disables
        ' Save.
        If String.IsNullOrEmpty(txtAlterNickname.Text.Replace(" ", "")) Then
            btnSave.Enabled = False
        Else
            btnSave.Enabled = True
        End If
    End Sub

    Private Sub btnSkip_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

    End Sub
    Property ShareCode As String
        Get
            Return _ShareCode
        End Get
        Set(value As String)
           _ShareCode = value

        End Set
    End Property

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The Enter-key handler calls this method directly, so this guard keeps a disabled button
        ' from saving.
        If Not btnSave.Enabled Then Exit Sub

        ' Accepts 8 to 20 characters, not counting spaces: "abcd efgh" counts as 8 and passes.
        If txtAlterNickname.Text.Replace(" ", "").Length < 8 Or txtAlterNickname.Text.Replace(" ", "").Length > 20 Then
            ShowNicknameInvalid()
            Exit Sub
        End If

        ' The stored value keeps any spaces the length check ignored.
        Me.ShareCode = txtAlterNickname.Text

        RaiseEvent Save(Nothing, Nothing)
    End Sub

    Private Sub pnlNickname_Click(sender As Object, e As EventArgs)
        txtAlterNickname.Focus()
    End Sub

    Private Sub lblNickname_Click(sender As Object, e As EventArgs)
        txtAlterNickname.Focus()
    End Sub

    Private Sub txtAlterNickname_TextChanged(sender As Object, e As EventArgs) Handles txtAlterNickname.TextChanged

    End Sub

    Public Sub ShowAlertFailure()
        Dim location As Point = lblAlterNickname.Parent.PointToScreen(lblAlterNickname.Location)
    End Sub

    Public Sub ShowNicknameInvalid(Optional strNickWord As String = "")
        lblAlterFailure.Visible = True
    End Sub

    Private Sub txtAlterNickname_KeyPress(sender As Object, e As KeyPressEventArgs)

    End Sub

    Private Sub txtLoginPassword_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' Passes Nothing as the event arguments, which btnSave_Click does not read.
            btnSave_Click(Me.btnSave, Nothing)
        End If
    End Sub

    Private Sub frmShareCode_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    Private Sub txtAlterNickname_KeyUp(sender As Object, e As KeyEventArgs) Handles txtAlterNickname.KeyUp
        FormatCode()
    End Sub

    Private Sub FormatCode()
        Dim location As Integer = Me.txtAlterNickname.Location.X
        txtAlterNickname.Location = New Point(location, Me.txtAlterNickname.Location.Y)
    End Sub

End Class
