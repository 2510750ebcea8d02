' Groups shared helpers for file sizes, the paths for new files on a PC or a phone, and a prompt
' about replacing a file.
Imports quameVik.Android

Public Class FileUtility

    Private Class AskArgs
        Public Parent As Form
        Public FileName As String
        Public Result As AskResult
        ''' <summary>
        ''' Holds a parent form, a file name, the answer and an AutoResetEvent that starts
        ''' unsignalled.
        ''' </summary>
        Public WaitHandle As New System.Threading.AutoResetEvent(False)
    End Class

    Public Shared Function CaculateSize(strFolder As String) As Long


    End Function

    ''' <summary>
    ''' ask result
    ''' </summary>
    Public Shared Function AskIfReplaceFile(fileName As String, parent As Form) As AskResult

    End Function

    ''' <summary>
    ''' CreateNewPathOnPc
    ''' </summary>
    Public Shared Function CreateNewPathOnPC(strPath As String) As String

    End Function

    ''' <summary>
    ''' CreateNewPathOnPhone
    ''' </summary>
    Public Shared Function CreateNewPathOnPhone(strPath As String, device As AndroidDevice) As String


    End Function

    Public Shared Function GetiPhoneDirectory(strPath As String) As String

    End Function


    ''' <summary>
    ''' The single Object parameter matches the shape of delegates such as ParameterizedThreadStart.
    ''' </summary>
    Private Shared Sub DoAsk(param As Object)

    End Sub
End Class
