' A form built on the shared GUI base form, whose control setup and close handler do nothing.
Imports System.Drawing.Drawing2D

Public Class frmNearbyTip
    Inherits quameVik.Components.tbBaseGuiForm


    ''' <summary>
    ''' 初始化控件
    ''' </summary>
    Protected Overrides Sub InitControls()

    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs)
    End Sub
End Class
