Imports System.IO
Imports System.Web
Imports quameVik.Android
Imports quameVik.Components

''' <summary>
''' 设备文件浏览器：文件上传 返回信息
''' </summary>
Public Class FileUploadArgs
    Public PathLocal As String
    Public PathOnDevice As String
    Public Tag As Object


    ''' <summary>
    ''' 设备文件浏览器：文件上传 返回信息
    ''' </summary>
    Public Sub New(local As String, device As String)
        ' Tag stays Nothing with this overload; use the three-argument one to carry caller data.
        PathLocal = local
        PathOnDevice = device
    End Sub

    Public Sub New(local As String, device As String, tag As Object)
        PathLocal = local
        PathOnDevice = device
        Me.Tag = tag
    End Sub
End Class

''' <summary>
''' 设备文件浏览器：文件下载 返回信息
''' </summary>
Public Class AdbFilesDownloadArgs
    'ever download to
    Public m_sSaveName As String
    Public m_FolderType As ListViewItemType


    'name on device
    Public m_sNameOnDevice As String
    Public m_FileSize As Int64

    Public m_IsFolder As Boolean
    Public m_Tag As Object

    ''' <summary>
    ''' Only the save name, folder type and device name are set here; m_FileSize stays 0, m_IsFolder
    ''' False and m_Tag Nothing until the caller assigns them.
    ''' </summary>
    Public Sub New(ByVal sSaveName As String, ByVal fType As ListViewItemType, ByVal sNameOnDevice As String)
        m_sSaveName = sSaveName
        m_FolderType = fType
        m_sNameOnDevice = sNameOnDevice
    End Sub
End Class

Public Class AndroidPhotoGalleryListViewItem
    Inherits ListViewItem

    Public FileInfo As AndroidPhotoLibrary
End Class


Public Class AndroidListViewItem
    Inherits ListViewItem


End Class

''' <summary>
''' 设备文件浏览器：列表项的类型 (what a row of the file list stands for).
''' </summary>
Public Enum ListViewItemType
    File
    Folder
End Enum
