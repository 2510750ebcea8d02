' Runs a subclass's Run method on a thread-pool thread and raises its progress, status and
' completion events through an AsyncOperation created in the constructor, so they arrive on the
' creating thread's synchronization context. Run reports through ReportProgress and ReportStatus
' and leaves its outcome in mResultArgs, which DoWork posts to Complete when Run ends. CancelAsync
' only sets mIsCancel for Run to observe. With a positive timeout, it also starts a timer that
' aborts the thread if the task is still running.
Imports System.ComponentModel
Imports System.Threading
Imports System.Timers
Imports quameVik.CoreFoundation

Public MustInherit Class BackgroundTask
    Protected mIsCancel As Boolean  '是否已取消
    Protected mResultArgs As TaskCompleteArgs
    Protected Language As LanguageInterface

#Region "子线程"
    ''' <summary>
    ''' 异步执行任务
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RunTaskAsync(Optional ByVal args As Object = Nothing)
        ' Set before queueing so that a CancelAsync issued before the worker starts still counts
        ' as busy.
        mIsBusy = True
        ThreadPool.QueueUserWorkItem(AddressOf DoWork, args)
    End Sub
    '执行主体
    Protected MustOverride Sub Run(Optional ByVal args As Object = Nothing)
    '报告进度
    Protected Sub ReportProgress(ByVal progress As Integer)
        mAsyncOperation.Post(AddressOf DoReportProgress, New TaskProgressChangeArgs() With {.Progress = progress})
    End Sub

    Protected Sub ReportStatus(ByVal status As String)
        mAsyncOperation.Post(AddressOf DoReportStatus, New TaskStatusChangeArgs() With {.Status = status})
    End Sub

    '后台工作线程
    Private Sub DoWork(ByVal args As Object)
        Try
            ' Recorded so that Abort, called from another thread or from the timer, can reach the
            ' worker.
            mThread = Thread.CurrentThread

            Me.Run(args)
        Catch ex As ThreadAbortException
            mResultArgs = New TaskCompleteArgs() With {.IsCancel = True, .IsAborted = True}
        Catch ex As Exception
            innerLog.Write(Me.GetType().Name, ex.Message)
            mResultArgs = New TaskCompleteArgs() With {.IsSuccess = False}
        Finally
            mIsBusy = False
            mThread = Nothing


            '任务完成
            mAsyncOperation.Post(AddressOf DoReportFinish, mResultArgs)
        End Try


    End Sub
#End Region

#Region "任务取消"
    Private mIsBusy As Boolean
    Private mTimeout As Integer              '超时
    Private mTimerCancel As System.Timers.Timer
    ''' <summary>
    ''' timeout is in milliseconds; -1 or 0 starts no timer, and nothing happens when no task is
    ''' running.
    ''' </summary>
    Public Sub CancelAsync(Optional ByVal timeout As Integer = -1)
        If Me.mIsBusy Then
            mIsCancel = True


            Me.mTimeout = timeout
            '指定时间内，如果任务还在执行，则终止线程
            If timeout > 0 Then
                mTimerCancel = New System.Timers.Timer()
                mTimerCancel.Interval = timeout
                AddHandler mTimerCancel.Elapsed, AddressOf OnTimeOut
                mTimerCancel.Start()
            End If
        End If
    End Sub

    Public Sub Abort()
        Dim t As Thread = mThread
        If t IsNot Nothing Then
            '停止后台任务线程
            t.Abort()
        End If

    End Sub

#End Region

#Region "内部处理"
    Public Event ProgressChanged As EventHandler(Of TaskProgressChangeArgs)
    Public Event StatusChanged As EventHandler(Of TaskStatusChangeArgs)
    Public Event Complete As EventHandler(Of TaskCompleteArgs)

    Private mAsyncOperation As AsyncOperation
    Private mThread As Thread
    '进度报告处理，跟调用者线程里面
    Private Sub DoReportProgress(ByVal args As Object)
        RaiseEvent ProgressChanged(Me, CType(args, TaskProgressChangeArgs))
    End Sub

    Private Sub DoReportStatus(ByVal args As Object)
        RaiseEvent StatusChanged(Me, CType(args, TaskStatusChangeArgs))
    End Sub

    '任务执行完成处理
    Protected Overridable Sub DoReportFinish(ByVal args As Object)
        Console.WriteLine(Me.GetType().Name & ".DoReportFinish")
        RaiseEvent Complete(Me, TryCast(args, TaskCompleteArgs))

        ' Stopping here keeps the timer from firing Abort after the task has already finished.
        If mTimerCancel IsNot Nothing Then
            mTimerCancel.Stop()
        End If
        ' Reset so that a later RunTaskAsync starts without the cancel flag.
        Me.mIsCancel = False
    End Sub
    '取消超时处理
    Private Sub OnTimeOut(ByVal sender As Object, ByVal e As ElapsedEventArgs)
        Console.WriteLine("on Timeout:" & Me.mTimeout)
        Me.Abort()
    End Sub
#End Region

    Public Sub New()
        ' CreateOperation captures the current SynchronizationContext, so the object should be
        ' constructed on the thread that must receive its events.
        mAsyncOperation = AsyncOperationManager.CreateOperation(Nothing)
        Me.Language = GetCurrentLanguage()
    End Sub

End Class

Public Class TaskProgressChangeArgs : Inherits EventArgs
    Public Progress As Integer
End Class

Public Class TaskStatusChangeArgs : Inherits EventArgs
    Public Status As String
End Class

Public Class TaskCompleteArgs : Inherits EventArgs
    Public IsAborted As Boolean     '是否中止
    Public IsCancel As Boolean     '是否手工取消
    Public IsSuccess As Boolean     '是否成功
    Public Result As Object         '结果对象
    Public FileName As String         '文件名
    Public errType As ErrorType
End Class
