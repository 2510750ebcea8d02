' A floating device form built on frmAirBase: the constructor runs designer setup, then
' InitControls, then InitDownloadManager. The methods with bodies handle file-transfer prompts.
' GetRetryChoice shows a centred retry dialog and hands the checkbox state back to the caller.
' ShowExceedMaxFileSize either states the size limit or, through ShowGoPremium and ShowGoUnlock,
' offers an unlock that moves the float menu to the cloud page's pay panel. These paths share
' mDeviceControl and mHasCancel.
Imports AirClient.Extend.Extension
Imports AirDroid_CefSharp.Event
Imports AirDroid_CefSharp.WinForms
Imports Helper
Imports quameVik.Android
Imports quameVik.Components
Imports quameVik.CoreFoundation
Imports System.Threading
Imports System.Web

Partial Public Class frmFloatingMyDevices
    Inherits frmAirBase

    ''' <summary>
    ''' Read for IsPremiumUser, CloudPage and DeviceInfo, so it must be set before
    ''' ShowExceedMaxFileSize or ShowGoUnlock runs.
    ''' </summary>
    Private mDeviceControl As AirDeviceControl

    Private mDownManager As MultiThreadDownload
    Private mTaskPaths As Dictionary(Of String, MultiThreadDownloadItemInfo)
    ''' <summary>
    ''' When True, the retry dialog's checkbox gets the "skip the rest" caption with a leading
    ''' space; otherwise it gets an empty caption.
    ''' </summary>
    Private mHasCancel As Boolean
    Private mCanShowFolderCloud As Boolean
    Private mHasClose As Boolean

    Public Sub New(ByVal socket As AirSocket)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        InitControls()
        InitDownloadManager()
    End Sub

    Protected Overrides Sub InitControls()
    End Sub

    Private Sub InitDownloadManager()
    End Sub

    Private Sub dgvDevice_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs)
    End Sub

    Private Sub dgvDevice_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs)
    End Sub

    Private Sub dgvDevice_DragLeave(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub OnFileTransfer(ByVal sender As Object, ByVal e As AirFileArgs)
    End Sub

    Private Sub OnCancelTransfer(ByVal sender As Object, ByVal e As AirFileArgs)
    End Sub

    Private Sub OnTaskAdd(ByVal item As MultiThreadDownloadItem)
    End Sub

    Private Sub OnDownloading(ByVal sender As Object, ByVal e As MultiThreadDownloadEventArgs)
    End Sub

    ''' <summary>
    ''' blnCheck is both input and output: it sets the checkbox's starting state and receives
    ''' dac.Checked after the dialog closes. The DialogResult is returned unchanged, and btnOK is
    ''' captioned as the try-again choice.
    ''' </summary>
    Private Function GetRetryChoice(ByRef blnCheck As Boolean, ByVal dev As AirDevice) As DialogResult
        Dim dac = New TwoButtonWithCheckBoxDialog(blnCheck, 0, IIf(Me.mHasCancel, " " & LANGUAGE_MANAGER.GetValue("SkipTheRestOfTransferring"), ""))
        dac.lblTitle.Width = 270
        dac.shadowForm.ShowInTaskbar = False
        dac.lblTitle.Text = LANGUAGE_MANAGER.GetValue("SomethingWentWrongWhileTransferring")
        dac.btnOK.Text = LANGUAGE_MANAGER.GetValue("TryAgain")
        dac.btnCancel.Text = LANGUAGE_MANAGER.GetValue("Cancel")
        dac.StartPosition = FormStartPosition.Manual
        ' The screen is taken from the dialog's location before it is moved, so the dialog is
        ' centred on whichever monitor contains its default position.
        Dim objScreen = Screen.FromPoint(dac.Location)

        Dim workingArea = objScreen.WorkingArea

        ' Centre inside the working area. For X=0, Y=0, 1920x1040 and a 400x200 dialog this gives
        ' (760, 420). The Double results of "/" are converted implicitly to Integer for Point.
        dac.Location = New Point(((workingArea.Width / 2) + workingArea.X) - (dac.Width / 2), ((workingArea.Height / 2) + workingArea.Y) - (dac.Height / 2))
        Dim result = dac.ShowDialog()
        blnCheck = dac.Checked

        Return result
    End Function

    Private Sub OnCancel(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Function GetMaxFileSize() As Long
        Return 0
    End Function

    Private Sub ShowExceedMaxFileSize(ByVal dev As AirDevice, ByVal lngMaxSize As Long)
        ' Premium users only get a notice with the formatted limit. Other users get the unlock
        ' prompt instead.
        If Me.mDeviceControl.IsPremiumUser Then
            Dim dac = New tbCommonDialog(tbSplashBoxIconKind.Warning, LANGUAGE_MANAGER.GetValue("OopsTheFileIsTooBigToTransfer"), String.Format(LANGUAGE_MANAGER.GetValue("FileTransferLimit"), AirFunctionConfig.GetSize(lngMaxSize)) & Environment.NewLine & LANGUAGE_MANAGER.GetValue("SomeCellphoneProvidersLimitDownloadSize"), LANGUAGE_MANAGER.GetValue("OK"))
            dac.StartPosition = FormStartPosition.CenterScreen
            dac.ShowInTaskbar = True
            dac.ShowDialog(Me)
        Else
            Me.ShowGoPremium(dev)
        End If
    End Sub

    Private Sub ShowGoPremium(ByVal dev As AirDevice)
        ' International builds that are not OEM use the Android-premium wording, and all other
        ' builds use the generic text. Both pass blnIsFolder as False.
        If AppConfig.IsIntlVersion AndAlso Not AppConfig.IsOem Then
            ShowGoUnlock(LANGUAGE_MANAGER.GetValue("OopsTheFileIsTooBigToTransfer_AndroidPremium"), dev, False)
        Else
            ShowGoUnlock(LANGUAGE_MANAGER.GetValue("OopsTheFileIsTooBigToTransfer"), dev, False)
        End If
    End Sub

    Private Sub ShowGoUnlock(ByVal strText As String, ByVal dev As AirDevice, ByVal blnIsFolder As Boolean)
        Dim lnkUpload As New LinkLabel

        AddHandler lnkUpload.LinkClicked, AddressOf lnkUploadSizePay_LinkClicked

        ' The dialog is later placed horizontally centred on this point, with its bottom edge at
        ' the point's Y.
        Dim ptScreen = lnkUpload.PointToScreen(New Point(0, 0))

        Dim dac = New tbCommonDialog(tbSplashBoxIconKind.Warning, strText, "", LANGUAGE_MANAGER.GetValue("GOUNLOCK"), LANGUAGE_MANAGER.GetValue("RETRY"), Color.FromArgb(1, 37, 129, 196))

        dac.shadowForm.ShowInTaskbar = False
        dac.shadowForm.Owner = Me

        dac.AddControlLink(strText, lnkUpload)

        dac.StartPosition = FormStartPosition.Manual

        dac.Location = New Point(ptScreen.X - (dac.Width / 2), ptScreen.Y - (dac.Height))

        Dim result = dac.ShowDialog()
        ' On OK the float menu switches to tab index 1 and the cloud page's pay panel is expanded.
        ' The cloud switch and pre-request card are set only when dev.Model exists, but ExpandPay
        ' runs either way.
        If result = System.Windows.Forms.DialogResult.OK Then
            Me.tlpFloatMenu.SelectedIndex = 1

            If dev.Model IsNot Nothing Then
                ' The guard checks dev.Model, but the cloud ID is read from
                ' mDeviceControl.DeviceInfo.Model.
                Me.mDeviceControl.CloudPage.SwitchCloud(Me.mDeviceControl.DeviceInfo.Model.CloudID)

                Me.mDeviceControl.CloudPage.PreRequestCard = dev.Model.Request.GetRequestCard(3)
            End If

            Me.mDeviceControl.CloudPage.ExpandPay()
        End If
    End Sub

    Private Sub lnkUploadSizePay_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
    End Sub

    Private Sub lnkUploadFolderPay_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
    End Sub

    Private Sub AutoLogin(ByVal handler As ParameterizedThreadStart, ByVal objParas As Object)
    End Sub

    Private Sub AutoLoginManageAccount(ByVal objObject As Object)
    End Sub

    Private Sub AutoLoginExchanged(ByVal objObject As Object)
    End Sub

    Private Sub OnDownloaded(ByVal sender As Object, ByVal e As MultiThreadDownloadCompletedEventArgs)
    End Sub

    Private Sub OnCloseFolderCloud(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

End Class
