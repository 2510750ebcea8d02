Imports System.Windows.Forms

''' <summary>The settings' job: a changed value is saved on close and shown by the next window; About opens from it.</summary>
Public Class SettingsTests
    <Fact>
    Public Sub AChangedValueIsShownByTheNextSettingsWindowAndAboutOpens()
        Dim sortOrder As Integer
        Using settings As New AirClient.frmSettings(Nothing)
            settings.Show()
            Dim cbx = CType(settings.Controls.Find("cbxSortOrder", True)(0), ComboBox)
            sortOrder = 1 - cbx.SelectedIndex
            cbx.SelectedIndex = sortOrder
            CType(settings.Controls.Find("btnAbout", True)(0), RadioButton).PerformClick()
            Assert.Single(Application.OpenForms.OfType(Of AirClient.frmAbout)())
            CType(settings.Controls.Find("btnClose", True)(0), Button).PerformClick()
        End Using
        Using settings As New AirClient.frmSettings(Nothing)
            settings.Show()
            Assert.Equal(sortOrder, CType(settings.Controls.Find("cbxSortOrder", True)(0), ComboBox).SelectedIndex)
            settings.Close()
        End Using
        Application.OpenForms.OfType(Of AirClient.frmAbout)().Single().Close()
    End Sub
End Class
