' A borderless form deriving from TransparencyForm whose constructor sets up DPI scaling,
' transparency support and double-buffered custom painting, then centres itself through UIHelper.
Imports Helper

Public Class frmUSBHowAuthorization
    Inherits TransparencyForm

#Region "Form Overrides"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        ' With a 96 DPI base, a 144 DPI screen scales the layout by 1.5.
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.DoubleBuffered = True

        Me.DoubleBuffered = True
        ' Lets BackColor use an alpha below 255; without this style such a colour is rejected.
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        ' Together with UserPaint and DoubleBuffer, all painting happens in WM_PAINT through an
        ' off-screen buffer, which reduces flicker.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        ' Applies the style bits set above to the window.
        UpdateStyles()

        Dim bkimg = My.Resources.gesture_1

        Invalidate()
        UIHelper.centerParent(Me)
    End Sub

#End Region

    Private Sub DrawWindow()


    End Sub

    Private Sub frmUSBHowAuthorization_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove


    End Sub
End Class
