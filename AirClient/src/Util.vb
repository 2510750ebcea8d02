Public Class Util

    ''' <summary>
    ''' Runs the action; an exception it throws is written to the writer (when there is one)
    ''' instead of reaching the caller.
    ''' </summary>
    Public Shared Sub TryDo(ByVal action As Action, ByVal writer As IO.TextWriter)
        Try
            action()
        Catch ex As Exception
            If writer IsNot Nothing Then writer.WriteLine(ex.ToString())
        End Try
    End Sub

    Public Class GotoExplorerEx

        ''' <summary>
        ''' Opens the folder of the file with the file selected in Explorer; where there is no
        ''' Explorer the folder is opened by the system's file manager.
        ''' </summary>
        Public Shared Sub GotoFolderEx(ByVal strFile As String)
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                Process.Start("explorer.exe", "/select,""" & strFile & """")
            Else
                Helper.OpenWebPage(IO.Path.GetDirectoryName(strFile))
            End If
        End Sub

    End Class

End Class
