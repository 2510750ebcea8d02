Imports quameVik.Components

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
End Class
