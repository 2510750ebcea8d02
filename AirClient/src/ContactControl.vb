' Declares a per-device contact holder with grouped-contact state and two class-wide events keyed
' by a first letter. As shown, the method bodies do nothing, and GetContactControl returns
' Nothing.
Imports Android.Content
Imports quameVik.CoreFoundation

Public Class ContactControl

    Public Delegate Sub AddContactHandler(FirstLetter As String, ByVal c As Contact)
    Public Delegate Sub AddGroupHandler(FirstLetter As String)

    Private Shared mDicContactControl As New Dictionary(Of String, ContactControl)
    ''' <summary>
    ''' Each pair holds a grouping key and its contacts. Nothing shown assigns this list, so it
    ''' stays Nothing.
    ''' </summary>
    Private mListGroupContact As List(Of KeyValuePair(Of String, List(Of Contact)))
    ''' <summary>
    ''' Shared events attach handlers to the class, so every instance raises to the same
    ''' subscribers.
    ''' </summary>
    Public Shared Event AddContactEvent As AddContactHandler
    Public Shared Event AddGroupEvent As AddGroupHandler

    Public Shared Function GetContactControl(dev As quameVik.Android.AirDevice) As ContactControl
        Return Nothing
    End Function

    Public Sub New(dev As quameVik.Android.AirDevice)
    End Sub

    Public Sub AddContact(ByVal item As Contact)

    End Sub

    Public Sub Clear()

    End Sub

    Private Function FirstLetter(ByVal strString As String) As String
        Return Nothing
    End Function
End Class
