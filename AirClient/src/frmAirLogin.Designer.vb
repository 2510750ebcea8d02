<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAirLogin
    Inherits quameVik.Components.tbBaseGuiForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblAccount = New quameVik.Components.tbLabel()
        Me.txtAccount = New System.Windows.Forms.TextBox()
        Me.lblPassword = New quameVik.Components.tbLabel()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblError = New quameVik.Components.tbLabel()
        Me.btnLogin = New quameVik.Components.tbButton()
        Me.SuspendLayout()
        '
        'lblAccount
        '
        Me.lblAccount.AutoSize = True
        Me.lblAccount.Location = New System.Drawing.Point(30, 52)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Text = "Account"
        '
        'txtAccount
        '
        Me.txtAccount.Location = New System.Drawing.Point(30, 72)
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(280, 22)
        Me.txtAccount.TabIndex = 0
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(30, 104)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(30, 124)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(280, 22)
        Me.txtPassword.TabIndex = 1
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'lblError
        '
        Me.lblError.AutoSize = True
        Me.lblError.ForeColor = System.Drawing.Color.Red
        Me.lblError.Location = New System.Drawing.Point(30, 156)
        Me.lblError.Name = "lblError"
        Me.lblError.Text = "The account or the password is wrong."
        Me.lblError.Visible = False
        '
        'btnLogin
        '
        Me.btnLogin.ColorScheme = quameVik.Components.ControlColors.Green
        Me.btnLogin.ForeColor = System.Drawing.Color.White
        Me.btnLogin.Location = New System.Drawing.Point(210, 184)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(100, 28)
        Me.btnLogin.TabIndex = 2
        Me.btnLogin.Text = "Sign in"
        '
        'frmAirLogin
        '
        Me.AcceptButton = Me.btnLogin
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = quameVik.Components.tbBorderStyle.FixedSingle
        Me.ClientSize = New System.Drawing.Size(340, 232)
        Me.Controls.Add(Me.lblAccount)
        Me.Controls.Add(Me.txtAccount)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me.btnLogin)
        Me.Name = "frmAirLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sign in"
        Me.TitleHeight = 30.0!
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAccount As quameVik.Components.tbLabel
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As quameVik.Components.tbLabel
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblError As quameVik.Components.tbLabel
    Friend WithEvents btnLogin As quameVik.Components.tbButton
End Class
