''' <summary>
''' Groups small argument and parameter holders with the comparers that order packages, grid rows
''' and list items. The holder classes only store what their constructors or setters are given and
''' carry no logic, so callers fill and read them directly. The ordering logic lives in the three
''' comparers. Packages are ordered by their Modify value, newest first. Grid rows are ordered by
''' the column the grid reports as sorted, with rows whose first cell is True kept apart from the
''' other rows. List items are ordered by an integer held in a subitem's Tag. The grid comparer
''' takes its column and direction from the grid's own state rather than from arguments.
''' </summary>
Public Class MediaEventArgs
    Private mFiles As String()
    Private mNode As quameVik.Components.tbTreeNode
    Private mType As quameVik.Android.MediaType

    Public Property Files As String()
        Get
            Return mFiles
        End Get
        Set(ByVal value As String())
            mFiles = value
        End Set
    End Property
    Public Property Node As quameVik.Components.tbTreeNode
        Get
            Return mNode
        End Get
        Set(ByVal value As quameVik.Components.tbTreeNode)
            mNode = value
        End Set
    End Property
    Public Property Type As quameVik.Android.MediaType
        Get
            Return mType
        End Get
        Set(ByVal value As quameVik.Android.MediaType)
            mType = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the array reference as given, so Files and the caller's array are the same object.
    ''' </summary>
    Public Sub New(ByVal arrFile As String(), ByVal node As quameVik.Components.tbTreeNode, ByVal type As quameVik.Android.MediaType)
        Me.mFiles = arrFile
        Me.mNode = node
        Me.mType = type
    End Sub

End Class
Public Class ApplePackageReaderSort
    Implements IComparer(Of quameVik.CoreFoundation.PackageInfo)

    Public Function Compare(ByVal x As quameVik.CoreFoundation.PackageInfo, ByVal y As quameVik.CoreFoundation.PackageInfo) As Integer Implements IComparer(Of quameVik.CoreFoundation.PackageInfo).Compare
        ' Operands are swapped (y against x) so a later Modify value sorts first. For Modify
        ' values 5 and 9 with x holding 5, the result is 9.CompareTo(5) = 1, placing the 9 item
        ' ahead.
        Return y.Modify.CompareTo(x.Modify)
    End Function
