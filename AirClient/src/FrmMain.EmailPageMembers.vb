''' <summary>
''' The members of IApplication that the email page uses.
''' </summary>
Partial Class FrmMain

    Private ReadOnly mFileItems As New FileItemManager()
    Private mMessages As MessageManager

    Public ReadOnly Property PhoneFileMgr As FileItemManager Implements IApplication.PhoneFileMgr, IApplication.FileMgr
        Get
            Return mFileItems
        End Get
    End Property

    Public ReadOnly Property MessageManager As MessageManager Implements IApplication.MessageManager
        Get
            If mMessages Is Nothing Then mMessages = New MessageManager(Me)
            Return mMessages
        End Get
    End Property

    Public ReadOnly Property SyncClient As AccountManager Implements IApplication.SyncClient
        Get
            Return Me.AccountManager
        End Get
    End Property

    ''' <summary>The chosen phone keeps its own contacts.</summary>
    Public ReadOnly Property ContactMgr As AirDevice Implements IApplication.ContactMgr
        Get
            Return Me.DeviceNow
        End Get
    End Property

    ''' <summary>Closes the send-mail guides still open.</summary>
    Public Sub RemoveSendMailGuideMsgs() Implements IApplication.RemoveSendMailGuideMsgs
        For Each frm As frmSendMailGuide In System.Windows.Forms.Application.OpenForms.OfType(Of frmSendMailGuide)().ToList()
            frm.Close()
        Next
    End Sub

    ''' <summary>
    ''' Shows a page of the given type, made from args, over the view area; closing it goes back to
    ''' the page under it (NotificationMessage.TYPE_BACK), or, when blnModal, shows it as a dialog.
    ''' </summary>
    Public Sub PushFrm(sender As Form, frmType As Type, intType As Integer, blnModal As Boolean, ParamArray args() As Object) Implements IApplication.PushFrm
        Dim frm As Form = CType(Activator.CreateInstance(frmType, args), Form)
        If blnModal Then
            frm.ShowDialog(sender)
            Return
        End If
        frm.TopLevel = False
        frm.FormBorderStyle = FormBorderStyle.None
        frm.Dock = DockStyle.Fill
        Me.pnlMainView.Controls.Add(frm)
        frm.BringToFront()
        frm.Show()
    End Sub

End Class
