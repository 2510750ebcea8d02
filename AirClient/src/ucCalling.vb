''' <summary>
''' Shows call details through three properties that read and write their labels' text directly,
''' storing nothing of their own; ShowCalling hides the avatar, phone number and name, leaving the
''' tip label's visibility unchanged.
''' </summary>
Public Class ucCalling

    Public Property ContactName As String
        Get
            Return Me.lblName.Text

        End Get
        Set
            Me.lblName.Text = Value

        End Set
    End Property
    Public Property PhoneNumber As String
        Get
            Return Me.lblPhoneNumber.Text

        End Get
        Set
            Me.lblPhoneNumber.Text = Value

        End Set
    End Property

    Public Property Tip As String
        Get
            Return Me.lblTip.Text
        End Get
        Set
            Me.lblTip.Text = Value
        End Set
    End Property

    Public Sub ShowCalling()
        Me.picAvatar.Visible = False
        Me.lblPhoneNumber.Visible = False
        Me.lblName.Visible = False

    End Sub

End Class
