' Settings popup that closes itself as soon as it loses focus.
Imports quameVik.Components

Public Class frmDialPadSetting
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    Private Sub cbxWaitTime_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Any loss of focus, such as clicking another window, closes the form.
    ''' </summary>
    Private Sub frmDialPadSetting_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Close()
    End Sub
End Class
