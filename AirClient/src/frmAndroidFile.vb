' Browses an Android phone's file system from the PC, with a folder tree on the left, a detail
' list of the chosen folder, and an embedded transfer list, and lets the user download, upload,
' delete, rename and create folders. InitControls builds the list view and transfer list once and
' wires the tree and transfer events, then selects the root node. That selection raises
' AfterSelect, which records mCurrentSelectedTreeNode and calls UpdateTreeNode to fetch the folder
' from the device and fill both the tree and the list. Tree nodes carry their phone path in Tag,
' and list rows carry their AndroidFileEntry in Tag; the actions read these. Edits end by
' re-reading the current folder from the phone rather than patching rows locally.
Imports quameVik.Android
Imports System.IO
Imports quameVik.Components
Imports System.Security.Permissions
Imports quameVik.CoreFoundation
Imports System.Runtime.InteropServices
Imports quameVik
Imports quameVik.Network

Partial Public Class frmAndroidFile
    Inherits frmAndroidFileBase

    Friend WithEvents btnCut As quameVik.Components.tbButton
    Friend WithEvents btnCopy As quameVik.Components.tbButton
    Friend WithEvents btnRotateRight As quameVik.Components.tbButton
    Friend WithEvents btnRotateLeft As quameVik.Components.tbButton
    Friend WithEvents btnFavourite As quameVik.Components.tbButton
    Friend WithEvents btnEditor As quameVik.Components.tbButton
    ''' <summary>
    ''' The device supplies every folder listing and download URL, and receives every upload,
    ''' delete, rename and new folder made in this form; the application is handed on to the
    ''' embedded transfer list.
    ''' </summary>
    Private m_objApplication As IApplication, m_objDevice As AirDevice, m_objFileFormType As FileFormType, m_objPackageInfo As FileSharingPackageInfo

#Region "Events"

#End Region

#Region "Constructor"

    Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Keeps only the application and device; the file form type and package info stay at their
    ''' defaults.
    ''' </summary>
    Sub New(application As IApplication, device As AirDevice)

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        '-- Init 
        m_objApplication = application
        m_objDevice = device
    End Sub

    Sub New(application As IApplication, device As AirDevice, type As FileFormType)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        '-- Init 
        m_objApplication = application
        m_objDevice = device
        m_objFileFormType = type
    End Sub

    Sub New(application As IApplication, device As AirDevice, type As FileFormType, info As FileSharingPackageInfo)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        '-- Init 
        m_objApplication = application
        m_objDevice = device
        m_objFileFormType = type
        m_objPackageInfo = info
    End Sub
#End Region

#Region "Init Components"
    ''' <summary>
    ''' Init Components
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitControls()
        ' mHasInit makes the list view, transfer list and event hookups happen once, while the
        ' tree refresh runs on every call. InitForm must come first, because the refresh may
        ' select the root, and only the AfterSelect handler wired by InitForm then loads
        ' mListView.
        If Not mHasInit Then InitForm()
        RefreshTreeViewForFileSystem()
    End Sub

    Private Sub RefreshTitle()
    End Sub

    Private Sub InitFonts()
    End Sub


    Protected Overrides Sub SetInterface()
    End Sub

    Private Sub InitDeviceSelectButton()

    End Sub

    Private Sub ShowTitle()
    End Sub

    Private Sub HideTitle()
    End Sub

    Private Sub ShowPushTitle()
    End Sub

    Private Sub HidePushTitle()
    End Sub

    Private Function CheckIsMoreDevice() As Boolean
        Return True
    End Function


    ''' <summary>
    ''' Init Form
    ''' </summary>
    ''' <remarks></remarks> 
    Private Sub InitForm()
        ' The flag is set before anything else, so a second InitControls call skips this whole
        ' block.
        mHasInit = True
        mListView = CreateListView(TreeNodeType.FileSystem, imlSmall, imlLarge)
        pnl_Container.Controls.Add(mListView)
        ' The download form is hosted as a child control: not top-level, borderless and docked to
        ' fill pnlTransferList, sharing this form's application.
        mTransferListForm = New frmDownloading(m_objDevice) With {.TopLevel = False, .FormBorderStyle = FormBorderStyle.None, .Dock = DockStyle.Fill, .mApplication = m_objApplication}
        pnlTransferList.Controls.Add(mTransferListForm)
        mTransferListForm.Show()
        mTransferListForm.LoadDownloadData()
        ' Runs after mTransferListForm exists, because InitEvent subscribes to that form's events.
        InitEvent(True)
    End Sub

    ''' <summary>
    ''' Start on the transfer list is wired here, so starting a row retries its transfer; Stop and
    ''' Cancel go to the two handlers below.
    ''' </summary>
    Private Sub OnRetryTransfer(sender As Object, e As DataTransferEventArgs)
        RetryTransfer(e)
    End Sub

    Private Sub OnStopTransfer(sender As Object, e As DataTransferEventArgs)
        ' The transfer is removed first, and the folder view is refreshed after it.
        RemoveTransfer(e)

        OnRefreshCurrentTreeNode(Nothing)
    End Sub

    Private Sub OnTaskCountChange(sender As Object, e As DataTransferEventArgs)
    End Sub

    Private Sub OnCancelTransfer(sender As Object, e As DataTransferEventArgs)
        CancelTransfer(e)
    End Sub

    Private Sub InitImageList()
    End Sub

    Private Sub InitListViewImageList()
    End Sub

#End Region

    Public Property tbParent As Form
        Get
            ' Reads give Nothing and assigned values are not kept.
            Return Nothing
        End Get
        Set(value As Form)
        End Set
    End Property

    ''' <summary>
    ''' True subscribes and False unsubscribes the same five handlers, so the two branches must stay
    ''' in step. Each True call adds another subscription, so a handler would then run once per
    ''' call.
    ''' </summary>
    Private Sub InitEvent(blnConnect As Boolean)
        If blnConnect Then
            AddHandler tvwLeft.AfterExpand, AddressOf tvwLeft_AfterExpand
            AddHandler tvwLeft.AfterSelect, AddressOf tvwLeft_AfterSelect
            AddHandler mTransferListForm.OnStart, AddressOf OnRetryTransfer
            AddHandler mTransferListForm.OnStop, AddressOf OnStopTransfer
            AddHandler mTransferListForm.OnCancel, AddressOf OnCancelTransfer
        Else
            RemoveHandler tvwLeft.AfterExpand, AddressOf tvwLeft_AfterExpand
            RemoveHandler tvwLeft.AfterSelect, AddressOf tvwLeft_AfterSelect
            RemoveHandler mTransferListForm.OnStart, AddressOf OnRetryTransfer
            RemoveHandler mTransferListForm.OnStop, AddressOf OnStopTransfer
            RemoveHandler mTransferListForm.OnCancel, AddressOf OnCancelTransfer
        End If
    End Sub


    Private Sub frmFile_FormClosing(sender As Object, e As FormClosingEventArgs)
    End Sub

    Private Sub frmFile_Shown(sender As Object, e As EventArgs)
    End Sub

    Private Sub InitTreeViewForFileSystem()
        tvwLeft.Nodes.Clear()
        ' The root's path is "/" and its text is the device name.
        Dim root As TreeNode = CreateTreeNode("/", m_objDevice.Name, TreeNodeType.FileSystem)
        tvwLeft.Nodes.Add(root)
        ' Selecting the root raises AfterSelect, which sets mCurrentSelectedTreeNode and loads the
        ' root listing into both tree and list.
        tvwLeft.SelectedNode = root
    End Sub

    Private Sub RefreshTreeViewForFileSystem()
        ' Nothing means no folder has been shown yet, so the tree is built from the root.
        ' Otherwise the shown folder is re-read in place and the user stays where they were.
        If mCurrentSelectedTreeNode Is Nothing Then
            InitTreeViewForFileSystem()
        Else
            UpdateTreeNode(mCurrentSelectedTreeNode, True, True)
        End If
    End Sub


    Private Sub InitTreeViewForUDisk()
    End Sub

    Private Sub InitBtnPosition()
    End Sub

    Private Sub InitCtlLayout()
    End Sub


    Private Sub SetFileEmptyContral()
    End Sub

    Private Sub InitTreeViewByApp()

    End Sub

    Private Sub SetLoading(blnVisable As Boolean)
    End Sub

    Private Sub InitCtlLayoutThread()
    End Sub


