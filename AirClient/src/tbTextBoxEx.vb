' Text box that shows a prompt label while empty, can show an image instead, and in password mode
' adds an eye picture box that toggles masking. Load creates the label, TextChanged shows or hides
' it, and every WM_PAINT repositions it from the centering and offset properties unless an image
' is set. The password, padding and size members all funnel into Password, which builds the eye
' and its host box on the first call and only resizes them after that. mpicPrompt is shared
' between the eye host and the prompt image.
Imports quameVik.Components
Imports quameVik.VBN_General_Library
Imports System.Drawing.Drawing2D

Public Class tbTextBoxEx
    Inherits tbTextBox

#Region "Prompt"

    ''' <summary>
    ''' Copied into the label at Load; after that, the setter also updates the live label.
    ''' </summary>
    Dim mtbPromptText As String
    Dim mtbPromptFont As Drawing.Font
    Dim mtbPromptFontColor As Drawing.Color

    ''' <summary>
    ''' Stays Nothing until Load runs; TextChanged returns early before then, while Prompt and
    ''' HidePrompt need Load to have run.
    ''' </summary>
    Dim mlblPrompt As Label

    Dim mpicPrompt As PictureBox

    Dim mpbPasswordVisible As PictureBox
    ''' <summary>
    ''' True while characters are shown unmasked, kept in step with the eye image.
    ''' </summary>
    Dim mblnPasswordVisible As Boolean

    Dim mblnIsPassword As Boolean
    Dim mblnCanShowEye As Boolean
    ''' <summary>
    ''' Mask used when the eye re-hides the text; a zero character falls back to the filled circle.
    ''' </summary>
    Dim mchPasswordChar As Char

    ''' <summary>
    ''' IsText事件，当IsText的文本改变后出发，执行一定的逻辑操作
    ''' </summary>
    Public Event GetText As EventHandler

    ''' <summary>
    ''' Padding plus 10 on the left, and the eye's width on the right in password mode; ShowPassword
    ''' reads its vertical total to size the host.
    ''' </summary>
    Dim mpdRealityPadding As Padding

    ''' <summary>
    ''' Guards against re-entry while the padding handler runs.
    ''' </summary>
    Dim mblnAdjustingPadding As Boolean

#End Region


#Region "================= Functions ================="

    Sub New()

    End Sub

    Public Property tbPromptText As String
        Get
            Return mtbPromptText
        End Get
        Set(value As String)
            mtbPromptText = value
            If mlblPrompt IsNot Nothing Then mlblPrompt.Text = value
        End Set
    End Property

    Public Property tbPromptFont As Drawing.Font
        Get
            Return mtbPromptFont
        End Get
        Set(value As Drawing.Font)
            mtbPromptFont = value
        End Set
    End Property

    Public Property tbPromptFontColor As Drawing.Color
        Get
            Return mtbPromptFontColor
        End Get
        Set(value As Drawing.Color)
            mtbPromptFontColor = value
        End Set
    End Property

    Public Property tbIsPassword As Boolean

        Get
            Return mblnIsPassword
        End Get
        Set(value As Boolean)
            mblnIsPassword = value

            Password()
        End Set
    End Property

    Private Sub tbTextBoxEx_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Password()
    End Sub

    Private Sub tbTextBoxEx_PaddingChanged(sender As Object, e As EventArgs) Handles Me.PaddingChanged
        If mblnAdjustingPadding Then Return


        mblnAdjustingPadding = True
        Dim rpd = Me.Padding

        rpd.Left += 10

        ' Reads the eye box, which Password creates as soon as tbIsPassword is set true.
        If mblnIsPassword Then rpd.Right += mpbPasswordVisible.Width

        mpdRealityPadding = rpd

        Password()

        mblnAdjustingPadding = False
    End Sub

    Public Property tbCanShowEye As Boolean

        Get
            Return mblnCanShowEye
        End Get
        Set(value As Boolean)
            mblnCanShowEye = value

            Password()
        End Set
    End Property


    Public Property tbPasswordChar As Char
        Get
            Return mchPasswordChar
        End Get
        Set(value As Char)
            mchPasswordChar = value
        End Set
    End Property

    ''' <summary>
    ''' Does nothing outside password mode. Example: a 200x30 control gives a 180x28 host and an eye
    ''' 180x28 placed at x 168 inside it.
    ''' </summary>
    Private Sub Password()
        If mblnIsPassword = False Then Return

        If mpbPasswordVisible Is Nothing Then
            If mpicPrompt Is Nothing Then mpicPrompt = New PictureBox()

            ' A zero height, as before layout, skips sizing and leaves the host at its default
            ' size.
            If Me.Size.Height <> 0 Then
                mpicPrompt.Size = New Size(Me.Size.Width - 20, Me.Size.Height - 2)
            End If
            mpicPrompt.SizeMode = PictureBoxSizeMode.CenterImage
            mpicPrompt.BackColor = Color.Transparent

            mpbPasswordVisible = New PictureBox()
            mpbPasswordVisible.Image = My.Resources.password
            mpbPasswordVisible.Location = New Point(mpicPrompt.Width - 12, 0)
            mpbPasswordVisible.Size = mpicPrompt.Size
            mpbPasswordVisible.Cursor = Cursors.Hand

            mpicPrompt.Controls.Add(mpbPasswordVisible)

            Me.Controls.Add(mpicPrompt)
            ShowPasswordBtn()
            ' The click handler is attached only in this building branch, so it is attached once.
            AddHandler mpbPasswordVisible.Click, AddressOf mpbPasswordVisible_Click
        Else

            If Me.Size.Height <> 0 Then
                mpicPrompt.Size = New Size(Me.Size.Width - 20, Me.Size.Height - 2)
            End If
            mpbPasswordVisible.Location = New Point(mpicPrompt.Width - 12, 0)
            mpbPasswordVisible.Size = mpicPrompt.Size

            ShowPasswordBtn()
        End If


    End Sub

    ''' <summary>
    ''' Builds a host whose height subtracts twice the padding's vertical total: Height 30 with
    ''' Vertical 4 gives 30 - 8 - 2 = 20.
    ''' </summary>
    Private Sub ShowPassword()
        If mpicPrompt Is Nothing Then
            mpicPrompt = New PictureBox()
            mpicPrompt.Size = New Size(Me.Size.Width - 2 * 10, Me.Size.Height - 2 * mpdRealityPadding.Vertical - 2)
            mpicPrompt.SizeMode = PictureBoxSizeMode.CenterImage
            mpicPrompt.BackColor = Color.Transparent

            If mpbPasswordVisible Is Nothing Then
                mpbPasswordVisible = New PictureBox()
                mpbPasswordVisible.Image = My.Resources.password_visible
                mpbPasswordVisible.Location = New Point(mpicPrompt.Width - 12, 0)
                mpbPasswordVisible.Size = mpicPrompt.Size
                mpbPasswordVisible.Cursor = Cursors.Hand
            End If

            mpicPrompt.Controls.Add(mpbPasswordVisible)
            ShowPasswordBtn()
            AddHandler mpbPasswordVisible.Click, AddressOf mpbPasswordVisible_Click
        Else
            ShowPasswordBtn()
        End If
    End Sub

    Private Sub HidePassword()
        If mpicPrompt IsNot Nothing Then
            HidePasswordBtn()
            ' Collapses the host to zero size after hiding the eye.
            mpicPrompt.Size = New Size(New Point(0, 0))
        End If
    End Sub

    ''' <summary>
    ''' Chooses the eye image from the current masking: unmasked text shows the visible icon and
    ''' sets the flag true.
    ''' </summary>
    Public Sub ShowPasswordBtn()
        If mpbPasswordVisible IsNot Nothing Then
            mpbPasswordVisible.Show()
            If Not Me.IsPasswordChar Then
                SetEyeImage(My.Resources.password_visible)
                Me.mblnPasswordVisible = True
            Else
                SetEyeImage(My.Resources.password)
                Me.mblnPasswordVisible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Disposes the image being replaced, so repeated toggles don't build up undisposed bitmaps.
    ''' </summary>
    Private Sub SetEyeImage(img As Image)
        Dim old = mpbPasswordVisible.Image
        mpbPasswordVisible.Image = img
        If old IsNot Nothing Then old.Dispose()
    End Sub

    Public Sub HidePasswordBtn()
        If mpbPasswordVisible IsNot Nothing Then
            mpbPasswordVisible.Hide()
        End If
    End Sub

    Private Sub mpbPasswordVisible_Click(sender As Object, e As EventArgs)

        If Me.IsPasswordChar Then
            ' Assigning the zero character removes masking.
            Me.PasswordChar = Nothing
            SetEyeImage(My.Resources.password_visible)
            Me.mblnPasswordVisible = True
        Else
            Me.PasswordChar = If(mchPasswordChar <> Nothing, mchPasswordChar, "●"c)
            SetEyeImage(My.Resources.password)
            Me.mblnPasswordVisible = False
        End If

        ' Returns focus to the text box after the eye is clicked.
        Me.Focus()

    End Sub

    Private Sub tbTextBoxEx_Load(sender As Object, e As EventArgs) Handles Me.Load
        mlblPrompt = New Label()
        mlblPrompt.Text = mtbPromptText
        mlblPrompt.Font = mtbPromptFont

        ' An unset color compares equal to Nothing, so the gray default applies.
        If mtbPromptFontColor <> Nothing Then
            mlblPrompt.ForeColor = mtbPromptFontColor
        Else
            mlblPrompt.ForeColor = Color.FromArgb(186, 188, 191)
        End If

        mlblPrompt.TextAlign = ContentAlignment.MiddleLeft
        ' Initial placement only; the next WM_PAINT moves the label through
        ' mlblPrompt_LocationChanged.
        mlblPrompt.Left = Me.Left + 10
        mlblPrompt.Top = 2

        mlblPrompt.Size = New Size(Me.Width - 10, 25)

        Me.Controls.Add(mlblPrompt)
        ' Text already present at load keeps the prompt hidden.
        If Len(Me.Text) <> 0 Then mlblPrompt.Hide()

        ' The label sits over the edit area, so clicking it focuses the text box.
        AddHandler mlblPrompt.Click, AddressOf mlblPrompt_Click

    End Sub


    Private Sub tbTextBoxEx_TextChanged(sender As Object, e As EventArgs) Handles Me.TextChanged

        If mlblPrompt Is Nothing Then Return
        If Len(Me.Text) = 0 Then
            mlblPrompt.Show()
        Else
            mlblPrompt.Hide()
            ' GetText is raised only for non-empty text, and it forwards the original sender.
            RaiseEvent GetText(sender, e)
        End If
    End Sub

    Private Sub mlblPrompt_Click(sender As Object, e As EventArgs)
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Shows the prompt whatever the current text is.
    ''' </summary>
    Public Sub Prompt()
        mlblPrompt.Show()
    End Sub
#End Region

    '提示框正向居中
    Dim _IsPromptCenter As Boolean
    ''' <summary>
    ''' The centering and offset properties are read only during painting, so setting them doesn't
    ''' move the label until the next paint.
    ''' </summary>
    Public Property IsPromptCenter As Boolean
        Get
            Return _IsPromptCenter
        End Get
        Set(value As Boolean)
            _IsPromptCenter = value
        End Set
    End Property

    Dim _IsPromptTop As Boolean
    Public Property IsPromptTop As Boolean
        Get
            Return _IsPromptTop
        End Get
        Set(value As Boolean)
            _IsPromptTop = value
        End Set
    End Property


    'x轴偏移量
    Dim _PromoteLeft As Integer
    Public Property PromoteLeft As Integer
        Get
            Return _PromoteLeft
        End Get
        Set(value As Integer)
            _PromoteLeft = value
        End Set
    End Property

    Dim _PromoteTopOffest As Integer
    Public Property PromoteTopOffest As Integer
        Get
            Return _PromoteTopOffest
        End Get
        Set(value As Integer)
            _PromoteTopOffest = value
        End Set
    End Property
    '提示信息
    Private Sub ShowPrompt()

    End Sub

    Dim mPromoteImage As Image
    ''' <summary>
    ''' Called from WndProc on each paint. Example of the centered-top branch: Width 200, a 100x25
    ''' label, Height 30, PromoteLeft 5 and offset 0 give (55, 2), because 2.5 is converted to an
    ''' Integer.
    ''' </summary>
    Private Sub mlblPrompt_LocationChanged(sender As Object, e As EventArgs)
        ' Once an image is set, the label is left where it is.
        If mPromoteImage IsNot Nothing Then
            Return
        ElseIf Me.IsPromptCenter AndAlso Me.IsPromptTop Then
            mlblPrompt.Location = New Point((Me.Width - mlblPrompt.Width) / 2 + _PromoteLeft, (Me.Height - mlblPrompt.Height) / 2 + Me.PromoteTopOffest)
        ElseIf Me.IsPromptCenter Then
            mlblPrompt.Location = New Point((Me.Width - mlblPrompt.Width) / 2 + _PromoteLeft, (Me.Height - mlblPrompt.Height) / 2 + Me.ClientRectangle.Y + 8)
        Else
            mlblPrompt.Location = New Point(Me.ClientRectangle.X + 8 + Me.PromoteLeft, (Me.Height - mlblPrompt.Height) / 2)
        End If
    End Sub

    Private Sub HidePrompt()
        mlblPrompt.Hide()
    End Sub

    ''' <summary>
    ''' The first non-null image creates the host at the origin. When the control has a height, the
    ''' host is sized to the image and the control is resized to match. Later images reuse the host,
    ''' and Nothing hides it. If Password already built the host, the image shows in that same box.
    ''' </summary>
    Public Property PromoteImage As Image
        Get
            Return mPromoteImage
        End Get
        Set(value As Image)
            mPromoteImage = value
            If mPromoteImage IsNot Nothing Then
                If mpicPrompt Is Nothing Then
                    mpicPrompt = New PictureBox()
                    If Me.Size.Height <> 0 Then
                        mpicPrompt.Location = New Point(0, 0)
                        mpicPrompt.Image = mPromoteImage
                        mpicPrompt.Size = mPromoteImage.Size
                        ' Resizing raises SizeChanged, which calls Password.
                        Me.Size = mpicPrompt.Size
                    End If
                    '居左
                    mpicPrompt.Left = 0

                    Me.Controls.Add(mpicPrompt)

                Else
                    mpicPrompt.Image = mPromoteImage
                    mpicPrompt.Show()
                End If
            ElseIf mpicPrompt IsNot Nothing Then
                mpicPrompt.Hide()
            End If
        End Set
    End Property


#Region "================= RC ================="

    Protected Overrides Sub WndProc(ByRef m As Message)

        ' 15 is the Windows WM_PAINT message.
        Const WM_PAINT As Integer = 15
        Select Case m.Msg
            Case WM_PAINT
                ' Repositions the prompt before base painting, on every paint message.
                mlblPrompt_LocationChanged(Nothing, Nothing)
        End Select

        MyBase.WndProc(m)
    End Sub


#End Region


End Class
