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
End Interface
