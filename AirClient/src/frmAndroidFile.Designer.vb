<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAndroidFile
    Inherits AirClient.frmAndroidFileBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    Private Sub InitializeComponent()
        Me.tvwLeft = New tbTreeViewEx()
        Me.pnl_Container = New quameVik.Components.tbPanel()
        Me.pnlTransferList = New quameVik.Components.tbPanel()
        Me.pnlControl = New quameVik.Components.tbPanel()
        Me.btnGoUp = New quameVik.Components.tbButton() With {.Text = "Up"}
        Me.btnUpload = New quameVik.Components.tbButton() With {.Text = "Upload"}
        Me.btnExport = New quameVik.Components.tbButton() With {.Text = "Export"}
        Me.btnNewFolder = New quameVik.Components.tbButton() With {.Text = "New folder"}
        Me.btnDelete = New quameVik.Components.tbButton() With {.Text = "Delete"}
        Me.munOperate = New quameVik.Components.tbContextMenuStrip()
        Me.tsmiDownLoadToPC = New System.Windows.Forms.ToolStripMenuItem("Export")
        Me.tsmiUploadToPhone = New System.Windows.Forms.ToolStripMenuItem("Upload")
        Me.tsmiNewFolder = New System.Windows.Forms.ToolStripMenuItem("New folder")
        Me.tsmiRename = New System.Windows.Forms.ToolStripMenuItem("Rename")
        Me.tsmiDelete = New System.Windows.Forms.ToolStripMenuItem("Delete")
        Me.tsmiRefresh = New System.Windows.Forms.ToolStripMenuItem("Refresh")
        Me.SuspendLayout()
        Me.pnlControl.Dock = DockStyle.Top
        Me.pnlControl.Height = 30
        For Each btn As quameVik.Components.tbButton In {Me.btnDelete, Me.btnNewFolder, Me.btnExport, Me.btnUpload, Me.btnGoUp}
            btn.Dock = DockStyle.Left
            Me.pnlControl.Controls.Add(btn)
        Next
        Me.munOperate.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDownLoadToPC, Me.tsmiUploadToPhone, Me.tsmiNewFolder, Me.tsmiRename, Me.tsmiDelete, Me.tsmiRefresh})
        Me.tvwLeft.Dock = DockStyle.Left
        Me.tvwLeft.Width = 220
        Me.tvwLeft.HideSelection = False
        Me.pnl_Container.Dock = DockStyle.Fill
        Me.pnlTransferList.Dock = DockStyle.Bottom
        Me.pnlTransferList.Height = 200
        Me.Controls.Add(Me.pnl_Container)
        Me.Controls.Add(Me.tvwLeft)
        Me.Controls.Add(Me.pnlTransferList)
        Me.Controls.Add(Me.pnlControl)
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Name = "frmAndroidFile"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Spliter2 As System.Windows.Forms.Panel
    Friend WithEvents Spliter1 As System.Windows.Forms.Panel
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents tvwLeft As tbTreeViewEx
    Friend WithEvents pnlRight As quameVik.Components.tbPanel
    Friend WithEvents pnlFilePath As quameVik.Components.tbPanel
    Friend WithEvents pnl_Container As quameVik.Components.tbPanel
    Friend WithEvents pnlControl As quameVik.Components.tbPanel
    Friend WithEvents txtSearchFile As quameVik.Components.tbSearch
    Friend WithEvents btnGoUp As quameVik.Components.tbButton
    Friend WithEvents btnExport As quameVik.Components.tbButton
    Friend WithEvents btnDelete As quameVik.Components.tbButton
    Friend WithEvents btnUpload As quameVik.Components.tbButton
    Friend WithEvents btnNewFolder As quameVik.Components.tbButton
    Friend WithEvents imlSmall As System.Windows.Forms.ImageList
    Friend WithEvents imlLarge As System.Windows.Forms.ImageList
    Friend WithEvents tsmiCopyPath As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOpenFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssl1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiUploadToPhone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiUploadDirectory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDownLoadToPC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssl2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiOpenFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSnapshot As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAddToMyFavorite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiShareToWeiBo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssl5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiNewFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCopyFromPC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuUploadFiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuUploadFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSearchFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSearchFolderTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSearchApp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imlDocumentSmall As System.Windows.Forms.ImageList
    Friend WithEvents bgwGetiTunesSharingAppList As System.ComponentModel.BackgroundWorker
    Friend WithEvents timerSelectDocumentNode As System.Windows.Forms.Timer
    Friend WithEvents pnlShowProgress As quameVik.Components.tbPanel
    Friend WithEvents lblCurrentFile As quameVik.Components.tbLabel
    Friend WithEvents btnViewList As quameVik.Components.tbRadioButton
    Friend WithEvents btnViewLargeIcon As quameVik.Components.tbRadioButton
    Friend WithEvents txtFilePath As AirClient.tbTextBoxPath
    Friend WithEvents lblBottomMessage As quameVik.Components.tbLabel
    Friend WithEvents pnltbTuiBackground As System.Windows.Forms.Panel
    Friend WithEvents pnlLoading As quameVik.Components.tbPanel
    Friend WithEvents picLoading As System.Windows.Forms.PictureBox
    Friend WithEvents lblLoadingDocumentSharing As System.Windows.Forms.Label
    Friend WithEvents pnlTop As quameVik.Components.tbPanel
    Friend WithEvents munOperate As quameVik.Components.tbContextMenuStrip
    Friend WithEvents munUpload As quameVik.Components.tbContextMenuStrip
    Friend WithEvents munSearch As quameVik.Components.tbContextMenuStrip
    Friend WithEvents pbarShowProgress As quameVik.Components.tbControlBar
    Friend WithEvents tsmiCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlpLeft As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlTree As quameVik.Components.tbPanel
    Friend WithEvents tlpTitle As TableLayoutPanel
    Friend WithEvents pnlShowAllDevice As quameVik.Components.tbPanel
    Friend WithEvents pnlPushTitle As quameVik.Components.tbPanel
    Friend WithEvents pnlTopLoading As quameVik.Components.tbPanel
    Friend WithEvents lblLoading As Label
    Friend WithEvents pbLoading As PictureBox
    Friend WithEvents lblFileEmpty As quameVik.Components.tbLabel
    Friend WithEvents picFileEmpty As PictureBox
    Friend WithEvents pnlFileEmpty As Panel
    Friend WithEvents pnlTransferList As quameVik.Components.tbPanel
    Friend WithEvents tlpLeftBottom As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlDgv As quameVik.Components.tbPanel
    Friend WithEvents tssl3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tss6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TbPanel1 As quameVik.Components.tbPanel
    Friend WithEvents btnHintWithLink As quameVik.Components.tbButtonWithLink
    Friend WithEvents picConnecting As quameVik.Components.tbPictureBox
    Friend WithEvents picOperation As PictureBox

    Private mDicSpecialThreads As Dictionary(Of TreeNodeType, System.Threading.Thread)
    Private mDicBrowserFolderThreads As Dictionary(Of String, System.Threading.Thread)
    Private mSearchThread As System.Threading.Thread
    Private mListViewSearch As quameVik.Components.tbListView
    Private mListView As quameVik.Components.tbListView
    Private mListViewFavorite As quameVik.Components.tbListView
    Private mCurrentView As System.Windows.Forms.View
    Private mPhotoView As System.Windows.Forms.View
    Private mSmallImageList As System.Windows.Forms.ImageList
    Private mLargeImageList As System.Windows.Forms.ImageList
    Private mSmallImageListSearch As System.Windows.Forms.ImageList
    Private mLargeImageListSearch As System.Windows.Forms.ImageList
    Private mSmallImageListPhoto As System.Windows.Forms.ImageList
    Private mLargeImageListPhoto As System.Windows.Forms.ImageList
    Private mIsLoadFavorite As Boolean
    Private mResponseExpand As Boolean
    Private mCurrentSearchPath As String
    Private mCacheFolder As String
    Private mStatue As OperateState
    Private mblnIfStartSearch As Boolean
    Private mstrGoToFilePath As String
    Private mblnSearching As Boolean
    Private mCanSendStat As Boolean
    Private mstrFileSearchRootName As String
    Private mstrPathName As String
    Private mMusicDB As quameVik.CoreFoundation.MusicDB
    Private mListFavorite As List(Of String)
    Private mFormParent As System.Windows.Forms.Form
    Private mstrSearchText As String
    Private mTipInfo As System.Windows.Forms.ToolTip
    Private mUploadThread As System.Threading.Thread
    Private ReadOnly _stackSize As Integer
    Private ReadOnly _commonFolder As String
    Private mHasShownSystemFileWarning As Boolean
    Private mHasShownKitkatExtSDWarning As Boolean
    Private mHasShownExtSDAuthGuide As Boolean
    Private mCopyActionData As frmAndroidFile.FileCopyActionData
    Private mCurrentSelectedTreeNode As System.Windows.Forms.TreeNode
    Private mDeviceSelectButton As frmDeviceSelectButton
    Private mTitle As AirModelTitle
    Private mPushTitle As frmPushReconnectTitle
    Private mTitleHeight As Integer
    Public Event OnBackToDeviceSelection As EventHandler(Of quameVik.Android.AirEventArgs)
    Public Event OnRefreshSummary As EventHandler(Of quameVik.Android.AirEventArgs)
    Public Event OnDeviceSelectionChanged As EventHandler(Of quameVik.Android.AirEventArgs)
    Private mTransferListForm As frmDownloading
    Private mHasInit As Boolean
    Private mHasLoadPhoto As Boolean
    Private pnlBlockTree As TransparentPanel
    Private pnlBlockListview As TransparentPanel
    Private frmSplashFormLocator As quameVik.Components.tbBaseGuiForm
    Private mPhotoGalleryNode As System.Windows.Forms.TreeNode
    Private mFavouriteNode As System.Windows.Forms.TreeNode
    Private mCanRemoveFavourite As Boolean
    Private mrectExportOne As System.Drawing.Rectangle
    Private mrectDeleteOne As System.Drawing.Rectangle
    Private mrectShareOne As System.Drawing.Rectangle
    Private mrectToolBar As System.Drawing.Rectangle
    Private mCurrentHoverItem As System.Windows.Forms.ListViewItem
    Private mImageView As tbImageViewForm
    Private mDownloadingImage As ImageEventArgs
    Private mthdLoadImageThread As System.Threading.Thread
    Private mForceCanSelectListviewItem As Boolean
    Private mdicItems As Dictionary(Of String, String)
    Private m_MousePoint As System.Drawing.Point
    Private m_MouseDown As Boolean
    Private m_MinWidth As Integer
    Private m_MaxWidth As Integer
    Private mCanDrawItem As Boolean
    Private mCurrentDefaultNewFolderName As String
    Private mCanPaste As Boolean
    Public Event OnRotationComplete As EventHandler(Of ImageEventArgs)
    Private mSearchPorcessText As String
    Private mPreviousTreeNodeType As TreeNodeType
    Private mLoadingLock As System.Threading.ReaderWriterLock
    Private mthdGetMyFavouriteFileInfo As System.Threading.Thread
    Private mthdGetMyFavourite As System.Threading.Thread
    Private mSearchTreeNodeType As TreeNodeType
End Class
