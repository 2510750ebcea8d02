' Lets the user pick Facebook, Google Plus or Twitter; each button closes the form, then raises
' Share so a subscriber does the sharing.
Imports quameVik
Imports quameVik.Android
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports quameVik.Components
Imports quameVik.Components.Controls
Public Class frmNoNearby
    Inherits quameVik.Components.tbBaseGuiForm
#Region "  属性设置  "

    ''' <summary>
    ''' Handlers get the chosen tbShareFlags value as the only element of an Object array passed as
    ''' sender, with Nothing as event args.
    ''' </summary>
    Public Event Share As EventHandler

#End Region

    Protected Overrides Sub SetInterface()
    End Sub

    Private Sub btnFacebook_Click(sender As System.Object, e As System.EventArgs) Handles btnFacebook.Click
        ' The form closes before Share is raised, so handlers run after it has closed.
        Me.Close()
        RaiseEvent Share(New Object() {quameVik.Components.tbShareFlags.Facebook}, Nothing)
    End Sub

    Private Sub btnGoogle_Click(sender As System.Object, e As System.EventArgs) Handles btnGoogle.Click
        Me.Close()
        RaiseEvent Share(New Object() {quameVik.Components.tbShareFlags.GooglePlus}, Nothing)
    End Sub

    Private Sub btnTwitter_Click(sender As System.Object, e As System.EventArgs) Handles btnTwitter.Click
        Me.Close()
        RaiseEvent Share(New Object() {quameVik.Components.tbShareFlags.Twitter}, Nothing)
    End Sub
End Class
