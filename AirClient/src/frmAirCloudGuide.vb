Imports quameVik.Android

''' <summary>
''' The first page of a backup type: what will be backed up, and a button to go on to the backup.
''' </summary>
Public Class frmAirCloudGuide
    Private mSkip As Action

    Public Sub New(dev As AirDevice, type As AirCloudType, onSkip As Action)
        InitializeComponent()
        mSkip = onSkip
        lblMessage.Text = String.Format("Back up the {0} of {1} to this computer.", type.ToString().ToLower(), dev.Name)
    End Sub

    Private Sub btnSkip_Click(sender As Object, e As EventArgs) Handles btnSkip.Click
        Me.Hide()
        mSkip?.Invoke()
    End Sub
End Class