#Region "Selected Node"
    Public Sub SetTreeNode(sku As String)
    End Sub
#End Region

#Region "Create TreeNode"

#Region "Set NodeType"
    Private Function GetTreeNodeType(node As TreeNode) As TreeNodeType
    End Function


#End Region

#Region " Create TreeNode "
    ''' <summary>
    ''' Create Node
    ''' </summary>
    ''' <param name="strPath"></param>
    ''' <param name="strName"></param>
    ''' <param name="nodeType"></param>
    ''' <param name="info"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateTreeNode(strPath As String, strName As String, nodeType As TreeNodeType, info As AndroidFileEntry) As Object
        ' The node's Name and Tag are its path; an empty child shows it can be expanded.
        Dim node As New TreeNode(strName) With {.Name = strPath, .Tag = strPath}
        ' Name holds the path so Nodes(key) can find a child by path, as OpenItem does. The blank
        ' child makes the expander show before the folder is read; ClearTreeNode drops it when the
        ' real children arrive, so a folder with no subfolders loses its expander after its first
        ' load.
        node.Nodes.Add("")
        Return node
    End Function
    Public Function CreateTreeNode(strPath As String, strName As String, nodeType As TreeNodeType) As Object
        ' Passes Nothing for the entry.
        Return CreateTreeNode(strPath, strName, nodeType, Nothing)
    End Function

#End Region

#Region "Update TreeNode"
    ''' <summary>
    ''' Update TreeNode
    ''' </summary>
    ''' <param name="node"></param>
    ''' <remarks></remarks> 
    Private Sub UpdateTreeNode(node As TreeNode, blnLoadDetail As Boolean, blnLoadTreeNode As Boolean, Optional bisRefresh As Boolean = False)
        ' Tag holds the phone path that CreateTreeNode stored.
        Dim strPath As String = node.Tag
        Dim lstFiles As List(Of AndroidFileEntry)
        Try
            ' Each raw entry is wrapped together with the folder path it came from, and ToList
            ' runs the whole query inside the Try. WebException derives from
            ' InvalidOperationException, so the first catch takes network failures, and it takes
            ' any failure on the root, which has no parent to fall back to.
            lstFiles = (From jo In m_objDevice.GetFolder(strPath) Select New AndroidFileEntry(strPath, jo)).ToList()
        Catch ex As InvalidOperationException When TypeOf ex Is Net.WebException OrElse node.Parent Is Nothing
            ' The phone is out of reach, or refuses its root (taken off the account): the page keeps what it shows.
            Logger.WriteLine(ex)
            Return
        Catch ex As InvalidOperationException
            ' The folder has gone from the phone: its parent is shown as the phone holds it now.
            If tvwLeft.SelectedNode Is node.Parent Then UpdateTreeNode(node.Parent, True, True) Else tvwLeft.SelectedNode = node.Parent
            ' Assigning the node that is already selected raises no AfterSelect, so in that case
            ' the parent is reloaded directly. Either reload clears the parent's children, this
            ' node among them. If the parent is gone as well, the same step climbs again until the
            ' root, where the first catch stops it.
            Return
        End Try
        If blnLoadTreeNode Then
            ' Clearing drops the blank placeholder and stale children; only folders get tree
            ' nodes.
            ClearTreeNode(node)
            AddTreeNodeList(node, (From f In lstFiles Where f.IsDirectory Select CType(CreateTreeNode(f.FullName, f.Name, TreeNodeType.FileSystem, f), TreeNode)).ToList())
        End If
        If blnLoadDetail Then
            mListView.Items.Clear()
            ' OrderBy on Not IsDirectory sorts False before True, which puts folders first.
            ' OrderBy is stable, so the phone's order is kept within each group.
            For Each f As AndroidFileEntry In lstFiles.OrderBy(Function(x) Not x.IsDirectory)
                ' ModifyTime is read as Unix milliseconds and shown in local time; for example,
                ' 86400000 is 1970-01-02 00:00 UTC, shifted by the PC's offset.
                Dim strTime As String = DateTimeOffset.FromUnixTimeMilliseconds(f.ModifyTime).LocalDateTime.ToString("yyyy-MM-dd HH:mm")
                ' Folders get a blank size, and files get the raw Length. The entry in Tag is what
                ' OpenItem, SelectedEntries and lvw_AfterLabelEdit read; a row with no Tag is the
                ' new-folder row.
                mListView.Items.Add(New ListViewItem({f.Name, If(f.IsDirectory, "", f.Length.ToString()), strTime}) With {.Tag = f})
            Next
        End If
    End Sub

    ''' <summary>
    ''' Get Node Name
    ''' </summary>
    ''' <param name="node"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetNodeName(node As TreeNode) As String
    End Function

