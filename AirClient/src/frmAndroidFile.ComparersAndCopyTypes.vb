' Declares helper types for the Android file form: a header-and-position pair with its comparer, a
' record bundling a move or copy request, a comparer over indexed transfer event pairs, and a
' public non-generic comparer holding a sort-order modifier.
Imports quameVik.Android
Imports quameVik.Components
Imports quameVik.Device.Connection
Imports quameVik.Android.ADB
Imports quameVik.Device
Imports quameVik

Partial Public Class frmAndroidFile
    Inherits frmAndroidFileBase

    Private Class GroupTop
        Public Header As String
        Public Top As Integer
    End Class

    Private Class GroupTopComparer
        Implements IComparer(Of GroupTop)

        Public Function Compare(x As GroupTop, y As GroupTop) As Integer Implements IComparer(Of GroupTop).Compare

        End Function
    End Class

    ''' <summary>
    ''' Carries one pending operation: the parent path and node name, whether to move or copy, and
    ''' the affected list items.
    ''' </summary>
    Private Class FileCopyActionData
        Public ParentPath As String
        Public ParentNodeName As String
        Public Action As FileCopyAction
        Public Items As List(Of ListViewItem)
    End Class

    Private Class TaskOrderComparer

        Public Function Compare(x As KeyValuePair(Of Integer, CoreFoundation.DataTransferEventArgs), y As KeyValuePair(Of Integer, CoreFoundation.DataTransferEventArgs)) As Integer

        End Function
    End Class

    ''' <summary>
    ''' Selects the operation stored in FileCopyActionData.Action.
    ''' </summary>
    Private Enum FileCopyAction
        Move
        Copy
    End Enum
End Class

Public Class FileManagementComparer
    Implements IComparer

    Private sortOrderModifier As Integer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

    End Function

End Class
