' Plays the client's notification sounds (transfer start, transfer end, new message, and a looping
' incoming-call ring) through one shared SoundPlayer. The static constructor copies each embedded
' audio resource once into its own MemoryStream. Each public Play method queues a thread-pool
' worker. That worker rewinds the matching stream, hands it to the player and starts it while
' holding a lock on the player. mIsCallPending and mIsPlayingCall coordinate the ring: PlayCall
' sets the pending flag before queueing, and StopPlayCall clears it and stops the player only when
' the ring has started.
Imports System.IO
Imports System.Threading

Public Class AirAudioPlayer
    ''' <summary>
    ''' Single player shared by every sound and also the lock object for every play and stop, so
    ''' only one sound runs at a time. Starting another sound on it ends the looping ring.
    ''' </summary>
    Private Shared mCallAudio As System.Media.SoundPlayer
    Private mCallStartNumber As Integer
    Private mCallEndNumber As Integer
    Private mAudioPlayCall As Microsoft.VisualBasic.Devices.Audio
    ''' <summary>
    ''' True only while the looping ring started by PlayCall may be sounding; StopPlayCall calls
    ''' Stop only when it is set.
    ''' </summary>
    Private Shared mIsPlayingCall As Boolean
    ''' <summary>
    ''' Set by the public PlayCall before its work item is queued and cleared by StopPlayCall. A
    ''' stop that takes the lock before the queued worker therefore cancels the ring instead of
    ''' letting it start late.
    ''' </summary>
    Private Shared mIsCallPending As Boolean
    Private Shared mStartTransferVoice As MemoryStream
    Private Shared mEndTransferVoice As MemoryStream
    Private Shared mMessageVoice As MemoryStream
    Private Shared mCallVoice As MemoryStream

    Shared Sub New()
        mStartTransferVoice = New MemoryStream
        mEndTransferVoice = New MemoryStream
        mMessageVoice = New MemoryStream
        mCallVoice = New MemoryStream
        mCallAudio = New System.Media.SoundPlayer

        ' Each stream is filled once and kept for the life of the process, then reused on every
        ' play, which is why every play method rewinds first.
        mStartTransferVoice.Write(My.Resources.audio_transfer_start, 0, My.Resources.audio_transfer_start.Length)
        mEndTransferVoice.Write(My.Resources.audio_transfer_end, 0, My.Resources.audio_transfer_end.Length)
        mMessageVoice.Write(My.Resources.audio_message, 0, My.Resources.audio_message.Length)
        mCallVoice.Write(My.Resources.audio_incoming_call, 0, My.Resources.audio_incoming_call.Length)
        mCallAudio = New Media.SoundPlayer
        mIsPlayingCall = False
    End Sub
    ''' <summary>
    ''' Returns at once; the sound starts on a thread-pool thread, so the caller never waits for the
    ''' lock.
    ''' </summary>
    Public Shared Sub PlayStartTransfile()
        ThreadPool.QueueUserWorkItem(AddressOf PlayStartTransfile, Nothing)
    End Sub
    Private Shared Sub PlayStartTransfile(ByVal obj As Object)
        Try
            SyncLock mCallAudio
                ' Rewind because the last play read this stream to its end; without it the player
                ' would start reading at the end.
                mStartTransferVoice.Seek(0, SeekOrigin.Begin)
                mCallAudio.Stream = mStartTransferVoice
                mCallAudio.Play()
                ' A one-shot sound replaces any looping ring on the shared player, so the ring is
                ' no longer playing.
                mIsPlayingCall = False
            End SyncLock
        Catch ex As Exception
            Trace.WriteLine("" + {"P", "l", "a", "y", "S", "t", "a", "r", "t", "T", "r", "a", "n", "s", "f", "i", "l", "e"}.GetType.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as PlayStartTransfile, using the transfer-end sound.
    ''' </summary>
    Public Shared Sub PlayEndTransfile()
        ThreadPool.QueueUserWorkItem(AddressOf PlayEndTransfile, Nothing)
    End Sub
    Private Shared Sub PlayEndTransfile(ByVal obj As Object)
        Try
            SyncLock mCallAudio
                mEndTransferVoice.Seek(0, SeekOrigin.Begin)
                mCallAudio.Stream = mEndTransferVoice
                mCallAudio.Play()
                mIsPlayingCall = False
            End SyncLock
        Catch ex As Exception
            Trace.WriteLine("" + {"P", "l", "a", "y", "E", "n", "d", "T", "r", "a", "n", "s", "f", "i", "l", "e"}.GetType.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern again, using the message sound.
    ''' </summary>
    Public Shared Sub PlayMessage()
        ThreadPool.QueueUserWorkItem(AddressOf PlayMessage, Nothing)
    End Sub
    Private Shared Sub PlayMessage(ByVal obj As Object)
        Try
            SyncLock mCallAudio
                mMessageVoice.Seek(0, SeekOrigin.Begin)
                mCallAudio.Stream = mMessageVoice
                mCallAudio.Play()
                mIsPlayingCall = False
            End SyncLock
        Catch ex As Exception
            Trace.WriteLine("" + {"P", "l", "a", "y", "M", "e", "s", "s", "a", "g", "e"}.GetType.Name)
        End Try
    End Sub

    Public Shared Sub PlayCall()
        ' Mark the ring as wanted before queueing, so the worker can tell whether StopPlayCall ran
        ' in between.
        mIsCallPending = True
        ThreadPool.QueueUserWorkItem(AddressOf PlayCall, Nothing)
    End Sub
    Private Shared Sub PlayCall(ByVal obj As Object)
        Try
            SyncLock mCallAudio
                ' Example: PlayCall then StopPlayCall in quick succession; if the stop takes the
                ' lock first, it clears the flag and this worker skips the ring entirely.
                If mIsCallPending Then
                    mCallVoice.Seek(0, SeekOrigin.Begin)
                    mCallAudio.Stream = mCallVoice
                    ' Loops until Stop is called or another sound is started on this player.
                    mCallAudio.PlayLooping()
                    mIsPlayingCall = True
                End If
            End SyncLock
        Catch ex As Exception
            Trace.WriteLine("" + {"P", "l", "a", "y", "C", "a", "l", "l"}.GetType.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Runs synchronously on the caller's thread, waiting for any play in progress to release the
    ''' lock.
    ''' </summary>
    Public Shared Sub StopPlayCall()
        SyncLock mCallAudio
            mIsCallPending = False
            If mIsPlayingCall Then
                Try
                    mCallAudio.Stop()
                    mIsPlayingCall = False
                Catch ex As Exception
                    Trace.WriteLine("" + {"S", "t", "o", "p", "P", "l", "a", "y", "C", "a", "l", "l"}.GetType.Name)
                End Try
            End If
        End SyncLock
    End Sub
    ''' <summary>
    ''' Returns True in every case.
    ''' </summary>
    Private Shared Function CanPlay() As Boolean
        Return True
    End Function
End Class