#End Region

#Region "Favorite Tip"

    Private Sub LoadMyFavorite()
    End Sub

    Private Sub LoadFavouriteInfoThread(state As Object)

    End Sub
    Private Sub UpdateFavouriteNodeText()
    End Sub

    Private Sub UpdateMyFavouriteListviewItem(strPath As String, ByVal file As AndroidFileEntry)
    End Sub

    ''' <summary>
    ''' Set ValueState
    ''' </summary>
    ''' <param name="strFilePath"></param>
    ''' <remarks></remarks>
    Private Sub SetMyFavoriteState(strFilePath As String)
    End Sub
#End Region

#End Region

#Region "TreeView Event"

    Private Sub tvwLeft_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
        ' The selected node was already filled by AfterSelect, so it is skipped to avoid a second
        ' fetch that would rebuild its children again.
        If e.Node IsNot mCurrentSelectedTreeNode Then UpdateTreeNode(e.Node, False, True)
    End Sub

#Region " AfterSelect "
    ''' <summary>
    ''' When tvwLeft AfterSelect
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tvwLeft_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
        ' The current node is recorded before loading, so the error path in UpdateTreeNode and the
        ' actions that refresh mCurrentSelectedTreeNode see the new folder.
        mCurrentSelectedTreeNode = e.Node
        UpdateTreeNode(e.Node, True, True)
    End Sub

#End Region

    Private Sub CollapseTreeNode(strPath As String)

    End Sub


#Region "Add Node"

#Region " Add TreeNode "
    ''' <summary>
    ''' Add TreeNode 
    ''' </summary>
    ''' <param name="node"></param>
    ''' <param name="subNode"></param>
    ''' <remarks></remarks>
    Public Sub AddTreeNode(node As TreeNode, subNode As TreeNode, bIsDoEvents As Boolean)

    End Sub

    ''' <summary>
    ''' Add TrereNodelist
    ''' </summary>
    ''' <param name="node"></param>
    ''' <param name="subNodeList"></param>
    ''' <remarks></remarks>
    Public Sub AddTreeNodeList(node As TreeNode, subNodeList As List(Of TreeNode))
        node.Nodes.AddRange(subNodeList.ToArray())
    End Sub

#End Region
#End Region

    Private Sub ClearTreeNode(node As TreeNode)
        node.Nodes.Clear()
    End Sub

    Private Sub ExpandTreeNode(node As TreeNode)

    End Sub

    Private Sub EnsurePhotoGalleryNodeVisible()
    End Sub

    Private Sub EnsureFavouriteGalleryNodeVisible()
    End Sub

#End Region

#Region "Global Method"

    Public Sub UpdateTreeNode(srcPath As String, desPath As String)
    End Sub

#End Region

#Region "CreateListView"
    Private Function CreateListView(nodeType As TreeNodeType, imlSmall As ImageList, imlLarge As ImageList, Optional lvw As tbListView = Nothing, Optional allowDrag As Boolean = True) As tbListView
        ' Columns are added, not replaced, so a list passed in that already has columns ends up
        ' with more.
        If lvw Is Nothing Then lvw = New tbListView()
        lvw.View = View.Details
        lvw.Dock = DockStyle.Fill
        lvw.FullRowSelect = True
        ' Label editing drives both rename and new folder, through lvw_AfterLabelEdit.
        lvw.LabelEdit = True
        lvw.AllowDrop = allowDrag
        lvw.SmallImageList = imlSmall
        lvw.LargeImageList = imlLarge
        lvw.ContextMenuStrip = munOperate
        lvw.Columns.Add(GetTranslation("Name"), 320)
        lvw.Columns.Add(GetTranslation("Size"), 100, HorizontalAlignment.Right)
        lvw.Columns.Add(GetTranslation("Modified"), 140)
        AddHandler lvw.DoubleClick, Sub(sender, e) OpenItem(lvw)
        AddHandler lvw.AfterLabelEdit, AddressOf lvw_AfterLabelEdit
        ' Only file-drop data gets Copy; with None, the list raises no DragDrop, so lvw_DragDrop
        ' only receives file paths.
        AddHandler lvw.DragEnter, Sub(sender, e) e.Effect = If(e.Data.GetDataPresent(DataFormats.FileDrop), DragDropEffects.Copy, DragDropEffects.None)
        AddHandler lvw.DragDrop, AddressOf lvw_DragDrop
        Return lvw
    End Function

#Region " Draw Item "
    Private Sub lvw_DrawSubItem(sender As Object, e As DrawListViewSubItemEventArgs)

    End Sub

#End Region

    Private Sub lvw_DrawItem(sender As Object, e As DrawListViewItemEventArgs)

    End Sub

    Private Sub DrawItemInvoke(sender As Object, e As DrawListViewItemEventArgs)

    End Sub

    Private Sub lvw_MouseMove(sender As Object, e As MouseEventArgs)

    End Sub

    ''' <summary>
    ''' A folder is opened in the tree; a file is downloaded to the PC through the transfer list.
    ''' </summary>
    Private Sub OpenItem(lvw As ListView)
        If lvw.SelectedItems.Count = 0 Then Return
        Dim f As AndroidFileEntry = lvw.SelectedItems(0).Tag
        If f.IsDirectory Then
            ' Nodes(key) matches the Name that CreateTreeNode set to the path. The current node's
            ' children were loaded together with this list, and the assignment raises AfterSelect,
            ' which opens the folder.
            tvwLeft.SelectedNode = mCurrentSelectedTreeNode.Nodes(f.FullName)
        Else
            DownloadItems({f}, RegistryHelper.PCDownloadPath)
        End If
    End Sub

    ''' <summary>
    ''' The files go to the transfer list, each into strFolder; a folder's files into a folder of its name.
    ''' </summary>
    Private Sub DownloadItems(files As IEnumerable(Of AndroidFileEntry), strFolder As String)
        For Each f As AndroidFileEntry In files
            If f.IsDirectory Then
                ' Folders recurse, with the local target growing by the folder name; for example,
                ' DCIM holding a.jpg, sent to C:\Downloads, queues C:\Downloads\DCIM\a.jpg. A
                ' listing failure propagates to the caller, and files queued before it stay
                ' queued.
                DownloadItems((From jo In m_objDevice.GetFolder(f.FullName) Select New AndroidFileEntry(f.FullName, jo)), Path.Combine(strFolder, f.Name))
            Else
                ' Each file is added as its own one-item list, pairing the device's URL for the
                ' file with the local path.
                MultiThreadDownload.GetInstance().Add(New List(Of MultiThreadDownloadItemInfo) From {New MultiThreadDownloadItemInfo(m_objDevice.GetFileUrl(f.FullName), Path.Combine(strFolder, f.Name))})
            End If
        Next
    End Sub

    Private Function SelectedEntries() As List(Of AndroidFileEntry)
        ' Rows without Tag (the new-folder row) are left out.
        Return (From item As ListViewItem In mListView.SelectedItems Where item.Tag IsNot Nothing Select CType(item.Tag, AndroidFileEntry)).ToList()
    End Function

    Private Sub btnGoUp_Click(sender As Object, e As EventArgs) Handles btnGoUp.Click
        ' The root has no parent, so Go Up does nothing there or before any folder is shown.
        If mCurrentSelectedTreeNode?.Parent IsNot Nothing Then tvwLeft.SelectedNode = mCurrentSelectedTreeNode.Parent
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click, tsmiDownLoadToPC.Click
        Try
            DownloadItems(SelectedEntries(), RegistryHelper.PCDownloadPath)
        Catch ex As InvalidOperationException
            ' A folder that has gone from the phone: the page shows the folder as the phone holds it now; the phone out of reach (a WebException is one): as it was.
            UpdateTreeNode(mCurrentSelectedTreeNode, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the chosen files and folders on the phone.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click, tsmiDelete.Click
        Try
            ' The first failure ends the loop: earlier deletions stand and later ones are not
            ' tried.
            For Each f As AndroidFileEntry In SelectedEntries()
                m_objDevice.Delete(f.FullName)
            Next
        Catch ex As InvalidOperationException
            Logger.WriteLine(ex)
        End Try
        ' The refresh runs whether or not a deletion failed, so the list shows what is left on the
        ' phone.
        UpdateTreeNode(mCurrentSelectedTreeNode, True, True)
    End Sub

    ''' <summary>
    ''' A row for the new folder is edited in place; lvw_AfterLabelEdit makes the folder on the phone.
    ''' </summary>
    Private Sub btnNewFolder_Click(sender As Object, e As EventArgs) Handles btnNewFolder.Click, tsmiNewFolder.Click
        ' Kept so lvw_AfterLabelEdit can fall back to it when the edit returns no label.
        mCurrentDefaultNewFolderName = GetTranslation("New folder")
        ' The row is added without a Tag, which is how lvw_AfterLabelEdit tells it from an
        ' existing entry.
        mListView.Items.Add(mCurrentDefaultNewFolderName).BeginEdit()
    End Sub

    Private Sub btnUpload_Click(sender As Object, e As EventArgs) Handles btnUpload.Click, tsmiUploadToPhone.Click
        Using dlg As New OpenFileDialog With {.Multiselect = True}
            If dlg.ShowDialog(Me) = DialogResult.OK Then UploadFiles(dlg.FileNames)
        End Using
    End Sub

    Private Sub tsmiRename_Click(sender As Object, e As EventArgs) Handles tsmiRename.Click
        ' Only the first selected row is renamed.
        If mListView.SelectedItems.Count > 0 Then mListView.SelectedItems(0).BeginEdit()
    End Sub

    Private Sub tsmiRefresh_Click(sender As Object, e As EventArgs) Handles tsmiRefresh.Click
        UpdateTreeNode(mCurrentSelectedTreeNode, True, True)
    End Sub

    Private Sub OnOpenSuccess(strFile As Object)
    End Sub

    Private Sub OnOpenSuccess(strFile As String)
    End Sub

    Private Sub OpenWithTextEditor(ByVal item As ListViewItem)

    End Sub

    Private Sub OnOpenTextSuccess(paras As Object)
    End Sub


    Private Sub OnOpenTextSuccess(strFileIniPhone As String, strFile As String)

    End Sub

    Private Sub OnEditorDeleteSuccess(item As ListViewItem)

    End Sub

    Private Function CheckFileIsUsed(strFilePath As String) As Boolean
        Return True
    End Function

