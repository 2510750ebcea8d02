' A form that prepares an existing avatar picture for editing in an embedded web page. When the
' constructor gets a path to a file that exists, it keeps a temp copy under the file's own name
' and a scaled PNG under a fixed temp name. It then opens the avatar page and marks the current
' user as having a picture; otherwise it opens the no-avatar page and clears that mark. Closing
' with the exit-confirm flag set cancels the crop, which resets the view, before the base close
' logic runs.
Option Strict On
Option Explicit On

Imports quameVik.Android
Imports quameVik
Imports System.IO
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Xml.Serialization
Imports AirClient.CoreFoundation
Imports quameVik.Components

''' <summary>
''' 用户头像编辑器
''' </summary>
''' <remarks></remarks>
Public Class frmAvatorEdit
    Inherits frmPngBase
    Friend WithEvents WebBrowserCenter As quameVik.Components.tbWebBrowserEx


#Region "属性"

    Public ReadOnly Property Avatar() As System.Drawing.Image

    Private ReadOnly Property User() As AirUser
        Get
            ' The user comes from the application-wide current user, so the HasPicture values set
            ' in the constructor change that shared object, not a copy held by this form.
            Return ApplicationHelper.CurrentUser
        End Get
    End Property


#End Region

    ''' <summary>
    ''' 原始照片路径
    ''' </summary>
    ''' <remarks></remarks>
    Dim strOriginAvatorPath As String
    Private pblnExitConfirm As Boolean

#Region "构造函数"

    Public Sub New(ByVal mApplication As IApplication, ByVal strOriginAvatorPath As String)
        MyBase.New(mApplication)
        InitializeComponent()

        '如果传了路径过来，则初始化的时候首先，加载该图片到暂存目录下
        If Not strOriginAvatorPath Is Nothing AndAlso System.IO.File.Exists(strOriginAvatorPath) Then
            Dim fi As New FileInfo(strOriginAvatorPath)
            ' Only the file name is kept, so two sources with the same name share one temp copy;
            ' the size check below decides whether it is replaced.
            Dim strAgentAvatorPath As String = String.Format("{0}\{1}", FileManager.Temp, fi.Name)
            Dim strScaledPicturePath As String = String.Format("{0}\avator_scale.png", FileManager.Temp)
            ' The PNG conversion runs only when no scaled file exists yet; later openings depend
            ' on the rescale check below instead.
            If Not File.Exists(strScaledPicturePath) Then
                ImageConverter.ChangeFormatToPng(strOriginAvatorPath, strScaledPicturePath)
            End If

            Dim blnCopySucess As Boolean
            ' The source is copied again when the temp copy is missing or its size differs from
            ' the source.
            If Not File.Exists(strAgentAvatorPath) OrElse Not FileManager.RemoteSize(strOriginAvatorPath) = FileManager.LocalSize(strAgentAvatorPath) Then
                Try
                    File.Copy(strOriginAvatorPath, strAgentAvatorPath, True)
                    blnCopySucess = True
                Catch ex As Exception
                    ' If copying fails, scaling reads the source directly, and blnCopySucess stays
                    ' False.
                    strAgentAvatorPath = strOriginAvatorPath
                End Try
            End If
            ' The picture is rescaled after a fresh copy, when the scaled file is missing, when
            ' sizes still differ, or when the scaled file's timestamp differs from the source's.
            ' For example, a source saved at 10:05 and a scaled file stamped 10:00 forces a
            ' rescale.
            If blnCopySucess OrElse Not File.Exists(strScaledPicturePath) OrElse Not FileManager.RemoteSize(strOriginAvatorPath) = FileManager.LocalSize(strAgentAvatorPath) OrElse fi.LastWriteTime <> File.GetLastWriteTime(strScaledPicturePath) Then
                ImageConverter.ScaleToWidth(strAgentAvatorPath, strScaledPicturePath)
                ' Stamping the source's write time lets a later opening of an unchanged source
                ' skip rescaling.
                File.SetLastWriteTime(strScaledPicturePath, fi.LastWriteTime)
            End If

            Me.WebBrowserCenter.GoAddress = "AvatorEdit/Order/Avator.html"
            Me.User.HasPicture = True
        Else
            Me.WebBrowserCenter.GoAddress = "AvatorEdit/Order/NoAvator.html"
            Me.User.HasPicture = False
        End If
        ' The path is stored even when it is Nothing or the file does not exist.
        Me.strOriginAvatorPath = strOriginAvatorPath
    End Sub


    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
        If Me.pblnExitConfirm Then
            CancelCropPicture()
        End If
        MyBase.BeforeFormClose(pblnCancelClose)
    End Sub

#End Region


    Private Sub WebBrowserCenter_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowserCenter.DocumentCompleted

    End Sub


    Private Sub WebBrowserCenter_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowserCenter.Navigating
    End Sub

    Private Sub WebBrowserCenter_NewMessage(ByVal sender As quameVik.Components.tbWebBrowser, ByVal message As String)
    End Sub

    Private Sub WebBrowserCenter_FocusGain() Handles WebBrowserCenter.FocusGain
        ' The form is laid out again whenever the browser regains focus.
        Me.PerformLayout()
    End Sub

    Private Sub RefreshAvatarView()
    End Sub


    Private Sub btnSelectAvator_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub OnAirFileCompleted(ByVal sender As Object, ByVal e As AirFileArgs)
    End Sub


    Private Shared Function IsIndexedPixelFormat(ByVal pf As System.Drawing.Imaging.PixelFormat) As Boolean
        ' This tests the Indexed flag bit, so Format8bppIndexed gives True and Format32bppArgb
        ' gives False.
        Return (0 <> (pf And System.Drawing.Imaging.PixelFormat.Indexed))
    End Function 'IsIndexedPixelFormat


    Private Shared ReadOnly SupportedPixelFormats() As System.Drawing.Imaging.PixelFormat = New System.Drawing.Imaging.PixelFormat() {
        System.Drawing.Imaging.PixelFormat.Undefined, System.Drawing.Imaging.PixelFormat.DontCare, System.Drawing.Imaging.PixelFormat.Format16bppArgb1555, System.Drawing.Imaging.PixelFormat.Format1bppIndexed, System.Drawing.Imaging.PixelFormat.Format4bppIndexed, System.Drawing.Imaging.PixelFormat.Format8bppIndexed
    }


    Private Sub mnuDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CancelCropPicture()
        ResetAvatarView()
    End Sub

    Private Sub ResetAvatarView()
    End Sub

End Class
