Imports quameVik.Android
Imports quameVik.Components

''' <summary>
''' Base of the program's own dialogs (settings, avatar editor, number import, verification, the
''' action menu). It holds the host application and the device the dialog works on. SettingsChanged
''' tells the dialog that the program's settings changed while it is open.
''' </summary>
Public Class frmPngBase
    Inherits tbBaseGuiForm

    Protected mApplication As IApplication
    Protected mDevice As AirDevice

    Public Event SettingsChanged As EventHandler

    Public Sub New()
    End Sub

    Public Sub New(app As IApplication, Optional dev As AirDevice = Nothing)
        mApplication = app
        mDevice = dev
    End Sub
End Class
