' Shows a contact's name, phone numbers and note in a light-themed dialog. Close dismisses it,
' while OK starts note creation for the contact and then closes.
Imports quameVik.Android
Imports quameVik.Components
Public Class frmCallInfo
    Inherits frmMsgBase
    Dim mContact As quameVik.Android.PhoneContact
    Public Sub New(ByVal cont As PhoneContact, ByVal dev As AirDevice, ByVal soc As AirSocket)
        ' This call is required by the designer.
        InitializeComponent()
        Me.mContact = cont
        ' If evaluates only the chosen branch, so PhoneNumbers(0) is read only when the name is
        ' empty, and that case needs at least one number.
        Me.mContact.Name = If(Me.mContact.Name.IsEmpty(), Me.mContact.PhoneNumbers(0), Me.mContact.Name)
        SetThemes(Themes.Light)
        InitLangs()
        Me.InitCallInfo()
    End Sub

    Private Sub InitCallInfo()
        Me.lblTitle.Text = Me.mContact.Name
        Me.lblTimeFrom.Text = String.Join(", ", Me.mContact.PhoneNumbers)
        Me.lblRemark.Text = Me.mContact.Note
        Me.picIcon.SetImageByState(Global.AirClient.My.Resources.img_calllog_contact)

    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' The contact goes to the launcher in Create mode before this dialog closes.
        Lanuchers.Launch(frmCreateNote.FindOpen(), LanchMode.Create, Me.mContact)
        Me.Close()
    End Sub

End Class
