''' <summary>
''' The mirroring window of one phone (also named frmInlineVNC): the phone's screen in
''' ucAirMirrorControl, fetched again on each tick, with its back/home/menu/task keys, the clicks on
''' the screen (as touches at the phone's coordinates) and the typed keys sent to the phone.
''' Its host places it (frmBusinessSOSHome, frmAirTabControl).
''' </summary>
Public Class frmVNC

    Private ReadOnly mDevice As AirDevice
    Private ReadOnly mTab As frmAirTabControl
    Private ReadOnly mApp As IApplication
    Private WithEvents mMirror As ucAirMirrorControl
    Private mConnectStatus As Integer
    Private mFetching As Boolean
    ''' <summary>The phone's last screen as it came, at the phone's size.</summary>
    Private mScreenImage As Image
    ''' <summary>The last input sent: each next one waits for it, so the phone gets them in order.</summary>
    Private mInput As Task = Task.FromResult(0)
    ''' <summary>The last screenshot saved into the PC folder.</summary>
    Private mScreenshotFile As String
    Private mListening As Boolean
    ''' <summary>A press on the picture was sent and its release not yet.</summary>
    Private mPressed As Boolean

    ''' <summary>The host's point in the main view area that this window was last laid out for.</summary>
    Public _ParentLocation As Point

    Public Event ConnectStatusChanged As EventHandler
    Public Event OnDeviceConnected As EventHandler
    Public Event OnFullScreen As EventHandler
    Public Event TipSent As EventHandler(Of AirEventArgs(Of TipInfo))

    Public Sub New(dev As AirDevice, tab As frmAirTabControl, app As IApplication)
        InitializeComponent()
        mDevice = dev
        mTab = tab
        mApp = app
        Me.TopLevel = False
        mMirror = New ucAirMirrorControl(dev, Me) With {.Dock = DockStyle.Fill, .Screen = Screen.PrimaryScreen}
        Me.Controls.Add(mMirror)
        Me.tmrScreen.Start()
    End Sub

    ''' <summary>The form that holds this window.</summary>
    Public Shadows Property ParentForm As Form

    ''' <summary>0 until the phone's screen first arrives, then 1.</summary>
    Public ReadOnly Property ConnectStatus As Integer
        Get
            Return mConnectStatus
        End Get
    End Property

    ''' <summary>Lays the window out again for the host's point; blnForce also when it did not move.</summary>
    Public Sub SetWidthHeight(parentLocation As Point, blnForce As Boolean)
        If blnForce OrElse parentLocation <> _ParentLocation Then _ParentLocation = parentLocation
        mMirror.RefreshSizeLocation(blnForce)
    End Sub

    ''' <summary>Fetches the phone's screen off the UI thread, one request at a time.</summary>
    Private Sub tmrScreen_Tick(sender As Object, e As EventArgs) Handles tmrScreen.Tick
        If mFetching Then Return
        mFetching = True
        Task.Run(Sub()
                     Dim img As Image = Nothing
                     Try
                         img = mDevice.GetScreenshot()
                     Catch ex As Exception
                         Trace.WriteLine(ex.Message)
                     End Try
                     If Me.IsDisposed OrElse Not Me.IsHandleCreated Then Return
                     Me.BeginInvoke(Sub() OnScreen(img))
                 End Sub)
    End Sub

    Private Sub OnScreen(img As Image)
        mFetching = False
        Dim status As Integer = If(img Is Nothing, 0, 1)
        If img IsNot Nothing Then
            mScreenImage = img
            mMirror.RefreshImage(img)
        End If
        If status = mConnectStatus Then Return
        mConnectStatus = status
        RaiseEvent ConnectStatusChanged(Me, EventArgs.Empty)
        If status = 1 Then RaiseEvent OnDeviceConnected(Me, EventArgs.Empty)
    End Sub

    ''' <summary>Android key codes: back 4, home 3, menu 82, recent apps 187.</summary>
    Private Sub SendKey(code As Integer)
        SendInput("key", 0, 0, code)
    End Sub

    Private Sub mMirror_BackClick(sender As Object, e As EventArgs) Handles mMirror.BackClick
        SendKey(4)
    End Sub

    Private Sub mMirror_HomeClick(sender As Object, e As EventArgs) Handles mMirror.HomeClick
        SendKey(3)
    End Sub

    Private Sub mMirror_MenuClick(sender As Object, e As EventArgs) Handles mMirror.MenuClick
        SendKey(82)
    End Sub

    Private Sub mMirror_TaskListClick(sender As Object, e As EventArgs) Handles mMirror.TaskListClick
        SendKey(187)
    End Sub

    ''' <summary>A press (action 0), release (action 1) or move (action 2) on the picture, at the phone's pixel under the pointer; a press off the picture sends nothing,
    ''' and a release or move goes only after a press that was sent, at the picture's nearest edge.</summary>
    Private Sub SendTouch(sender As Object, e As MouseEventArgs, action As Integer)
        Dim box = CType(sender, tbPanel)
        Dim shown = box.ImageBounds
        If mScreenImage Is Nothing OrElse If(action = 0, Not shown.Contains(e.Location), Not mPressed) Then Return
        mPressed = action <> 1
        Dim px = Math.Min(Math.Max(e.X, shown.Left), shown.Right - 1), py = Math.Min(Math.Max(e.Y, shown.Top), shown.Bottom - 1)
        Dim x = (px - shown.X) * mScreenImage.Width \ shown.Width, y = (py - shown.Y) * mScreenImage.Height \ shown.Height
        SendInput("touch", x, y, action)
    End Sub

    Private Sub SendInput(kind As String, x As Integer, y As Integer, code As Integer)
        mInput = mInput.ContinueWith(Sub(t) mDevice.SendInput(kind, x, y, code))
    End Sub

    Private Sub mMirror_ScreenImageMouseDown(sender As Object, e As MouseEventArgs) Handles mMirror.ScreenImageMouseDown
        Me.ActiveControl = mMirror
        SendTouch(sender, e, 0)
    End Sub

    Private Sub mMirror_ScreenImageMouseUp(sender As Object, e As MouseEventArgs) Handles mMirror.ScreenImageMouseUp
        SendTouch(sender, e, 1)
    End Sub

    Private Sub mMirror_ScreenImageMouseMove(sender As Object, e As MouseEventArgs) Handles mMirror.ScreenImageMouseMove
        SendTouch(sender, e, 2)
    End Sub

    ''' <summary>A typed key as the phone's key code: letters, digits and the editing keys; others are not sent.</summary>
    ''' <summary>Keys typed while this window, not the mirror, has the focus go the same way.</summary>
    Private Sub frmVNC_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        mMirror.Form_KeyDown(sender, e)
    End Sub

    Private Sub mMirror_FormKeyDown(sender As Object, e As KeyEventArgs) Handles mMirror.FormKeyDown
        Dim k = e.KeyCode
        Dim code As Integer
        Select Case k
            Case Keys.A To Keys.Z : code = 29 + (k - Keys.A)
            Case Keys.D0 To Keys.D9 : code = 7 + (k - Keys.D0)
            Case Keys.Left, Keys.Up, Keys.Right, Keys.Down : code = Array.IndexOf({Keys.Up, Keys.Down, Keys.Left, Keys.Right}, k) + 19
            Case Keys.Space : code = 62
            Case Keys.Enter : code = 66
            Case Keys.Back : code = 67
            Case Keys.Tab : code = 61
            Case Keys.Escape : code = 4
            Case Else : Return
        End Select
        SendKey(code)
    End Sub

    ''' <summary>Saves the phone's screen as it came into the PC folder for pictures from phones.</summary>
    Private Sub mMirror_ScreenshotClick(sender As Object, e As EventArgs) Handles mMirror.ScreenshotClick
        If mScreenImage Is Nothing Then Return
        IO.Directory.CreateDirectory(RegistryHelper.PCImagePath)
        mScreenshotFile = IO.Path.Combine(RegistryHelper.PCImagePath, ScreenshotName())
        mScreenImage.Save(mScreenshotFile, Imaging.ImageFormat.Png)
    End Sub

    Private Shared Function ScreenshotName() As String
        Return "Screenshot_" & Date.Now.ToString("yyyyMMdd_HHmmss") & ".png"
    End Function

    ''' <summary>The screenshot's menu: Save as, into a file the user picks.</summary>
    Private Sub mMirror_SaveAsClick(sender As Object, e As EventArgs) Handles mMirror.SaveAsClick
        If mScreenImage Is Nothing Then Return
        Using dlg As New SaveFileDialog With {.Filter = "PNG|*.png", .FileName = ScreenshotName(), .InitialDirectory = RegistryHelper.PCImagePath}
            If dlg.ShowDialog(Me) = DialogResult.OK Then mScreenImage.Save(dlg.FileName, Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>The screenshot's menu: opens the folder of the screenshots, the last one chosen in it.</summary>
    Private Sub mMirror_OpenFolder(sender As Object, e As EventArgs) Handles mMirror.OpenFolder
        IO.Directory.CreateDirectory(RegistryHelper.PCImagePath)
        Util.GotoExplorerEx.GotoFolderEx(If(mScreenshotFile, IO.Path.Combine(RegistryHelper.PCImagePath, ScreenshotName())))
    End Sub

    ''' <summary>The screenshot's menu: puts the phone's screen on the clipboard.</summary>
    Private Sub mMirror_SaveToClip(sender As Object, e As EventArgs) Handles mMirror.SaveToClip
        If mScreenImage IsNot Nothing Then Clipboard.SetImage(mScreenImage)
    End Sub

    ''' <summary>The toolbar's Input: the phone's input method in the tool window.</summary>
    Private Sub mMirror_InputClick(sender As Object, e As EventArgs) Handles mMirror.InputClick
        mTab?.ShowAirIme()
    End Sub

    ''' <summary>The toolbar's Listening: the phone is asked to start (or stop) sending its sound; the mirror shows the state.</summary>
    Private Sub mMirror_ListeningClick(sender As Object, e As EventArgs) Handles mMirror.ListeningClick
        Dim enable = Not mListening
        If mDevice.SetListening(enable) <> AirErrorCode.Success Then Return
        mListening = enable
        mMirror.SetListentingState(enable, True)
    End Sub

    Private Sub mMirror_FullClick(sender As Object, e As EventArgs) Handles mMirror.FullClick
        RaiseEvent OnFullScreen(Me, e)
    End Sub

    Private Sub frmVNC_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.tmrScreen.Stop()
    End Sub
End Class
