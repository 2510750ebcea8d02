<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucNearbyBottom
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucNearbyBottom))
        Me.picScan = New System.Windows.Forms.PictureBox()
        Me.lblSearching = New System.Windows.Forms.Label()
        Me.lblSearchGuide = New System.Windows.Forms.LinkLabel()
        DirectCast(Me.picScan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picScan
        '
        Me.picScan.BackColor = System.Drawing.Color.Transparent
        Me.picScan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picScan.Image = Global.AirClient.My.Resources.Resources.scan_ios_64
        Me.picScan.Location = New System.Drawing.Point(72, 0)
        Me.picScan.Name = "picScan"
        Me.picScan.Size = New System.Drawing.Size(128, 128)
        Me.picScan.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picScan.TabIndex = 13
        Me.picScan.TabStop = False
        '
        'lblSearching
        '
        Me.lblSearching.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSearching.BackColor = System.Drawing.Color.Transparent
        Me.lblSearching.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.0!)
        Me.lblSearching.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblSearching.Location = New System.Drawing.Point(3, 129)
        Me.lblSearching.Name = "lblSearching"
        Me.lblSearching.Size = New System.Drawing.Size(314, 17)
        Me.lblSearching.TabIndex = 14
        Me.lblSearching.Text = "Click ""ag_Searching"" to search for devices which are in the same WiFi"
        Me.lblSearching.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSearchGuide
        '
        Me.lblSearchGuide.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSearchGuide.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchGuide.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.0!)
        Me.lblSearchGuide.Location = New System.Drawing.Point(9, 155)
        Me.lblSearchGuide.Name = "lblSearchGuide"
        Me.lblSearchGuide.Size = New System.Drawing.Size(302, 18)
        Me.lblSearchGuide.TabIndex = 16
        Me.lblSearchGuide.TabStop = True
        Me.lblSearchGuide.Text = "ag_search_guide"
        Me.lblSearchGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ucNearbyBottom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lblSearchGuide)
        Me.Controls.Add(Me.lblSearching)
        Me.Controls.Add(Me.picScan)
        Me.Name = "ucNearbyBottom"
        Me.Size = New System.Drawing.Size(320, 180)
        CType(Me.picScan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picScan As PictureBox
    Friend WithEvents lblSearching As Label
    Friend WithEvents lblSearchGuide As LinkLabel
End Class
