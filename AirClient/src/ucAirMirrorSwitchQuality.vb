' A dialog control that lets the user pick a low, standard or high screen quality with three radio
' buttons. The constructor labels the buttons from three given definitions and checks the one
' whose width matches the current quality. OK raises OnOK carrying a definition built from the
' static Lowest, SD or Highest factories. Cancel raises OnCancel.
Imports quameVik.Android

Public Class ucAirMirrorSwitchQuality

    Private mLanguage As quameVik.CoreFoundation.LanguageInterface

    Public Event OnOK As EventHandler
    Public Event OnCancel As EventHandler

    ''' <summary>
    ''' Holds the quality given to the constructor, exposed through Quality; the OK handler neither
    ''' reads nor updates it.
    ''' </summary>
    Private _Quality As ScreenshotDefinition

    Sub New(ByVal quality As ScreenshotDefinition, ByVal LDValue As ScreenshotDefinition, ByVal SDValue As ScreenshotDefinition, ByVal HDValue As ScreenshotDefinition, Optional ByVal blnIsStreaming As Boolean = False)

        mLanguage = quameVik.CoreFoundation.LanguageInterface.Instance()
        _Quality = quality

        ' This call is required by the designer.
        InitializeComponent()

        rdbLD.Text = String.Format("{0}", LDValue.Width)
        rdbSD.Text = String.Format("{0}", SDValue.Width)
        rdbHD.Text = String.Format("{0}", HDValue.Width)
        rdbHD.TbThemeColor = Color.FromArgb(&HF5, &H79, &H30)
        rdbSD.TbThemeColor = Color.FromArgb(&H1C, &HB8, &HB8)
        rdbLD.TbThemeColor = Color.FromArgb(&H2B, &H81, &HCC)

        ' Matching uses width only, and LD is tested first if LD and SD share a width. Any
        ' unmatched width falls through to HD, so an unmatched 1000 checks HD.
        If quality.Width = LDValue.Width Then
            rdbLD.Checked = True
        ElseIf quality.Width = SDValue.Width Then
            rdbSD.Checked = True
        Else
            rdbHD.Checked = True
        End If

        lblTitle.Text = mLanguage.GetWord("Note.Select_Screen_Quality")
        btnCancel.Text = mLanguage.GetWord("CaptionCommand.Cancel")
        btnOK.Text = mLanguage.GetWord("CaptionCommand.OK")

        ' Streaming overwrites the title and labels set above, so LD shows LDValue's height and SD
        ' and HD show fixed 480 and 720. The checked button still comes from the width match.
        If blnIsStreaming = True Then
            lblTitle.Text = mLanguage.GetWord("Sys.Select_Streaming_Rate")
            rdbLD.Text = String.Format("{0}", LDValue.Height)
            rdbSD.Text = String.Format("{0}", 480)
            rdbHD.Text = String.Format("{0}", 720)

        End If
    End Sub

    Public Property Quality() As ScreenshotDefinition
        Get
            Return _Quality
        End Get
        Set(ByVal value As ScreenshotDefinition)
            _Quality = value
        End Set
    End Property

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click

        ' Highest is the default, so HD checked, or no button checked, yields Highest.
        Dim quality As ScreenshotDefinition = ScreenshotDefinition.Highest()
        If rdbLD.Checked Then
            quality = ScreenshotDefinition.Lowest()
        ElseIf rdbSD.Checked Then
            quality = ScreenshotDefinition.SD()
        End If

        ' The chosen definition is sent as the event's sender, so handlers must cast sender to
        ' ScreenshotDefinition rather than expect the control.
        RaiseEvent OnOK(quality, e)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        RaiseEvent OnCancel(sender, e)
    End Sub

    Private Sub rdbHD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
End Class
