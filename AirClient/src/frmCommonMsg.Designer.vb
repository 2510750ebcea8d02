<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCommonMsg
    Inherits frmMsgBase

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommonMsg))
        Me.lblTimeFrom = New quameVik.Components.tbLabel()
        Me.lblTitle = New quameVik.Components.tbLabel()
        Me.btnClose = New quameVik.Components.tbButton()
        Me.picIcon = New quameVik.Components.tbPictureBox()
        Me.timCloseForm = New System.Windows.Forms.Timer(Me.components)
        Me.pnlButton1 = New System.Windows.Forms.Panel()
        Me.btn1Action1 = New quameVik.Components.tbButton()
        Me.pnlContent = New System.Windows.Forms.Panel()
        Me.pnlButton2 = New System.Windows.Forms.Panel()
        Me.btn2Action1 = New quameVik.Components.tbButton()
        Me.btn2Action2 = New quameVik.Components.tbButton()
        Me.pnlButton3 = New System.Windows.Forms.Panel()
        Me.btn3Action3 = New quameVik.Components.tbButton()
        Me.btn3Action2 = New quameVik.Components.tbButton()
        Me.btn3Action1 = New quameVik.Components.tbButton()
        Me.pnlButtonMore = New System.Windows.Forms.Panel()
        Me.btnMoreAction2 = New quameVik.Components.tbButton()
        Me.btnMoreAction1 = New quameVik.Components.tbButton()
        Me.btnMoreActionMore = New tbButtonSeparateMore()
        Me.pnlReply = New System.Windows.Forms.Panel()
        Me.btnSend = New quameVik.Components.tbButton()
        Me.btnClosed = New quameVik.Components.tbButton()
        Me.txtSendContent = New tbRichTextBoxMenu()
        Me.lblPrompt = New System.Windows.Forms.Label()
        Me.lblContent = New System.Windows.Forms.RichTextBox()
        Me.txtContent = New System.Windows.Forms.TextBox()
        Me.cbNoHint = New quameVik.Components.tbCheckBox()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButton1.SuspendLayout()
        Me.pnlContent.SuspendLayout()
        Me.pnlButton2.SuspendLayout()
        Me.pnlButton3.SuspendLayout()
        Me.pnlButtonMore.SuspendLayout()
        Me.pnlReply.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTimeFrom
        '
        resources.ApplyResources(Me.lblTimeFrom, "lblTimeFrom")
        Me.lblTimeFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.lblTimeFrom.Name = "lblTimeFrom"
        '
        'lblTitle
        '
        resources.ApplyResources(Me.lblTitle, "lblTitle")
        Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblTitle.Name = "lblTitle"
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.BackColor = System.Drawing.Color.White
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnClose.Name = "btnClose"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'picIcon
        '
        resources.ApplyResources(Me.picIcon, "picIcon")
        Me.picIcon.BackColor = System.Drawing.Color.White
        Me.picIcon.Name = "picIcon"
        Me.picIcon.TabStop = False
        '
        'timCloseForm
        '
        '
        'pnlButton1
        '
        resources.ApplyResources(Me.pnlButton1, "pnlButton1")
        Me.pnlButton1.BackColor = System.Drawing.Color.White
        Me.pnlButton1.Controls.Add(Me.btn1Action1)
        Me.pnlButton1.Name = "pnlButton1"
        '
        'btn1Action1
        '
        resources.ApplyResources(Me.btn1Action1, "btn1Action1")
        Me.btn1Action1.BackColor = System.Drawing.Color.White
        Me.btn1Action1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.btn1Action1.FlatAppearance.BorderSize = 0
        Me.btn1Action1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btn1Action1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btn1Action1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn1Action1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.btn1Action1.Name = "btn1Action1"
        Me.btn1Action1.UseVisualStyleBackColor = False
        '
        'pnlContent
        '
        resources.ApplyResources(Me.pnlContent, "pnlContent")
        Me.pnlContent.BackColor = System.Drawing.Color.White
        Me.pnlContent.Controls.Add(Me.lblContent)
        Me.pnlContent.Controls.Add(Me.txtContent)
        Me.pnlContent.Name = "pnlContent"
        '
        'pnlButton2
        '
        resources.ApplyResources(Me.pnlButton2, "pnlButton2")
        Me.pnlButton2.BackColor = System.Drawing.Color.White
        Me.pnlButton2.Controls.Add(Me.btn2Action1)
        Me.pnlButton2.Controls.Add(Me.btn2Action2)
        Me.pnlButton2.Name = "pnlButton2"
        '
        'btn2Action1
        '
        resources.ApplyResources(Me.btn2Action1, "btn2Action1")
        Me.btn2Action1.BackColor = System.Drawing.Color.White
        Me.btn2Action1.FlatAppearance.BorderSize = 0
        Me.btn2Action1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btn2Action1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn2Action1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.btn2Action1.Name = "btn2Action1"
        Me.btn2Action1.UseVisualStyleBackColor = False
        '
        'btn2Action2
        '
        resources.ApplyResources(Me.btn2Action2, "btn2Action2")
        Me.btn2Action2.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.btn2Action2.FlatAppearance.BorderSize = 0
        Me.btn2Action2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.btn2Action2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn2Action2.ForeColor = System.Drawing.Color.White
        Me.btn2Action2.Name = "btn2Action2"
        Me.btn2Action2.UseVisualStyleBackColor = False
        '
        'pnlButton3
        '
        resources.ApplyResources(Me.pnlButton3, "pnlButton3")
        Me.pnlButton3.BackColor = System.Drawing.Color.White
        Me.pnlButton3.Controls.Add(Me.btn3Action3)
        Me.pnlButton3.Controls.Add(Me.btn3Action2)
        Me.pnlButton3.Controls.Add(Me.btn3Action1)
        Me.pnlButton3.Name = "pnlButton3"
        '
        'btn3Action3
        '
        resources.ApplyResources(Me.btn3Action3, "btn3Action3")
        Me.btn3Action3.BackColor = System.Drawing.Color.White
        Me.btn3Action3.FlatAppearance.BorderSize = 0
        Me.btn3Action3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btn3Action3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn3Action3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.btn3Action3.Name = "btn3Action3"
        Me.btn3Action3.UseVisualStyleBackColor = False
        '
        'btn3Action2
        '
        resources.ApplyResources(Me.btn3Action2, "btn3Action2")
        Me.btn3Action2.BackColor = System.Drawing.Color.White
        Me.btn3Action2.FlatAppearance.BorderSize = 0
        Me.btn3Action2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btn3Action2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn3Action2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.btn3Action2.Name = "btn3Action2"
        Me.btn3Action2.UseVisualStyleBackColor = False
        '
        'btn3Action1
        '
        resources.ApplyResources(Me.btn3Action1, "btn3Action1")
        Me.btn3Action1.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.btn3Action1.FlatAppearance.BorderSize = 0
        Me.btn3Action1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.btn3Action1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn3Action1.ForeColor = System.Drawing.Color.White
        Me.btn3Action1.Name = "btn3Action1"
        Me.btn3Action1.UseVisualStyleBackColor = False
        '
        'pnlButtonMore
        '
        resources.ApplyResources(Me.pnlButtonMore, "pnlButtonMore")
        Me.pnlButtonMore.BackColor = System.Drawing.Color.White
        Me.pnlButtonMore.Controls.Add(Me.btnMoreAction2)
        Me.pnlButtonMore.Controls.Add(Me.btnMoreAction1)
        Me.pnlButtonMore.Controls.Add(Me.btnMoreActionMore)
        Me.pnlButtonMore.Name = "pnlButtonMore"
        '
        'btnMoreAction2
        '
        resources.ApplyResources(Me.btnMoreAction2, "btnMoreAction2")
        Me.btnMoreAction2.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.btnMoreAction2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.btnMoreAction2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMoreAction2.ForeColor = System.Drawing.Color.White
        Me.btnMoreAction2.Name = "btnMoreAction2"
        Me.btnMoreAction2.UseVisualStyleBackColor = False
        '
        'btnMoreAction1
        '
        resources.ApplyResources(Me.btnMoreAction1, "btnMoreAction1")
        Me.btnMoreAction1.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.btnMoreAction1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.btnMoreAction1.FlatAppearance.BorderSize = 0
        Me.btnMoreAction1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMoreAction1.ForeColor = System.Drawing.Color.White
        Me.btnMoreAction1.Name = "btnMoreAction1"
        Me.btnMoreAction1.UseVisualStyleBackColor = False
        '
        'btnMoreActionMore
        '
        resources.ApplyResources(Me.btnMoreActionMore, "btnMoreActionMore")
        Me.btnMoreActionMore.Action = Nothing
        Me.btnMoreActionMore.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.btnMoreActionMore.ForeColor = System.Drawing.Color.White
        Me.btnMoreActionMore.Name = "btnMoreActionMore"
        '
        'pnlReply
        '
        resources.ApplyResources(Me.pnlReply, "pnlReply")
        Me.pnlReply.BackColor = System.Drawing.Color.White
        Me.pnlReply.Controls.Add(Me.btnSend)
        Me.pnlReply.Controls.Add(Me.btnClosed)
        Me.pnlReply.Controls.Add(Me.txtSendContent)
        Me.pnlReply.Controls.Add(Me.lblPrompt)
        Me.pnlReply.Name = "pnlReply"
        '
        'btnSend
        '
        resources.ApplyResources(Me.btnSend, "btnSend")
        Me.btnSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.btnSend.FlatAppearance.BorderSize = 0
        Me.btnSend.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.btnSend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSend.ForeColor = System.Drawing.Color.White
        Me.btnSend.Name = "btnSend"
        Me.btnSend.UseVisualStyleBackColor = False
        '
        'btnClosed
        '
        resources.ApplyResources(Me.btnClosed, "btnClosed")
        Me.btnClosed.BackColor = System.Drawing.Color.White
        Me.btnClosed.FlatAppearance.BorderSize = 0
        Me.btnClosed.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.btnClosed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClosed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.btnClosed.Name = "btnClosed"
        Me.btnClosed.UseVisualStyleBackColor = False
        '
        'txtSendContent
        '
        Me.txtSendContent.AcceptsTab = True
        resources.ApplyResources(Me.txtSendContent, "txtSendContent")
        Me.txtSendContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.txtSendContent.Name = "txtSendContent"
        Me.txtSendContent.TextBoxFont = Nothing
        '
        'lblPrompt
        '
        resources.ApplyResources(Me.lblPrompt, "lblPrompt")
        Me.lblPrompt.BackColor = System.Drawing.Color.White
        Me.lblPrompt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblPrompt.Name = "lblPrompt"
        '
        'lblContent
        '
        resources.ApplyResources(Me.lblContent, "lblContent")
        Me.lblContent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblContent.DetectUrls = False
        Me.lblContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.lblContent.Name = "lblContent"
        Me.lblContent.ReadOnly = True
        Me.lblContent.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        '
        'txtContent
        '
        resources.ApplyResources(Me.txtContent, "txtContent")
        Me.txtContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtContent.Name = "txtContent"
        '
        'cbNoHint
        '
        resources.ApplyResources(Me.cbNoHint, "cbNoHint")
        Me.cbNoHint.BackColor = System.Drawing.Color.White
        Me.cbNoHint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.cbNoHint.Name = "cbNoHint"
        Me.cbNoHint.UseVisualStyleBackColor = False
        '
        'frmCommonMsg
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.cbNoHint)
        Me.Controls.Add(Me.pnlReply)
        Me.Controls.Add(Me.pnlContent)
        Me.Controls.Add(Me.picIcon)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblTimeFrom)
        Me.Controls.Add(Me.pnlButtonMore)
        Me.Controls.Add(Me.pnlButton3)
        Me.Controls.Add(Me.pnlButton2)
        Me.Controls.Add(Me.pnlButton1)
        Me.Name = "frmCommonMsg"
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButton1.ResumeLayout(False)
        Me.pnlContent.ResumeLayout(False)
        Me.pnlButton2.ResumeLayout(False)
        Me.pnlButton3.ResumeLayout(False)
        Me.pnlButtonMore.ResumeLayout(False)
        Me.pnlReply.ResumeLayout(False)
        Me.pnlReply.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTimeFrom As quameVik.Components.tbLabel
    Friend WithEvents lblTitle As quameVik.Components.tbLabel
    Friend WithEvents btnClose As quameVik.Components.tbButton
    Friend WithEvents picIcon As quameVik.Components.tbPictureBox
    Friend WithEvents timCloseForm As System.Windows.Forms.Timer
    Friend WithEvents pnlButton1 As System.Windows.Forms.Panel
    Friend WithEvents btn1Action1 As quameVik.Components.tbButton
    Friend WithEvents pnlContent As System.Windows.Forms.Panel
    Friend WithEvents pnlButton2 As System.Windows.Forms.Panel
    Friend WithEvents btn2Action1 As quameVik.Components.tbButton
    Friend WithEvents btn2Action2 As quameVik.Components.tbButton
    Friend WithEvents pnlButton3 As System.Windows.Forms.Panel
    Friend WithEvents btn3Action3 As quameVik.Components.tbButton
    Friend WithEvents btn3Action2 As quameVik.Components.tbButton
    Friend WithEvents btn3Action1 As quameVik.Components.tbButton
    Friend WithEvents pnlButtonMore As System.Windows.Forms.Panel
    Friend WithEvents btnMoreAction2 As quameVik.Components.tbButton
    Friend WithEvents btnMoreAction1 As quameVik.Components.tbButton
    Friend WithEvents btnMoreActionMore As tbButtonSeparateMore
    Friend WithEvents pnlReply As System.Windows.Forms.Panel
    Friend WithEvents btnSend As quameVik.Components.tbButton
    Friend WithEvents btnClosed As quameVik.Components.tbButton
    Friend WithEvents txtSendContent As tbRichTextBoxMenu
    Friend WithEvents lblPrompt As System.Windows.Forms.Label
    Friend WithEvents lblContent As System.Windows.Forms.RichTextBox
    Friend WithEvents txtContent As System.Windows.Forms.TextBox
    Friend WithEvents cbNoHint As quameVik.Components.tbCheckBox
End Class
