Imports System.Text
Imports quameVik.Android
Imports Helper

Public Class frmClipboard
    Inherits quameVik.Components.tbBaseGuiForm

    Protected Declare Function SetClipboardViewer Lib "user32.dll" (ByVal hWndNewViewer As Integer) As Integer
    Declare Auto Function ChangeClipboardChain Lib "user32.dll" (ByVal hWndRemove As IntPtr, ByVal hWndNewNext As IntPtr) As Boolean
    Declare Auto Function SendMessage Lib "user32.dll" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer


    Private nextClipboardViewer As IntPtr

    Private lastClip As String

    ''' <summary>Made, the window joins the clipboard chain and takes the phones' clipboard pushes.</summary>
    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        MyBase.OnHandleCreated(e)
        nextClipboardViewer = New IntPtr(SetClipboardViewer(Me.Handle.ToInt32()))
        AddHandler AirEvent.Socket.CallBack, AddressOf socket_CallBack
    End Sub

    ''' <summary>Closed, it leaves the chain and the pushes.</summary>
    Protected Overrides Sub OnHandleDestroyed(e As EventArgs)
        ChangeClipboardChain(Me.Handle, nextClipboardViewer)
        RemoveHandler AirEvent.Socket.CallBack, AddressOf socket_CallBack
        MyBase.OnHandleDestroyed(e)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        Const WM_DRAWCLIPBOARD As Integer = &H308
        Const WM_CHANGECBCHAIN As Integer = &H30D

        Select Case m.Msg
            Case WM_DRAWCLIPBOARD
                ' Mono's X11 clipboard throws on a clipboard that holds no text (a picture), where Windows gives none, and on text
                ' copied by another program once this one copied text from a box or a grid (Mono marks those formats serialized): nothing is sent then.
                Try
                    onClipboardChange()
                Catch ex As ExecutionEngineException
                Catch ex As Runtime.Serialization.SerializationException
                End Try
                ' Forward the notice so later viewers in the chain still see clipboard changes.
                SendMessage(nextClipboardViewer, m.Msg, m.WParam, m.LParam)
            Case WM_CHANGECBCHAIN
                ' Our successor is leaving the chain, so link to its successor in LParam instead
                ' of forwarding.
                If m.WParam.Equals(nextClipboardViewer) = True Then
                    nextClipboardViewer = m.LParam
                Else
                    SendMessage(nextClipboardViewer, m.Msg, m.WParam, m.LParam)
                End If
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

    Private Sub onClipboardChange()
        If (Clipboard.ContainsText) Then
            Dim text As String = Clipboard.GetText()
            Dim fun As Action(Of Object) = AddressOf SendClipboard
            ' The clipboard is read on the form's thread; only the send moves to the thread pool.
            fun.BeginInvoke(text, Nothing, Nothing)
        End If
    End Sub

    Private Sub SendClipboard(objContent As Object)
        Dim strContent As String = (objContent)

        ' Text over 2,097,152 characters is dropped and lastClip stays unchanged. UTF-8 needs at
        ' most 3 bytes per character, so a payload can reach 6,291,456 bytes.
        If strContent.Length > (1024 * 1024 * 2) Then
            Exit Sub
        End If
        lastClip = strContent

        Dim content As Byte() = UTF8Encoding.UTF8.GetBytes(strContent)
        Dim airEvent As AirEvent = AirEvent.createRequest(AirEvent.EVENT_PACKAGE_PHONECLIPBOARD, content)
        airEvent.Raise()
    End Sub

    ''' <summary>A phone's clipboard, pushed, goes onto the PC's clipboard.</summary>
    Private Sub socket_CallBack(sender As Object, e As quameVik.Android.AirEventArgs)
        If e.EventName <> AirEvent.EVENT_PACKAGE_PHONECLIPBOARD Then Return
        Dim text As String = e.Value("text").ToString()
        ' As plain text: Mono's SetText marks the text formats as serialized objects, and text copied later by another program could not be read then.
        Me.BeginInvoke(Sub() Clipboard.SetDataObject(text))
    End Sub

End Class
