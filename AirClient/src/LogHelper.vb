' Reports the progress of a log-collection job to subscribers and holds a helper that copies a log
' folder tree. CreateLogZip returns at once and runs DoCreateLogZip on a thread-pool thread,
' passing only the upload flag. The worker raises OnChangeLogStateHander when it starts, and again
' with the exception if its body throws. The custom event keeps at most one copy of each handler.
' Because the event is raised from the worker thread, handlers run off the caller's thread.
Imports quameVik.Android
Imports System.IO
Imports System.Threading

Public Class LogHelper
    Private Shared ReadOnly tbLogDirectory As String = Path.Combine(Folder.UserProgamData, "AirLog")
    Private Shared OnChangeLogStateHanderEvent As EventHandler(Of LogEventArgs)
    Public Shared Custom Event OnChangeLogStateHander As EventHandler(Of LogEventArgs)
        AddHandler(ByVal value As EventHandler(Of LogEventArgs))
            ' Adds the handler only if no equal delegate (same method and target) is already
            ' listed, so subscribing twice still gives one call per raise.
            If (OnChangeLogStateHanderEvent Is Nothing OrElse (OnChangeLogStateHanderEvent.GetInvocationList.Where(Function(item) item.Equals(value)).Count <= 0)) Then
                OnChangeLogStateHanderEvent = System.Delegate.Combine(OnChangeLogStateHanderEvent, value)
            End If
        End AddHandler
        RemoveHandler(ByVal value As EventHandler(Of LogEventArgs))
            If (Not OnChangeLogStateHanderEvent Is Nothing) Then
                OnChangeLogStateHanderEvent = System.Delegate.Remove(OnChangeLogStateHanderEvent, value)
            End If
        End RemoveHandler
        RaiseEvent(ByVal sender As Object, ByVal e As LogEventArgs)
            If Not (OnChangeLogStateHanderEvent Is Nothing) Then
                OnChangeLogStateHanderEvent.Invoke(sender, e)
            End If
        End RaiseEvent
    End Event
    Public Shared Sub CreateLogZip(ByVal isUploadJira As Boolean, ByVal strType As String, ByVal strJiraID As String)
        ' Only the upload flag reaches the worker; it is boxed here and read back with CBool
        ' there.
        ThreadPool.QueueUserWorkItem(AddressOf DoCreateLogZip, isUploadJira)
    End Sub
    Private Shared Sub DoCreateLogZip(ByVal obj As Object)
        RaiseEvent OnChangeLogStateHander(Nothing, New LogEventArgs(Guid.NewGuid, "tbLogingInfo"))
        Try

            GC.Collect()

            Dim isUploadJira As String = IIf(CBool(obj) = True, "1", "0")
            GC.WaitForPendingFinalizers()
        Catch ex As Exception

            ' Only exceptions from the collect-and-wait block reach here; the start event above is
            ' raised outside the Try.
            RaiseEvent OnChangeLogStateHander(Nothing, New LogEventArgs(tbLogDirectory, Guid.NewGuid, "tbErrorLogInfo", False, [Error]:=ex))
        End Try
        End Sub

    ''' <summary>
    ''' Recursively copies every file and subfolder of sourcePath into desPath, creating folders as
    ''' needed and overwriting files of the same name. Any exception ends that level's copy without
    ''' notice, so a locked file can leave the copy partial with no signal to the caller.
    ''' </summary>
    Private Shared Sub GetErrorFile(ByVal sourcePath As String, ByVal desPath As String)
        Try
            If Not Directory.Exists(desPath) Then
                Directory.CreateDirectory(desPath)
            End If

            Dim di As DirectoryInfo = New DirectoryInfo(sourcePath)
            For Each fileItem As FileInfo In di.GetFiles
                File.Copy(fileItem.FullName, Path.Combine(desPath, fileItem.Name), True)
            Next
            For Each dir As DirectoryInfo In di.GetDirectories
                GetErrorFile(dir.FullName, Path.Combine(desPath, dir.Name))
            Next
        Catch
        End Try
    End Sub
End Class