End Class
Public Class DataGridViewRowComparer : Implements IComparer(Of DataGridViewRow)

    ''' <summary>
    ''' Only SortType.File turns on the column-specific rules below. With any other value, every
    ''' column falls through to the plain text comparison at the end.
    ''' </summary>
    Private type As SortType

    Public Sub New(ByVal tempType As SortType)
        type = tempType
    End Sub

    ''' <summary>
    ''' Takes the sorted column and direction from the grid that owns row x rather than from its own
    ''' state. Cell 0 of every row must convert to Boolean; foldera and folderb read it as the
    ''' folder flag.
    ''' </summary>
    Public Function Compare(ByVal x As DataGridViewRow, ByVal y As DataGridViewRow) As Integer Implements IComparer(Of DataGridViewRow).Compare
        Dim dgv As DataGridView = x.DataGridView
        Dim sort As DataGridViewColumn = dgv.SortedColumn
        Dim value As Integer

        ' Name column: a mixed pair is decided by the folder flag alone, while a same-kind pair
        ' compares its cell text with String.Compare in the same sense for both orders. Ascending
        ' with x a folder and y not gives -1, so the folder is ordered before the file. The
        ' descending branch flips only these mixed results.
        If sort IsNot Nothing AndAlso sort.Name = tbDataGridView.COL_LONGFILENAME AndAlso type = SortType.File Then
            Dim foldera As Boolean = CType(x.Cells(0).Value, Boolean)
            Dim folderb As Boolean = CType(y.Cells(0).Value, Boolean)

            If dgv.SortOrder = SortOrder.Descending Then
                If foldera AndAlso folderb Then
                    value = String.Compare(x.Cells(sort.Index).Value.ToString(), y.Cells(sort.Index).Value.ToString())
                ElseIf folderb Then
                    value = -1
                ElseIf foldera Then
                    value = 1
                Else
                    value = String.Compare(x.Cells(sort.Index).Value.ToString(), y.Cells(sort.Index).Value.ToString())
                End If
            Else
                If foldera AndAlso folderb Then
                    value = String.Compare(x.Cells(sort.Index).Value.ToString(), y.Cells(sort.Index).Value.ToString())
                ElseIf folderb Then
                    value = 1
                ElseIf foldera Then
                    value = -1
                Else
                    value = String.Compare(x.Cells(sort.Index).Value.ToString(), y.Cells(sort.Index).Value.ToString())
                End If
            End If
        ElseIf sort IsNot Nothing AndAlso sort.Name = tbDataGridView.COL_FILESIZE AndAlso type = SortType.File Then
            Dim foldera As Boolean = CType(x.Cells(0).Value, Boolean)
            Dim folderb As Boolean = CType(y.Cells(0).Value, Boolean)

            If dgv.SortOrder = SortOrder.Descending Then
                If foldera AndAlso folderb Then
                    value = String.Compare(x.Cells(sort.Index).Value.ToString(), y.Cells(sort.Index).Value.ToString())
                ElseIf folderb Then
                    value = -1
                ElseIf foldera Then
                    value = 1
                Else
                    value = CLng(y.Cells(sort.Index).Tag).CompareTo(CLng(x.Cells(sort.Index).Tag))
                End If
            Else
                If foldera AndAlso folderb Then
                    value = String.Compare(x.Cells(sort.Index).Value.ToString(), y.Cells(sort.Index).Value.ToString())
                ElseIf folderb Then
                    value = 1
                ElseIf foldera Then
                    value = -1
                Else
                    value = CLng(x.Cells(sort.Index).Tag).CompareTo(CLng(y.Cells(sort.Index).Tag))
                End If
            End If
        ElseIf sort IsNot Nothing AndAlso sort.Name = tbDataGridView.COL_LASTTIME AndAlso type = SortType.File Then
            Dim foldera As Boolean = CType(x.Cells(0).Value, Boolean)
            Dim folderb As Boolean = CType(y.Cells(0).Value, Boolean)

            If dgv.SortOrder = SortOrder.Descending Then
                If foldera AndAlso folderb Then
                    value = CDate(y.Cells(sort.Index).Tag).CompareTo(CDate(x.Cells(sort.Index).Tag))
                ElseIf folderb Then
                    value = -1
                ElseIf foldera Then
                    value = 1
                Else
                    value = CDate(y.Cells(sort.Index).Tag).CompareTo(CDate(x.Cells(sort.Index).Tag))
                End If
            Else
                If foldera AndAlso folderb Then
                    value = CDate(x.Cells(sort.Index).Tag).CompareTo(CDate(y.Cells(sort.Index).Tag))
                ElseIf folderb Then
                    value = 1
                ElseIf foldera Then
                    value = -1
                Else
                    value = CDate(x.Cells(sort.Index).Tag).CompareTo(CDate(y.Cells(sort.Index).Tag))
                End If
            End If
        Else
            ' Every other column, and every column when type is not SortType.File, uses
            ' culture-sensitive String.Compare of the cell text in ascending sense regardless of
            ' SortOrder.
            value = String.Compare(x.Cells(sort.Index).Value.ToString(), y.Cells(sort.Index).Value.ToString())
        End If
        Return value
    End Function
End Class
''' <summary>
''' Bundles a name, two paths, a node type and five Boolean flags into one object so they travel as
''' a single argument.
''' </summary>
Public Class ThreadPara
    Private mName As String
    Private mPath As String
    Private mFullPath As String

    Private mNodeType As TreeNodeType
    Private mLoadDetail As Boolean
    Private mLoadTreeNode As Boolean
    Private mIsGoToPath As Boolean
    Private _isRefresh As Boolean
    Private mCanUseCache As Boolean
    Public Property Name As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property
    Public Property Path As String
        Get
            Return mPath
        End Get
        Set(ByVal value As String)
            mPath = value
        End Set
    End Property
    Public Property FullPath As String
        Get
            Return mFullPath
        End Get
        Set(ByVal value As String)
            mFullPath = value
        End Set
    End Property

    Public Property NodeType As TreeNodeType
        Get
            Return mNodeType
        End Get
        Set(ByVal value As TreeNodeType)
            mNodeType = value
        End Set
    End Property
    Public Property LoadDetail As Boolean
        Get
            Return mLoadDetail
        End Get
        Set(ByVal value As Boolean)
            mLoadDetail = value
        End Set
    End Property
    Public Property LoadTreeNode As Boolean
        Get
            Return mLoadTreeNode
        End Get
        Set(ByVal value As Boolean)
            mLoadTreeNode = value
        End Set
    End Property
    Public Property IsGoToPath As Boolean
        Get
            Return mIsGoToPath
        End Get
        Set(ByVal value As Boolean)
            mIsGoToPath = value
        End Set
    End Property
    Public Property IsRefresh As Boolean
        Get
            Return _isRefresh
        End Get
        Set(ByVal value As Boolean)
            _isRefresh = value
        End Set
    End Property
    Public Property CanUseCache As Boolean
        Get
            Return mCanUseCache
        End Get
        Set(ByVal value As Boolean)
            mCanUseCache = value
        End Set
    End Property
    ''' <summary>
    ''' The last three flags are optional and default to False, so callers that omit them get no
    ''' go-to-path, no refresh and no cache use.
    ''' </summary>
    Public Sub New(ByVal strName As String, ByVal strPath As String, ByVal strFullPath As String, ByVal nodeType As TreeNodeType, ByVal blnLoadDetail As Boolean, ByVal blnLoadTreeNode As Boolean, Optional ByVal blnIsGoToPath As Boolean = False, Optional ByVal bIsRefresh As Boolean = False, Optional ByVal blnCanUseCache As Boolean = False)
        Me.Name = strName
        Me.Path = strPath
        Me.FullPath = strFullPath
        Me.NodeType = nodeType
        Me.LoadDetail = blnLoadDetail
        Me.LoadTreeNode = blnLoadTreeNode
        Me.IsGoToPath = blnIsGoToPath
        Me.IsRefresh = bIsRefresh
        Me.CanUseCache = blnCanUseCache
    End Sub
End Class
Public Class SearchPara
    Private mSearchPaths As List(Of String)
    Private mSearchText As String
    Private mSearchFolder As Boolean
    Private mSearchFolderTop As Boolean
    Private mSearchApp As Boolean
    Public Property SearchPaths As List(Of String)
        Get
            Return mSearchPaths
        End Get
        Set(ByVal value As List(Of String))
            mSearchPaths = value
        End Set
    End Property
    Public Property SearchText As String
        Get
            Return mSearchText
        End Get
        Set(ByVal value As String)
            mSearchText = value
        End Set
    End Property
    Public Property SearchFolder As Boolean
        Get
            Return mSearchFolder
        End Get
        Set(ByVal value As Boolean)
            mSearchFolder = value
        End Set
    End Property
    Public Property SearchFolderTop As Boolean
        Get
            Return mSearchFolderTop
        End Get
        Set(ByVal value As Boolean)
            mSearchFolderTop = value
        End Set
    End Property
    Public Property SearchApp As Boolean
        Get
            Return mSearchApp
        End Get
        Set(ByVal value As Boolean)
            mSearchApp = value
        End Set
    End Property
    Public Sub New(ByVal strSearchPath As List(Of String), ByVal strSearchText As String, ByVal blnSearchFolder As Boolean, ByVal blnSearchFolderTop As Boolean, ByVal blnSearchApp As Boolean)
        ' Keeps the caller's list object itself, so later changes to that list are visible through
        ' SearchPaths.
        Me.mSearchPaths = strSearchPath
        Me.mSearchText = strSearchText
        Me.mSearchFolder = blnSearchFolder
        Me.mSearchFolderTop = blnSearchFolderTop
        Me.mSearchApp = blnSearchApp
    End Sub
End Class

''' <summary>
''' Has no constructor; until set, both paths are Nothing and UpdateTime holds the default DateTime
''' value.
''' </summary>
Public Class WatcherFileInfo
    Private strFileOnPC As String
    Private strFileOniPhone As String
    Private timeUpdate As DateTime
    Public Property FileOnPC As String
        Get
            Return strFileOnPC
        End Get
        Set(ByVal value As String)
            strFileOnPC = value
        End Set
    End Property
    Public Property FileOniPhone As String
        Get
            Return strFileOniPhone
        End Get
        Set(ByVal value As String)
            strFileOniPhone = value
        End Set
    End Property
    Public Property UpdateTime As DateTime
        Get
            Return timeUpdate
        End Get
        Set(ByVal value As DateTime)
            timeUpdate = value
        End Set
    End Property
End Class

''' <summary>
''' Orders ListView items ascending by the Int64 value parsed from the Tag of subitem col; the
''' parameterless constructor uses column 0.
''' </summary>
Friend Class ListViewItemSizeComparer
    Implements IComparer

    Private col As Integer

    Public Sub New()
        col = 0
    End Sub


    Public Sub New(ByVal column As Integer)
        col = column
    End Sub
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim tmpItemX As ListViewItem = DirectCast(x, ListViewItem)
        Dim tmpItemY As ListViewItem = DirectCast(y, ListViewItem)
        ' Int64.Parse needs each Tag to hold integer text, and a non-numeric or missing Tag makes
        ' Parse throw. Tags "20" and "3" give 20.CompareTo(3) = 1, the reverse of their text
        ' order.
        Return Int64.Parse(tmpItemX.SubItems(col).Tag).CompareTo(Int64.Parse(tmpItemY.SubItems(col).Tag))
    End Function
End Class
''' <summary>
''' Plain field bag with no constructor; ListFiles and ListCancelFiles stay Nothing until the
''' creator assigns lists.
''' </summary>
Public Class ImportCompleteArgs
    Public Type As ImportType
    Public ListFiles As List(Of String)
    Public CancelFlag As Boolean
    Public ListCancelFiles As List(Of String)
End Class
Public Class ImportProgressArgs
    Public Type As ImportType
    Public LocalFileName As String
    Public CurrentFileTransfer As Integer
    Public CurrentFileLength As Integer
    Public TotalFileSize As Integer
    Public TotalFileTransfer As Integer
    Public Device As quameVik.CoreFoundation.IDevice
    Public ProgressStyle As ProgressStyle
    Public ProgressString As String

    ''' <summary>
    ''' Fills only the current-file fields, with curSize going to CurrentFileTransfer and totalSize
    ''' to CurrentFileLength. TotalFileSize, TotalFileTransfer, ProgressStyle and ProgressString
    ''' keep their defaults until assigned.
    ''' </summary>
    Public Sub New(ByVal device As quameVik.CoreFoundation.IDevice, ByVal type As ImportType, ByVal fileName As String, ByVal curSize As Integer, ByVal totalSize As Integer)
        Me.Device = device
        Me.Type = type
        Me.LocalFileName = fileName
        Me.CurrentFileTransfer = curSize
        Me.CurrentFileLength = totalSize
    End Sub
End Class
''' <summary>
''' Plain field bag with no constructor, so operation, bInUnpromt and bOk start at their defaults
''' until set.
''' </summary>
Public Class AskResult
    Public operation As FileOperate
    Public bInUnpromt As Boolean
    Public bOk As Boolean

End Class