#End Region

#Region " ImageView"

    Private Sub DownloadImageThread(args As Object)
    End Sub

    Private Function DownloadImage(imgPath As String) As Image
    End Function

    Private Sub ImageDownloadProgress(e As DataTransferEventArgs)
    End Sub

    Private Sub ImageView_Delete(ByVal sender As Object, ByVal e As ImageEventArgs)

    End Sub

    Private Sub ImageView_Rotation(ByVal sender As Object, ByVal e As ImageEventArgs)

    End Sub

    Private Sub ImageView_SelectItemChanged(ByVal sender As Object, ByVal e As ImageEventArgs)

    End Sub


#End Region


#Region "LabelEdit"

    Private Function ContainSpecialChar(strName As String) As Boolean
        ' The set holds the characters Windows forbids in file names; the doubled quote is one
        ' quote character. Since "/" is included, a name cannot point into another folder.
        Return strName.IndexOfAny("\/:*?""<>|".ToCharArray()) >= 0
    End Function

    ''' <summary>
    ''' Before LabelEdit Event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub lvw_BeforeLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LabelEditEventArgs)

    End Sub

    ''' <summary>
    ''' AfterLabelEdit
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lvw_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LabelEditEventArgs)
        ' A Nothing Tag marks the row added by btnNewFolder_Click.
        Dim f As AndroidFileEntry = CType(sender, ListView).Items(e.Item).Tag
        If f Is Nothing Then
            ' The new folder's row: an empty or bad name, or a file's, makes no folder.
            Dim strName As String = If(e.Label, mCurrentDefaultNewFolderName).Trim()
            ' The typed text is never kept on the row; the refresh below rebuilds the list from
            ' the phone.
            e.CancelEdit = True
            ' Trimming the slash avoids doubling it: "/" gives "/New folder" and "/sdcard" gives
            ' "/sdcard/New folder".
            Dim strPath As String = GetUploadTargetPath().TrimEnd("/"c) & "/" & strName
            Try
                If strName <> "" AndAlso Not ContainSpecialChar(strName) AndAlso Not m_objDevice.FileExists(strPath) Then m_objDevice.CreateDirectory(strPath)
            Catch ex As InvalidOperationException
                Logger.WriteLine(ex)
                ' The refresh below clears the list anyway, so this removal only matters until it
                ' runs.
                CType(sender, ListView).Items.RemoveAt(e.Item)
            End Try
            UpdateTreeNode(mCurrentSelectedTreeNode, True, True)
            Return
        End If
        ' An empty, unchanged or forbidden name keeps the old one with no call to the phone.
        If String.IsNullOrEmpty(e.Label) OrElse e.Label = f.Name OrElse ContainSpecialChar(e.Label) Then
            e.CancelEdit = True
            Return
        End If
        ' The parent part of the path is kept up to and including the last slash; for example,
        ' /sdcard/a.txt renamed to b.txt gives /sdcard/b.txt.
        Dim strNewPath As String = f.FullName.Substring(0, f.FullName.LastIndexOf("/"c) + 1) & e.Label
        Try
            ' A file or folder of that name already beside it refuses the rename; this path
            ' returns without a refresh.
            If m_objDevice.FileExists(strNewPath) OrElse m_objDevice.DirectoryExists(strNewPath) Then
                OnAfterLabelEditFileExistsed(CType(sender, ListView).Items(e.Item), e)
                Return
            End If
            ' RenameFile is given the new name alone, not the new path.
            m_objDevice.RenameFile(f.FullName, e.Label)
        Catch ex As InvalidOperationException
            ' The file has gone from the phone, or the phone is out of reach: the refresh below shows what it can.
        End Try
        ' The edit is cancelled even on success, and the refresh shows the name as the phone now
        ' lists it, or the old name if the rename failed.
        e.CancelEdit = True
        UpdateTreeNode(mCurrentSelectedTreeNode, True, True)
    End Sub

    Private Sub AfterLabelEdit(obj As Object)
    End Sub

    Private Sub AfterLabelEdit(lvw_files As ListView, e As System.Windows.Forms.LabelEditEventArgs, lstItem As System.Windows.Forms.ListViewItem, strOldName As String, strNewName As String, strParentPathName As String, fileEntryType As ListViewItemType)

    End Sub

    Private Sub OnAfterLabelEditSuccess(strNewName As String, strOldName As String, lstItem As ListViewItem, ByVal e As LabelEditEventArgs, lvw_files As ListView)

    End Sub

    Private Sub OnRenameFailed(lvw_files As ListView, e As LabelEditEventArgs)
    End Sub

    Private Sub OnRenameFailedPermissionDenied(ByVal lvw_files As ListView, e As LabelEditEventArgs)

    End Sub

    Private Sub OnCreateDirectoryFailure(e As LabelEditEventArgs, lvw_files As ListView)
    End Sub

    Private Sub OnCreateDirectoryPermissionDenied(ByVal e As LabelEditEventArgs, lvw_files As ListView)

    End Sub

    Private Sub OnCreateDirectorySuccess(strNewName As String, lstItem As System.Windows.Forms.ListViewItem)

    End Sub

    ''' <summary>A name that another file or folder beside it has: refused, the old name stays.</summary>
    Private Sub OnAfterLabelEditFileExistsed(lstItem As ListViewItem, ByVal e As LabelEditEventArgs)
        ' Cancelling leaves the row with its old text.
        e.CancelEdit = True
    End Sub

#End Region

#Region " ListView Event "


    Private Sub lvw_ItemSelectionChange(sender As Object, e As ListViewItemSelectionChangedEventArgs)

    End Sub

    Private Sub lvw_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

#End Region

    Private Function GetUploadTargetPath() As String
        ' Falls back to the root when no folder has been shown.
        Return If(mCurrentSelectedTreeNode Is Nothing, "/", CStr(mCurrentSelectedTreeNode.Tag))
    End Function

#Region " Drag Drop "


    ''' <summary>
    ''' Files dropped from the PC are uploaded into the folder that is shown.
    ''' </summary>
    Private Sub lvw_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs)
        ' DragEnter accepted only file-drop data, so this is an array of PC paths.
        UploadFiles(CType(e.Data.GetData(DataFormats.FileDrop), String()))
    End Sub

    ''' <summary>
    ''' The PC's files are uploaded into the folder that is shown.
    ''' </summary>
    Private Sub UploadFiles(files As String())
        ' The trailing slash is trimmed before joining, so root "/" becomes "" and a file goes to
        ' "/photo.jpg", while "/sdcard/" becomes "/sdcard".
        Dim strTarget As String = GetUploadTargetPath().TrimEnd("/"c)
        Try
            ' File.Exists is False for folders, so dropped or chosen folders are skipped rather
            ' than uploaded.
            For Each strFile As String In files.Where(AddressOf File.Exists)
                m_objDevice.UploadFile(strFile, strTarget & "/" & Path.GetFileName(strFile))
            Next
        Catch ex As Exception When TypeOf ex Is Net.WebException OrElse TypeOf ex Is IOException
            Logger.WriteLine(ex)
        End Try
        ' Runs after success or a caught failure, so the list shows whatever reached the phone.
        UpdateTreeNode(mCurrentSelectedTreeNode, True, True)
    End Sub

#End Region


End Class
