' Shows a neighbor-status panel whose icon, texts, link and install button are chosen by the view
' type passed to the constructor. SwitchView picks the localized strings from Lang.LangDict. The
' install button either opens the Bonjour install link in floating mode or runs a
' frmBonjourInstaller, and that installer's exit is passed on through this form's own
' OnBonjourInstallerExited event.
Imports AirClient.AirDroidLanguage.Lang

Public Class frmNeighborInfo
    Public Event OnBonjourInstallerExited(sender As Object, e As System.EventArgs)

    Dim mIsInFloating As Boolean
    Dim mType As NeighborInfoType
    Dim mMainIcon As Image

    Public Property InfoType As NeighborInfoType
        Get
            Return mType
        End Get
        Set(value As NeighborInfoType)
            mType = value
        End Set
    End Property

    Public Property MainIcon As Image
        Get
            Return mMainIcon
        End Get
        Set(value As Image)
            mMainIcon = value
        End Set
    End Property

    ''' <summary>
    ''' The floating flag must be stored before SwitchView runs. It is read later when the install
    ''' button is clicked and decides between the external link and the installer form.
    ''' </summary>
    Public Sub New(type As NeighborInfoType, blnIsInFloating As Boolean)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        mIsInFloating = blnIsInFloating
        SwitchView(type)
    End Sub

    Private Sub SwitchView(view As NeighborInfoType)
        ' The shared controls are reset first, so each case only sets what differs. An unmatched
        ' view keeps these defaults. The two needs-new-version cases never touch btnInstall, so it
        ' keeps its current visibility.
        Me.Icon = EmbedIcon.Icon
        Me.lnkHowToStart.Visible = True
        Me.pnlContainer.Visible = True
        Me.lblSubInfo.Text = ""

        With Lang.LangDict
            Select Case view
                Case NeighborInfoType.BonjourNotInstalled
                    Me.picIcon.Image = EmbedIcon.neigbher_info_bonjour
                    Me.lblMainInfo.Text = .ClickToInstall_Bonjour
                    Me.lnkHowToStart.Text = .HowToFind_Bonjour
                    Me.btnInstall.Visible = True

                Case NeighborInfoType.DetectingNeigherServerCompatibility
                    Me.picIcon.Image = EmbedIcon.neighbor_info_unknown_version
                    Me.lblMainInfo.Text = .DetectingNeighborServerCompatibility
                    Me.lblSubInfo.Text = ""
                    Me.lnkHowToStart.Visible = False
                    Me.btnInstall.Visible = False

                Case NeighborInfoType.NeighborWindowsNeedsNewVersion
                    Me.picIcon.Image = EmbedIcon.neigbher_info_update
                    Me.lblMainInfo.Text = .WindowsNeighborNeedsNewVersion
                    Me.lblSubInfo.Text = .WindowsNeighborNeedsNewVersionSubInfo

                Case NeighborInfoType.NeighborAndroidNeedsNewVersion
                    Me.picIcon.Image = EmbedIcon.neigbher_info_update
                    Me.lblMainInfo.Text = .AndroidNeighborNeedsNewVersion
                    Me.lblSubInfo.Text = .AndroidNeighborNeedsNewVersionSubInfo

            End Select
        End With
    End Sub

    Private Sub btnInstall_Click(sender As System.Object, e As System.EventArgs)
        ' The button is hidden first so the install cannot be started twice. In floating mode it
        ' returns without raising OnBonjourInstallerExited.
        btnInstall.Visible = False

        If Me.mIsInFloating Then
            System.Diagnostics.Process.Start(Lang.LangDict.LinkInstallBonjour)
            Return
        End If

        Dim objBonjourInstaller = New frmBonjourInstaller()
        Helper.AirBaseWorker.ShowForm(objBonjourInstaller, False)
        ' The handler is attached before StartInstalling, so an exit raised during installing
        ' still reaches OnBonjourExit.
        AddHandler objBonjourInstaller.OnBonjourInstallerExited, AddressOf OnBonjourExit
        objBonjourInstaller.StartInstalling()
    End Sub

    Private Sub OnBonjourExit(sender As Object, e As System.EventArgs)
        ' The event is re-raised with this form as sender instead of the installer.
        RaiseEvent OnBonjourInstallerExited(Me, e)
    End Sub

    Private Sub frmNeighborInfo_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub lnkHowToStart_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkHowToStart.LinkClicked
        If Not IsNothing(Me.Parent.Parent) Then
            'win内的html获取快速连接内容
        Else
            ' This runs only when the grandparent control is Nothing. ParentForm is cast to
            ' frmAirBase to open its quick help.
            DirectCast(Me.ParentForm, frmAirBase).ShowQuickHelp(True)
        End If
    End Sub
End Class
