Imports System.IO
Imports quameVik.CoreFoundation


Public Class HelperExeManager

    ''' <summary>
    ''' Computed once, when the type is first used. An exception from Folder.AppFolder or
    ''' ClientHelper.c_HelperName surfaces as a TypeInitializationException.
    ''' </summary>
    Private Shared mHelperPath As String = Path.Combine(Folder.AppFolder, ClientHelper.c_HelperName)

#Region "app操作"

    '重启程序
    Public Shared Sub RestartApp()

    End Sub

    '结束启动器
    Public Shared Sub KillLauncher()

    End Sub

    '进行更新检测
    Public Shared Sub CheckUpdate(blnUserCheckUpgrade As Boolean, strAppName As String)

    End Sub

    '进行更新检测
    Public Shared Sub CheckUpdate(blnUserCheckUpgrade As Boolean, strAppName As String, blnCanForce As Boolean)

    End Sub


    '进行更新检测
    Public Shared Sub CheckUpdate(blnUserCheckUpgrade As Boolean, strAppName As String, strCheckUpdateUrl As String, blnCanForce As Boolean)

    End Sub

#End Region

    '注册android://协议头
    Public Shared Sub RegisterProtocol()

    End Sub


    Public Shared Sub RunAppInWinXP(strExeName As String)

    End Sub


End Class
