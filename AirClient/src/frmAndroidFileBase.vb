Imports quameVik.Components
Imports quameVik.CoreFoundation

''' <summary>
''' Base of the phone's file pages. The pages fill in InitControls and SetInterface; RefreshControls
''' runs both again when the page's device or its rights change.
''' </summary>
Public Class frmAndroidFileBase
    Inherits tbBaseGuiForm

    Public Sub RefreshControls()
        InitControls()
        SetInterface()
    End Sub

    ' The transfer list's buttons act on the download manager's task.
    Protected Sub RetryTransfer(e As DataTransferEventArgs)
        MultiThreadDownload.GetInstance().Add(e)
    End Sub

    ' A stopped task stays in the manager's queue; the manager stops it when it reads Paused.
    Protected Sub RemoveTransfer(e As DataTransferEventArgs)
        e.Status = TaskState.Paused
    End Sub

    Protected Sub CancelTransfer(e As DataTransferEventArgs)
        MultiThreadDownload.GetInstance().Cancel(e)
    End Sub

    Protected Sub OnRefreshCurrentTreeNode(sender As Object)
        RefreshControls()
    End Sub
End Class
