Imports quameVik.CoreFoundation
Imports System.ComponentModel.Design
Imports quameVik.Components

''' <summary>
''' Defines the methods, properties, and events that represent a specified preferences of a user's application
''' </summary>
Public Interface IApplication
    Inherits IServiceContainer

    ' Methods

    ''' <summary>
    ''' Returns the current radio button that triggered last menu item Clicked event.
    ''' </summary>
    ''' <returns>Instance of tbRadioButton.</returns>
    Function GetClickedItem() As tbRadioButton
    Function GetClickedItemName() As String
    ReadOnly Property Language As LanguageInterface
    Sub GotoSettings()

    ''' <summary>
    ''' Both events use EventHandler(Of EventArgs), so handlers take (sender As Object, e As
    ''' EventArgs).
    ''' </summary>
    Event OnMiniToNormal As EventHandler(Of EventArgs)
    Event OnCloseMainForm As EventHandler(Of EventArgs)

    Sub ExitApp()

    ''' <summary>
    ''' The main window, the signed-in account's phones and the one chosen in the main window.
    ''' </summary>
    ReadOnly Property MainForm As FrmMain
    ReadOnly Property DevMgr As AirDeviceManager
    ReadOnly Property Devices As AirDeviceManager
    ReadOnly Property DeviceNow As AirDevice
    ''' <summary>The part of the main window that shows the pages.</summary>
    ReadOnly Property MainViewArea As AirViewArea
    ''' <summary>The licence: a free account has none (Nothing), so it has none that expired.</summary>
    ReadOnly Property ActiveLicense As Object
    ReadOnly Property LicenseExpired As Boolean

    ''' <summary>
    ''' The account's pushes (ApplyCallBackEvent), a contact added on a phone, the link back after
    ''' a loss (PushRcnectChanged, once a phone), and the main window closed (OnParentClosed).
    ''' </summary>
    Event ApplyCallBackEvent As EventHandler(Of AirEventArgs)
    Event ContactChanged As EventHandler(Of AirEventArgs)
    Event PushRcnectChanged As Action(Of AirDevice)
    Event OnParentClosed As EventHandler

    ''' <summary>The signed-in account, a cache of values by key, and the statistics reports.</summary>
    ReadOnly Property AccountManager As AccountManager
    ReadOnly Property Cache As Hashtable
    ReadOnly Property LoginedAccount As AccountManageResult
    ReadOnly Property Web As AirWebReport
    Function AuthorizeAccount(account As String, password As String) As AuthResult
End Interface
