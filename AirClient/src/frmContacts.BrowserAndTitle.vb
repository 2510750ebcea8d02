Imports quameVik.Components

Partial Public Class frmContacts
    Private mWbsContact As tbWebBrowserEx

    ''' <summary>The page follows the phone chosen in the main window.</summary>
    Public Overrides Sub SelecteDevice(device As quameVik.Android.AirDevice)
        MyBase.SelecteDevice(device)
        SeletedDevice(device)
    End Sub

    ''' <summary>The contacts page's browser, made by SetContactsJsCallback.</summary>
    Private ReadOnly Property GetAirViewWebBrowserEx As tbWebBrowserEx
        Get
            Return mWbsContact
        End Get
    End Property

    ''' <summary>
    ''' Makes the browser that fills pnlContainer beside the list. Its script bridge (window.external.NewMessage)
    ''' carries the page's calls back to wbChat_NewMessage.
    ''' </summary>
    Private Sub SetContactsJsCallback()
        mWbsContact = New tbWebBrowserEx With {.Dock = DockStyle.Fill}
        pnlContainer.Controls.Add(mWbsContact)
        pnlGroups.Dock = DockStyle.Left
        pnlGroups.Width = 360
        mWbsContact.BringToFront()
        ' The search box and the filter button head the list.
        pnlGroups.Controls.Add(pnlSearch)
        pnlSearch.Visible = True
    End Sub

    ''' <summary>Puts the module title and the reconnect strip into tlpTitle.</summary>
    Private Sub SetTitleButton()
        mTitle = New AirModelTitle With {.Dock = DockStyle.Fill}
        tlpTitle.Controls.Add(mTitle, 0, 1)
        mPushTitle = New frmPushReconnectTitle With {.TopLevel = False, .Dock = DockStyle.Fill}
        pnlPushTitle.Controls.Add(mPushTitle)
        mTitleHeight = pnlPushTitle.Height
    End Sub

    ''' <summary>Gives the reconnect strip's row the height measured when it was placed.</summary>
    Private Sub SetTitleLocation()
        tlpTitle.RowStyles(0) = New RowStyle(SizeType.Absolute, mTitleHeight)
    End Sub

    Private Sub writeDebug(text As String)
        quameVik.CoreFoundation.Logger.WriteLine(quameVik.Android.LogType.Debug, text)
    End Sub
End Class
