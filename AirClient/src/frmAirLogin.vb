''' <summary>
''' The sign-in: account and password, remembered in the settings. It signs in on the account's
''' link (DesktopCachedData.Instance.AirSocket); a refused account shows the error and stays.
''' Shown as a dialog at the start, or on its own after a kick-out (frmKnockOut).
''' </summary>
Public Class frmAirLogin
    Inherits quameVik.Components.tbBaseGuiForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub InitControls()
        Me.txtAccount.Text = My.Settings.LoginAccount
        Me.txtPassword.Text = My.Settings.LoginPassword
    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Dim user As AirUser = DesktopCachedData.Instance.AirSocket.Login(Me.txtAccount.Text.Trim(), Me.txtPassword.Text)
        If user Is Nothing Then
            Me.lblError.Visible = True
            Return
        End If

        My.Settings.LoginAccount = user.Account
        My.Settings.LoginPassword = Me.txtPassword.Text
        My.Settings.Save()
        ' Shown on its own (after a kick-out), the main window takes the phones again.
        If Not Me.Modal Then FrmMain.Instance.RefreshDevices()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
