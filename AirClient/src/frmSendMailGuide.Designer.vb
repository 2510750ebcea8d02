<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSendMailGuide
    Inherits AirClient.frmAirBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.picGuide = New System.Windows.Forms.PictureBox()
        Me.lnkTilte = New System.Windows.Forms.LinkLabel()
        Me.lnkDetail = New System.Windows.Forms.LinkLabel()
        Me.btnUseNow = New quameVik.Components.tbButton()
        Me.btnCancel = New quameVik.Components.tbButton()
        CType(Me.picGuide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picGuide
        '
        Me.picGuide.BackColor = System.Drawing.Color.Transparent
        Me.picGuide.Location = New System.Drawing.Point(41, 130)
        Me.picGuide.Name = "picGuide"
        Me.picGuide.Size = New System.Drawing.Size(131, 136)
        Me.picGuide.TabIndex = 0
        Me.picGuide.TabStop = False
        '
        'lnkTilte
        '
        Me.lnkTilte.AutoSize = True
        Me.lnkTilte.BackColor = System.Drawing.Color.Transparent
        Me.lnkTilte.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkTilte.ForeColor = System.Drawing.Color.White
        Me.lnkTilte.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnkTilte.LinkColor = System.Drawing.Color.White
        Me.lnkTilte.Location = New System.Drawing.Point(8, 25)
        Me.lnkTilte.Name = "lnkTilte"
        Me.lnkTilte.Size = New System.Drawing.Size(417, 33)
        Me.lnkTilte.TabIndex = 1
        Me.lnkTilte.TabStop = True
        Me.lnkTilte.Text = "Send Email With Attachments Wirelessly"
        Me.lnkTilte.VisitedLinkColor = System.Drawing.Color.White
        '
        'lnkDetail
        '
        Me.lnkDetail.ActiveLinkColor = System.Drawing.Color.White
        Me.lnkDetail.AutoSize = True
        Me.lnkDetail.BackColor = System.Drawing.Color.Transparent
        Me.lnkDetail.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDetail.ForeColor = System.Drawing.Color.White
        Me.lnkDetail.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnkDetail.LinkColor = System.Drawing.Color.White
        Me.lnkDetail.Location = New System.Drawing.Point(18, 78)
        Me.lnkDetail.Name = "lnkDetail"
        Me.lnkDetail.Size = New System.Drawing.Size(373, 25)
        Me.lnkDetail.TabIndex = 2
        Me.lnkDetail.TabStop = True
        Me.lnkDetail.Text = "Drag&drop files to Send via email wirelessly."
        '
        'btnUseNow
        '
        Me.btnUseNow.BackColor = System.Drawing.Color.Transparent
        Me.btnUseNow.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseNow.ForeColor = System.Drawing.Color.White
        Me.btnUseNow.Location = New System.Drawing.Point(472, 193)
        Me.btnUseNow.LinkIndex = 2
        Me.btnUseNow.Name = "btnUseNow"
        Me.btnUseNow.Size = New System.Drawing.Size(90, 26)
        Me.btnUseNow.StaticImageList = Nothing
        Me.btnUseNow.TabIndex = 4
        Me.btnUseNow.Text = "Try now"
        Me.btnUseNow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnUseNow.VisibleCheckBox = False
        Me.btnUseNow.VisibleRadioButton = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(472, 264)
        Me.btnCancel.LinkIndex = 1
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 26)
        Me.btnCancel.StaticImageList = Nothing
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.VisibleCheckBox = False
        Me.btnCancel.VisibleRadioButton = False
        '
        'frmSendMailGuide
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(616, 361)
        Me.CloseButtonAnchor = System.Windows.Forms.AnchorStyles.Top
        Me.CloseButtonLocation = New System.Drawing.Point(566, -1)
        Me.Controls.Add(Me.btnUseNow)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lnkDetail)
        Me.Controls.Add(Me.lnkTilte)
        Me.Controls.Add(Me.picGuide)
        Me.DoubleBuffered = True
        Me.EnableMaximize = False
        Me.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmSendMailGuide"
        Me.ShowMaximize = False
        Me.SizableMargin = New System.Windows.Forms.Padding(1)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSendMailGuide"
        Me.TitleAlignMode = System.Windows.Forms.HorizontalAlignment.Left
        Me.TitleHeight = 56
        CType(Me.picGuide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picGuide As PictureBox
    Friend WithEvents lnkTilte As LinkLabel
    Friend WithEvents lnkDetail As LinkLabel
    Friend WithEvents btnUseNow As quameVik.Components.tbButton
    Friend WithEvents btnCancel As quameVik.Components.tbButton
End Class
