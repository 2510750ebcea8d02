' Settings window: before it is shown, the stored values in My.Settings are loaded into its text
' boxes and combo boxes. The change handlers copy each control's current value into private
' fields, and closing writes those fields back and saves them. ShowSettings opens the window
' modally on a new STA thread, so the caller keeps running. Closing also closes any About window
' running on that same thread.
Imports System.Drawing
Imports System.Windows.Forms
Imports quameVik.Android
Imports quameVik.Components
Imports System

Public Class frmSettings : Inherits AirClient.frmPngBase
    ''' <summary>
    ''' Assigned from the shared ApplicationPresentation instance when SetInterface runs.
    ''' </summary>
    Private PI As IApplicationPresentation

    ''' <summary>
    ''' The application reference is kept so the About button can pass it on.
    ''' </summary>
    Public Sub New(ByVal mApplication As AirClient.IApplication)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.mApplication = mApplication

    End Sub

    Protected Overrides Sub SetInterface()
        PI = ApplicationPresentation.Instance
        ' Whenever the base class raises SettingsChanged, SetStyle runs again.
        AddHandler MyBase.SettingsChanged, AddressOf Me.OnSettingsUpdate
    End Sub

    Private Sub SetStyle()

    End Sub

    Private Sub OnSettingsUpdate(ByVal sender As Object, ByVal e As EventArgs)
        SetStyle()
    End Sub

    Protected Overrides Sub InitControls()
        MyBase.InitControls()
        SetStyle()
    End Sub

    Protected Overrides Sub BeforeFormShow()
        ' Assigning Text and SelectedIndex raises the change handlers below, which fill the
        ' backing fields that BeforeFormClose saves.
        txtImagePath.Text = My.Settings.ImagePath
        txtFilePath.Text = My.Settings.FilePath
        ' Each stored integer is used directly as a list index, so it must lie within that combo
        ' box's item range or the assignment throws ArgumentOutOfRangeException.
        cbxFileSendFailure.SelectedIndex = My.Settings.FileSendFailure
        cbxShowOrder.SelectedIndex = My.Settings.ShowOrder
        cbxSortOrder.SelectedIndex = My.Settings.SortOrder
        cbCloseAirMirror.SelectedIndex = My.Settings.CloseAirMirror
        cbxSMSCloseTime.SelectedIndex = My.Settings.SMSCloseTime
        cbxNotifyCloseTime.SelectedIndex = My.Settings.NotifyCloseTime
    End Sub

    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
        ' The values come from the backing fields, not from reading the controls now.
        My.Settings.ImagePath = _imagePath
        My.Settings.FilePath = _filePath
        My.Settings.FileSendFailure = _FileSendFailure
        My.Settings.ShowOrder = _ShowOrder
        My.Settings.SortOrder = _SortOrder
        My.Settings.CloseAirMirror = _CloseAirMirror
        My.Settings.SMSCloseTime = _SMSCloseTime
        My.Settings.NotifyCloseTime = _NotifyCloseTime
        ' Save persists the values, so the next BeforeFormShow loads them.
        My.Settings.Save()
        ' About, opened from here, runs on this window's thread, which ends with it: it closes too.
        For Each frm As frmAbout In Application.OpenForms.OfType(Of frmAbout)().Where(Function(f) Not f.InvokeRequired).ToList()
            frm.Close()
        Next
    End Sub

    Private Sub btnMini_Click(sender As Object, e As EventArgs) Handles btnMini.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>Each button shows its part of the window: Trusted phones and Notifications lie over the settings, which Settings shows.</summary>
    Private Sub btnPage_CheckedChanged(sender As Object, e As EventArgs) Handles btnTrust.CheckedChanged, btnNotifySetting.CheckedChanged, btnSettings.CheckedChanged
        uctTrust.Visible = btnTrust.Checked
        pnlNotifySetting.Visible = btnNotifySetting.Checked
    End Sub

    Private Sub btnAbout_Click(sender As Object, e As EventArgs) Handles btnAbout.Click
        frmAbout.ShowAbout(mApplication)
    End Sub

    Private Sub btnPath_Click(sender As Object, e As EventArgs) Handles btnImagePath.Click, btnFilePath.Click
        ' The sender decides which text box the chosen folder is written to.
        Dim txt As Control = If(sender Is btnImagePath, txtImagePath, txtFilePath)
        Using dlg As New FolderBrowserDialog()
            ' The dialog starts at the path already entered. On OK the text changes and
            ' TextChanged updates the matching field; on Cancel nothing changes.
            dlg.SelectedPath = txt.Text
            If dlg.ShowDialog(Me) = DialogResult.OK Then txt.Text = dlg.SelectedPath
        End Using
    End Sub

    Private Sub RestoreMouseMove(ByVal c As Control)
        For Each sub_c As Control In c.Controls
            RemoveHandler sub_c.MouseMove, AddressOf Me.frmSettings_MouseMove
        Next
    End Sub
    Private Sub frmSettings_MouseMove(ByVal c As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub
    Private Sub frmSettings_MouseDown(ByVal c As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub
    Private Sub frmSettings_MouseUp(ByVal c As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub
    Public Shared Sub ShowSettings(ByVal mApplication As IApplication)
        ' The form gets its own thread, so ShowDialog runs its own message loop and ShowSettings
        ' returns at once. The thread ends when the dialog closes.
        Dim dispatherThread As New System.Threading.Thread(Sub()
                                                               Dim settings As New frmSettings(mApplication)
                                                               settings.ShowDialog()
                                                           End Sub)
        ' Windows Forms dialogs such as FolderBrowserDialog need a single-threaded apartment, and
        ' the apartment state has to be set before Start.
        dispatherThread.TrySetApartmentState(Threading.ApartmentState.STA)
        dispatherThread.Start()
    End Sub
#Region "Methods"
    ''' <summary>
    ''' These fields hold pending values, written to My.Settings only in BeforeFormClose.
    ''' </summary>
    Private _FileSendFailure As Integer
    Private _ShowOrder As Integer
    Private _SortOrder As Integer
    Private _imagePath As String
    Private _filePath As String
    Private _CloseAirMirror As Integer
    Private _SMSCloseTime As Integer
    Private _NotifyCloseTime As Integer

    Private Sub SelectedValueChange(ByVal c As Object, ByVal e As EventArgs) Handles cbxFileSendFailure.SelectedIndexChanged, cbxShowOrder.SelectedIndexChanged, cbxSortOrder.SelectedIndexChanged, cbCloseAirMirror.SelectedIndexChanged, cbxSMSCloseTime.SelectedIndexChanged, cbxNotifyCloseTime.SelectedIndexChanged
        ' Each combo box's Tag must hold its own name as a string. A Tag that matches no case
        ' leaves every field unchanged.
        Dim whatSelected As String = CType(CType(c, Control).Tag, String)
        Select Case whatSelected
            Case "cbxFileSendFailure"
                _FileSendFailure = CType(c, ComboBox).SelectedIndex
            Case "cbxShowOrder"
                _ShowOrder = CType(c, ComboBox).SelectedIndex
            Case "cbxSortOrder"
                _SortOrder = CType(c, ComboBox).SelectedIndex
            Case "cbCloseAirMirror"
                _CloseAirMirror = CType(c, ComboBox).SelectedIndex
            Case "cbxSMSCloseTime"
                _SMSCloseTime = CType(c, ComboBox).SelectedIndex
            Case "cbxNotifyCloseTime"
                _NotifyCloseTime = CType(c, ComboBox).SelectedIndex

        End Select
    End Sub

    Private Sub TextChanged(ByVal c As Object, ByVal e As EventArgs) Handles txtImagePath.TextChanged, txtFilePath.TextChanged
        ' The text box's Tag becomes the key, so it must equal one of the AirModelKey values that
        ' PathChanged checks.
        PathChanged(c, New SettingsChangedEventArgs With {.Key = CType(c, Control).Tag, .NewValue = CType(c, Control).Text})
    End Sub

    Private Sub PathChanged(ByVal sender As Object, _
                                ByVal e As quameVik.Android.SettingsChangedEventArgs)
        ' The key decides whether the new text goes to the image path or the file path. Any other
        ' key is ignored.
        Select Case e.Key
            Case AirModelKey.ImageDownloadPath
                _imagePath = CType(e.Value, String)
            Case AirModelKey.FileDownloadPath
                _filePath = CType(e.Value, String)

        End Select

    End Sub

#End Region

End Class
