' Provides a dial pad control that turns button presses into key events for its host. Each digit,
' star, sharp and call button routes through one click handler, which maps the button to a Keys
' value and raises OnPress. The call button also raises OnCall through a second handler. SetState
' turns the whole button panel on or off and starts a timer whose tick turns it back on.
Imports quameVik.Android
Imports quameVik.Components

Public Class ucDialPad

    Public Event OnPress As EventHandler(Of AirEventArgs(Of Keys))
    Public Event OnCall As EventHandler

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

#Region "Private Method"

    ''' <summary>
    ''' The call key gets a four-image set with no border; every other key gets a three-image set
    ''' with a light gray border.
    ''' </summary>
    Private Sub SetNumberBtnStyle(btn As tbButton, key As Keys)
        If key = Keys.Enter Then
            btn.ImageSet = New ImageSet(My.Resources.dialcall_1, My.Resources.dialcall_2, My.Resources.dialcall_3, My.Resources.dialcall_4)
            btn.BorderStyle = Drawing2D.DashStyle.Solid
            btn.DrawBorder = False
            btn.ForeColor = Color.Black
        Else
            btn.ImageSet = New ImageSet(My.Resources.dialbutton_1, My.Resources.dialbutton_2, My.Resources.dialbutton_3)
            btn.BorderStyle = Drawing2D.DashStyle.Solid
            btn.DrawBorder = True
            btn.BorderColor = Color.LightGray
            btn.ForeColor = Color.Black
        End If
    End Sub

    Private Sub btn1_Click(sender As System.Object, e As System.EventArgs) Handles btnStar.Click, btnSharp.Click, btn9.Click, btn8.Click, btn7.Click, btn6.Click, btn5.Click, btn4.Click, btn3.Click, btn2.Click, btn1.Click, btn0.Click, btnCall.Click
        Dim key As Keys = 0
        ' Matching is by control name, so the button names must be distinct. Star is sent as
        ' Multiply and sharp as Divide.
        Select Case DirectCast(sender, Control).Name
            Case Is = btn1.Name
                key = Keys.D1
            Case Is = btn2.Name
                key = Keys.D2
            Case Is = btn3.Name
                key = Keys.D3
            Case Is = btn4.Name
                key = Keys.D4
            Case Is = btn5.Name
                key = Keys.D5
            Case Is = btn6.Name
                key = Keys.D6
            Case Is = btn7.Name
                key = Keys.D7
            Case Is = btn8.Name
                key = Keys.D8
            Case Is = btn9.Name
                key = Keys.D9
            Case Is = btn0.Name
                key = Keys.D0
            Case Is = btnStar.Name
                key = Keys.Multiply
            Case Is = btnSharp.Name
                key = Keys.Divide
            Case Is = btnCall.Name
                key = Keys.Enter
            Case Else
                ' A sender that is not one of the buttons raises nothing.
                Exit Sub
        End Select

        RaiseEvent OnPress(Me, New AirEventArgs(Of Keys)(key))

    End Sub

    ''' <summary>
    ''' Re-running the click handler makes a double click send a second OnPress. A double click on
    ''' tlpMain falls into Case Else and raises nothing. OnCall is not raised again.
    ''' </summary>
    Private Sub btn1_DoubleClick(sender As Object, e As EventArgs) _
        Handles btnSharp.DoubleClick, btnStar.DoubleClick, btn9.DoubleClick, btn8.DoubleClick, btn7.DoubleClick, btn6.DoubleClick, btn5.DoubleClick, btn4.DoubleClick, btn3.DoubleClick, btn2.DoubleClick, btn1.DoubleClick, btn0.DoubleClick, btnCall.DoubleClick, tlpMain.DoubleClick
        btn1_Click(sender, e)
    End Sub

    Private Sub btnCall_Click(sender As Object, e As EventArgs) Handles btnCall.Click
        RaiseEvent OnCall(Me, e)
    End Sub

#End Region

#Region "Public Method"

    Public Sub SetState(state As DialState)
        Select Case state
            Case DialState.Disabled
                tlpMain.Enabled = False
            Case DialState.Enabled
                tlpMain.Enabled = True
        End Select

        ' The timer starts for either state, so a disabled pad turns itself back on at the next
        ' tick.
        tmrDisable.Start()
    End Sub

#End Region

#Region "UCD"

    Private Sub tmrDisable_Tick(sender As Object, e As EventArgs) Handles tmrDisable.Tick
        tmrDisable.Stop()
        tlpMain.Enabled = True
    End Sub

#End Region

End Class
