<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucDialPad
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.btn1 = New quameVik.Components.tbButton()
        Me.btnSharp = New quameVik.Components.tbButton()
        Me.btn0 = New quameVik.Components.tbButton()
        Me.btnStar = New quameVik.Components.tbButton()
        Me.btn9 = New quameVik.Components.tbButton()
        Me.btn8 = New quameVik.Components.tbButton()
        Me.btn7 = New quameVik.Components.tbButton()
        Me.btn6 = New quameVik.Components.tbButton()
        Me.btn5 = New quameVik.Components.tbButton()
        Me.btn4 = New quameVik.Components.tbButton()
        Me.btn3 = New quameVik.Components.tbButton()
        Me.btn2 = New quameVik.Components.tbButton()
        Me.btnCall = New quameVik.Components.tbButton()
        Me.tmrDisable = New System.Windows.Forms.Timer(Me.components)
        Me.tlpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.AllowDrop = True
        Me.tlpMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpMain.BackColor = System.Drawing.Color.Transparent
        Me.tlpMain.ColumnCount = 3
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpMain.Controls.Add(Me.btn1, 0, 0)
        Me.tlpMain.Controls.Add(Me.btnSharp, 2, 3)
        Me.tlpMain.Controls.Add(Me.btn0, 1, 3)
        Me.tlpMain.Controls.Add(Me.btnStar, 0, 3)
        Me.tlpMain.Controls.Add(Me.btn9, 2, 2)
        Me.tlpMain.Controls.Add(Me.btn8, 1, 2)
        Me.tlpMain.Controls.Add(Me.btn7, 0, 2)
        Me.tlpMain.Controls.Add(Me.btn6, 2, 1)
        Me.tlpMain.Controls.Add(Me.btn5, 1, 1)
        Me.tlpMain.Controls.Add(Me.btn4, 0, 1)
        Me.tlpMain.Controls.Add(Me.btn3, 2, 0)
        Me.tlpMain.Controls.Add(Me.btn2, 1, 0)
        Me.tlpMain.Controls.Add(Me.btnCall, 1, 4)
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.Padding = New System.Windows.Forms.Padding(5, 5, 5, 40)
        Me.tlpMain.RowCount = 5
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMain.Size = New System.Drawing.Size(286, 310)
        Me.tlpMain.TabIndex = 0
        '
        'btn1
        '
        Me.btn1.BackColor = System.Drawing.Color.Transparent
        Me.btn1.BorderColor = System.Drawing.Color.LightGray
        Me.btn1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.btn1.BorderThickness = 1
        Me.btn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn1.DrawBorder = True
        Me.btn1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn1.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.btn1.ForeColor = System.Drawing.Color.Black
        Me.btn1.ImageFixedSize = True
        Me.btn1.ImageHoverVisible = False
        Me.btn1.ImageNormalVisible = False
        Me.btn1.ImagePressedVisible = False
        Me.btn1.Location = New System.Drawing.Point(8, 8)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(80, 50)
        Me.btn1.TabIndex = 0
        Me.btn1.Text = "1"
        '
        'btnSharp
        '
        Me.btnSharp.BackColor = System.Drawing.Color.Transparent
        Me.btnSharp.BorderColor = System.Drawing.Color.LightGray
        Me.btnSharp.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.btnSharp.BorderThickness = 1
        Me.btnSharp.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSharp.DrawBorder = True
        Me.btnSharp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSharp.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.btnSharp.ForeColor = System.Drawing.Color.Gray
        Me.btnSharp.ImageFixedSize = True
        Me.btnSharp.ImageHoverVisible = False
        Me.btnSharp.ImageNormalVisible = False
        Me.btnSharp.ImagePressedVisible = False
        Me.btnSharp.Location = New System.Drawing.Point(192, 233)
        Me.btnSharp.Name = "btnSharp"
        Me.btnSharp.Size = New System.Drawing.Size(86, 69)
        Me.btnSharp.TabIndex = 11
        Me.btnSharp.Text = "#"
        '
        'btn0
        '
        Me.btn0.BackColor = System.Drawing.Color.Transparent
        Me.btn0.BorderColor = System.Drawing.Color.LightGray
        Me.btn0.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.btn0.BorderThickness = 1
        Me.btn0.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn0.DrawBorder = True
        Me.btn0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn0.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.btn0.ForeColor = System.Drawing.Color.Gray
        Me.btn0.ImageFixedSize = True
        Me.btn0.ImageHoverVisible = False
        Me.btn0.ImageNormalVisible = False
        Me.btn0.ImagePressedVisible = False
        Me.btn0.Location = New System.Drawing.Point(99, 233)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(86, 69)
        Me.btn0.TabIndex = 10
        Me.btn0.Text = "0"
        '
        'btnStar
        '
        Me.btnStar.BackColor = System.Drawing.Color.Transparent
        Me.btnStar.BorderColor = System.Drawing.Color.LightGray
        Me.btnStar.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.btnStar.BorderThickness = 1
        Me.btnStar.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnStar.DrawBorder = True
        Me.btnStar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnStar.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.btnStar.ForeColor = System.Drawing.Color.Gray
        Me.btnStar.ImageFixedSize = True
        Me.btnStar.ImageHoverVisible = False
        Me.btnStar.ImageNormalVisible = False
        Me.btnStar.ImagePressedVisible = False
        Me.btnStar.Location = New System.Drawing.Point(8, 233)
        Me.btnStar.Name = "btnStar"
        Me.btnStar.Size = New System.Drawing.Size(85, 69)
        Me.btnStar.TabIndex = 9
        Me.btnStar.Text = "*"
        '
        'btn9
        '
        Me.btn9.BackColor = System.Drawing.Color.Transparent
        Me.btn9.BorderColor = System.Drawing.Color.LightGray
        Me.btn9.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.btn9.BorderThickness = 1
        Me.btn9.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn9.DrawBorder = True
        Me.btn9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn9.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.btn9.ForeColor = System.Drawing.Color.Black
        Me.btn9.ImageFixedSize = True
        Me.btn9.ImageHoverVisible = False
        Me.btn9.ImageNormalVisible = False
        Me.btn9.ImagePressedVisible = False
        Me.btn9.Location = New System.Drawing.Point(192, 156)
        Me.btn9.Name = "btn9"
        Me.btn9.Size = New System.Drawing.Size(86, 69)
        Me.btn9.TabIndex = 8
        Me.btn9.Text = "9"
        '
        'btn8
        '
        Me.btn8.BackColor = System.Drawing.Color.Transparent
        Me.btn8.BorderColor = System.Drawing.Color.LightGray
        Me.btn8.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.btn8.BorderThickness = 1
        Me.btn8.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn8.DrawBorder = True
        Me.btn8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn8.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.btn8.ForeColor = System.Drawing.Color.Black
        Me.btn8.ImageFixedSize = True
        Me.btn8.ImageHoverVisible = False
        Me.btn8.ImageNormalVisible = False
        Me.btn8.ImagePressedVisible = False
        Me.btn8.Location = New System.Drawing.Point(99, 156)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(86, 69)
        Me.btn8.TabIndex = 7
        Me.btn8.Text = "8"
        '
        'btn7
        '
        Me.btn7.BackColor = System.Drawing.Color.Transparent
        Me.btn7.BorderColor = System.Drawing.Color.LightGray
        Me.btn7.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.btn7.BorderThickness = 1
        Me.btn7.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn7.DrawBorder = True
        Me.btn7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn7.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.btn7.ForeColor = System.Drawing.Color.Black
        Me.btn7.ImageFixedSize = True
        Me.btn7.ImageHoverVisible = False
        Me.btn7.ImageNormalVisible = False
        Me.btn7.ImagePressedVisible = False
        Me.btn7.Location = New System.Drawing.Point(8, 156)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(85, 69)
        Me.btn7.TabIndex = 6
        Me.btn7.Text = "7"
        '
        'btn6
        '
        Me.btn6.BackColor = System.Drawing.Color.Transparent
        Me.btn6.BorderColor = System.Drawing.Color.LightGray
        Me.btn6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.btn6.BorderThickness = 1
        Me.btn6.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn6.DrawBorder = True
        Me.btn6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn6.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.btn6.ForeColor = System.Drawing.Color.Black
        Me.btn6.ImageFixedSize = True
        Me.btn6.ImageHoverVisible = False
        Me.btn6.ImageNormalVisible = False
        Me.btn6.ImagePressedVisible = False
        Me.btn6.Location = New System.Drawing.Point(192, 82)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(86, 69)
        Me.btn6.TabIndex = 5
        Me.btn6.Text = "6"
        '
        'btn5
        '
        Me.btn5.BackColor = System.Drawing.Color.Transparent
        Me.btn5.BorderColor = System.Drawing.Color.LightGray
        Me.btn5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.btn5.BorderThickness = 1
        Me.btn5.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn5.DrawBorder = True
        Me.btn5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn5.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.btn5.ForeColor = System.Drawing.Color.Black
        Me.btn5.ImageFixedSize = True
        Me.btn5.ImageHoverVisible = False
        Me.btn5.ImageNormalVisible = False
        Me.btn5.ImagePressedVisible = False
        Me.btn5.Location = New System.Drawing.Point(99, 82)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(86, 69)
        Me.btn5.TabIndex = 4
        Me.btn5.Text = "5"
        '
        'btn4
        '
        Me.btn4.BackColor = System.Drawing.Color.Transparent
        Me.btn4.BorderColor = System.Drawing.Color.LightGray
        Me.btn4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.btn4.BorderThickness = 1
        Me.btn4.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn4.DrawBorder = True
        Me.btn4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn4.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.btn4.ForeColor = System.Drawing.Color.Black
        Me.btn4.ImageFixedSize = True
        Me.btn4.ImageHoverVisible = False
        Me.btn4.ImageNormalVisible = False
        Me.btn4.ImagePressedVisible = False
        Me.btn4.Location = New System.Drawing.Point(8, 82)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(85, 69)
        Me.btn4.TabIndex = 3
        Me.btn4.Text = "4"
        '
        'btn3
        '
        Me.btn3.BackColor = System.Drawing.Color.Transparent
        Me.btn3.BorderColor = System.Drawing.Color.LightGray
        Me.btn3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.btn3.BorderThickness = 1
        Me.btn3.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn3.DrawBorder = True
        Me.btn3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn3.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.btn3.ForeColor = System.Drawing.Color.Black
        Me.btn3.ImageFixedSize = True
        Me.btn3.ImageHoverVisible = False
        Me.btn3.ImageNormalVisible = False
        Me.btn3.ImagePressedVisible = False
        Me.btn3.Location = New System.Drawing.Point(192, 8)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(86, 50)
        Me.btn3.TabIndex = 2
        Me.btn3.Text = "3"
        '
        'btn2
        '
        Me.btn2.BackColor = System.Drawing.Color.Transparent
        Me.btn2.BorderColor = System.Drawing.Color.LightGray
        Me.btn2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.btn2.BorderThickness = 1
        Me.btn2.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn2.DrawBorder = True
        Me.btn2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn2.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.btn2.ForeColor = System.Drawing.Color.Black
        Me.btn2.ImageFixedSize = True
        Me.btn2.ImageHoverVisible = False
        Me.btn2.ImageNormalVisible = False
        Me.btn2.ImagePressedVisible = False
        Me.btn2.Location = New System.Drawing.Point(99, 8)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(86, 50)
        Me.btn2.TabIndex = 1
        Me.btn2.Text = "2"
        '
        'btnCall
        '
        Me.btnCall.BackColor = System.Drawing.Color.Transparent
        Me.btnCall.BorderColor = System.Drawing.Color.LightGray
        Me.btnCall.BorderStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.btnCall.BorderThickness = 1
        Me.btnCall.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCall.DrawBorder = True
        Me.btnCall.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.btnCall.ForeColor = System.Drawing.Color.Gray
        Me.btnCall.ImageFixedSize = True
        Me.btnCall.ImageHoverVisible = False
        Me.btnCall.ImageNormalVisible = False
        Me.btnCall.ImagePressedVisible = False
        Me.btnCall.Name = "btnCall"
        Me.btnCall.Text = "Call"
        Me.tlpMain.SetRowSpan(Me.btnCall, 2)
        Me.btnCall.Size = New System.Drawing.Size(86, 138)
        Me.btnCall.TabIndex = 9
        '
        'tmrDisable
        '
        '
        'ucDialPad
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "ucDialPad"
        Me.Size = New System.Drawing.Size(287, 312)
        Me.tlpMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btn1 As quameVik.Components.tbButton
    Friend WithEvents btnSharp As quameVik.Components.tbButton
    Friend WithEvents btn0 As quameVik.Components.tbButton
    Friend WithEvents btnStar As quameVik.Components.tbButton
    Friend WithEvents btn9 As quameVik.Components.tbButton
    Friend WithEvents btn8 As quameVik.Components.tbButton
    Friend WithEvents btn7 As quameVik.Components.tbButton
    Friend WithEvents btn6 As quameVik.Components.tbButton
    Friend WithEvents btn5 As quameVik.Components.tbButton
    Friend WithEvents btn4 As quameVik.Components.tbButton
    Friend WithEvents btn3 As quameVik.Components.tbButton
    Friend WithEvents btn2 As quameVik.Components.tbButton
    Friend WithEvents btnCall As quameVik.Components.tbButton
    Friend WithEvents tmrDisable As System.Windows.Forms.Timer

End Class
