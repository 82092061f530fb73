<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampListForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampListForm))
        Me.Label1 = New System.Windows.Forms.Label
        Me.lsbStamp = New System.Windows.Forms.ListBox
        Me.tspOrder = New System.Windows.Forms.ToolStrip
        Me.tspOrder_Last = New System.Windows.Forms.ToolStripButton
        Me.tspOrder_Back = New System.Windows.Forms.ToolStripButton
        Me.tspOrder_Front = New System.Windows.Forms.ToolStripButton
        Me.tspOrder_Top = New System.Windows.Forms.ToolStripButton
        Me.OrderSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteButton = New System.Windows.Forms.ToolStripButton
        Me.grbPosition = New System.Windows.Forms.GroupBox
        Me.AngleNumeric = New selroTia.UnitNumericUpDown
        Me.lblAngle = New System.Windows.Forms.Label
        Me.HeightNumeric = New selroTia.UnitNumericUpDown
        Me.lblHeight = New System.Windows.Forms.Label
        Me.WidthNumeric = New selroTia.UnitNumericUpDown
        Me.lblWidth = New System.Windows.Forms.Label
        Me.YcNumeric = New selroTia.UnitNumericUpDown
        Me.lblYc = New System.Windows.Forms.Label
        Me.XcNumeric = New selroTia.UnitNumericUpDown
        Me.lblXc = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.WidthPerNumeric = New selroTia.UnitNumericUpDown
        Me.HeightPerNumeric = New selroTia.UnitNumericUpDown
        Me.btnSizeReset = New System.Windows.Forms.Button
        Me.SubtitleLabel = New System.Windows.Forms.Label
        Me.tspOrder.SuspendLayout()
        Me.grbPosition.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.75!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(11, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "一覧"
        '
        'lsbStamp
        '
        Me.lsbStamp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsbStamp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lsbStamp.FormattingEnabled = True
        Me.lsbStamp.HorizontalScrollbar = True
        Me.lsbStamp.ItemHeight = 12
        Me.lsbStamp.Location = New System.Drawing.Point(11, 31)
        Me.lsbStamp.Name = "lsbStamp"
        Me.lsbStamp.ScrollAlwaysVisible = True
        Me.lsbStamp.Size = New System.Drawing.Size(229, 290)
        Me.lsbStamp.TabIndex = 1
        Me.lsbStamp.UseTabStops = False
        '
        'tspOrder
        '
        Me.tspOrder.AllowMerge = False
        Me.tspOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tspOrder.BackColor = System.Drawing.SystemColors.Control
        Me.tspOrder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tspOrder.CanOverflow = False
        Me.tspOrder.Dock = System.Windows.Forms.DockStyle.None
        Me.tspOrder.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tspOrder.ImageScalingSize = New System.Drawing.Size(16, 15)
        Me.tspOrder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tspOrder_Last, Me.tspOrder_Back, Me.tspOrder_Front, Me.tspOrder_Top, Me.OrderSeparator, Me.DeleteButton})
        Me.tspOrder.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.tspOrder.Location = New System.Drawing.Point(251, 31)
        Me.tspOrder.Name = "tspOrder"
        Me.tspOrder.Size = New System.Drawing.Size(24, 118)
        Me.tspOrder.TabIndex = 2
        '
        'tspOrder_Last
        '
        Me.tspOrder_Last.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tspOrder_Last.Image = CType(resources.GetObject("tspOrder_Last.Image"), System.Drawing.Image)
        Me.tspOrder_Last.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tspOrder_Last.Name = "tspOrder_Last"
        Me.tspOrder_Last.Size = New System.Drawing.Size(22, 19)
        Me.tspOrder_Last.Text = "最背面へ"
        '
        'tspOrder_Back
        '
        Me.tspOrder_Back.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tspOrder_Back.Image = CType(resources.GetObject("tspOrder_Back.Image"), System.Drawing.Image)
        Me.tspOrder_Back.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tspOrder_Back.Name = "tspOrder_Back"
        Me.tspOrder_Back.Size = New System.Drawing.Size(22, 19)
        Me.tspOrder_Back.Text = "背面へ"
        '
        'tspOrder_Front
        '
        Me.tspOrder_Front.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tspOrder_Front.Image = CType(resources.GetObject("tspOrder_Front.Image"), System.Drawing.Image)
        Me.tspOrder_Front.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tspOrder_Front.Name = "tspOrder_Front"
        Me.tspOrder_Front.Size = New System.Drawing.Size(22, 19)
        Me.tspOrder_Front.Text = "前面へ"
        '
        'tspOrder_Top
        '
        Me.tspOrder_Top.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tspOrder_Top.Image = CType(resources.GetObject("tspOrder_Top.Image"), System.Drawing.Image)
        Me.tspOrder_Top.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tspOrder_Top.Name = "tspOrder_Top"
        Me.tspOrder_Top.Size = New System.Drawing.Size(22, 19)
        Me.tspOrder_Top.Text = "最前面へ"
        '
        'OrderSeparator
        '
        Me.OrderSeparator.Name = "tspOrder_Strip1"
        Me.OrderSeparator.Size = New System.Drawing.Size(22, 6)
        '
        'DeleteButton
        '
        Me.DeleteButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DeleteButton.Image = CType(resources.GetObject("tspOrder_Del.Image"), System.Drawing.Image)
        Me.DeleteButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteButton.Name = "tspOrder_Del"
        Me.DeleteButton.Size = New System.Drawing.Size(22, 19)
        Me.DeleteButton.Text = "削除"
        '
        'grbPosition
        '
        Me.grbPosition.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbPosition.Controls.Add(Me.SubtitleLabel)
        Me.grbPosition.Controls.Add(Me.btnSizeReset)
        Me.grbPosition.Controls.Add(Me.HeightPerNumeric)
        Me.grbPosition.Controls.Add(Me.WidthPerNumeric)
        Me.grbPosition.Controls.Add(Me.AngleNumeric)
        Me.grbPosition.Controls.Add(Me.lblAngle)
        Me.grbPosition.Controls.Add(Me.HeightNumeric)
        Me.grbPosition.Controls.Add(Me.lblHeight)
        Me.grbPosition.Controls.Add(Me.WidthNumeric)
        Me.grbPosition.Controls.Add(Me.lblWidth)
        Me.grbPosition.Controls.Add(Me.YcNumeric)
        Me.grbPosition.Controls.Add(Me.lblYc)
        Me.grbPosition.Controls.Add(Me.XcNumeric)
        Me.grbPosition.Controls.Add(Me.lblXc)
        Me.grbPosition.Location = New System.Drawing.Point(309, 9)
        Me.grbPosition.Name = "grbPosition"
        Me.grbPosition.Size = New System.Drawing.Size(300, 170)
        Me.grbPosition.TabIndex = 3
        Me.grbPosition.TabStop = False
        '
        'AngleNumeric
        '
        Me.AngleNumeric.BackColor = System.Drawing.SystemColors.Window
        Me.AngleNumeric.ExtendRange = True
        Me.AngleNumeric.DecimalPlaces = 1
        Me.AngleNumeric.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AngleNumeric.Location = New System.Drawing.Point(70, 131)
        Me.AngleNumeric.MaximumValue = New Decimal(New Integer() {3599, 0, 0, 65536})
        Me.AngleNumeric.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.AngleNumeric.Name = "unudAngle"
        Me.AngleNumeric.Size = New System.Drawing.Size(78, 19)
        Me.AngleNumeric.TabIndex = 5
        Me.AngleNumeric.UnitText = "°"
        Me.AngleNumeric.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblAngle
        '
        Me.lblAngle.AutoSize = True
        Me.lblAngle.Location = New System.Drawing.Point(25, 135)
        Me.lblAngle.Name = "lblAngle"
        Me.lblAngle.Size = New System.Drawing.Size(29, 12)
        Me.lblAngle.TabIndex = 10
        Me.lblAngle.Text = "角度"
        '
        'HeightNumeric
        '
        Me.HeightNumeric.BackColor = System.Drawing.SystemColors.Window
        Me.HeightNumeric.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HeightNumeric.Location = New System.Drawing.Point(70, 106)
        Me.HeightNumeric.MaximumValue = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.HeightNumeric.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.HeightNumeric.Name = "unudHeight"
        Me.HeightNumeric.Size = New System.Drawing.Size(78, 19)
        Me.HeightNumeric.TabIndex = 5
        Me.HeightNumeric.UnitText = "px"
        Me.HeightNumeric.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblHeight
        '
        Me.lblHeight.AutoSize = True
        Me.lblHeight.Location = New System.Drawing.Point(25, 110)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(17, 12)
        Me.lblHeight.TabIndex = 7
        Me.lblHeight.Text = "高"
        '
        'WidthNumeric
        '
        Me.WidthNumeric.BackColor = System.Drawing.SystemColors.Window
        Me.WidthNumeric.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.WidthNumeric.Location = New System.Drawing.Point(70, 81)
        Me.WidthNumeric.MaximumValue = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.WidthNumeric.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.WidthNumeric.Name = "unudWidth"
        Me.WidthNumeric.Size = New System.Drawing.Size(78, 19)
        Me.WidthNumeric.TabIndex = 5
        Me.WidthNumeric.UnitText = "px"
        Me.WidthNumeric.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblWidth
        '
        Me.lblWidth.AutoSize = True
        Me.lblWidth.Location = New System.Drawing.Point(25, 85)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(17, 12)
        Me.lblWidth.TabIndex = 4
        Me.lblWidth.Text = "幅"
        '
        'YcNumeric
        '
        Me.YcNumeric.BackColor = System.Drawing.SystemColors.Window
        Me.YcNumeric.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.YcNumeric.Location = New System.Drawing.Point(70, 56)
        Me.YcNumeric.MaximumValue = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.YcNumeric.MinimumValue = New Decimal(New Integer() {65536, 0, 0, -2147483648})
        Me.YcNumeric.Name = "unudYc"
        Me.YcNumeric.Size = New System.Drawing.Size(78, 19)
        Me.YcNumeric.TabIndex = 5
        Me.YcNumeric.UnitText = "px"
        Me.YcNumeric.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblYc
        '
        Me.lblYc.AutoSize = True
        Me.lblYc.Location = New System.Drawing.Point(25, 60)
        Me.lblYc.Name = "lblYc"
        Me.lblYc.Size = New System.Drawing.Size(29, 12)
        Me.lblYc.TabIndex = 2
        Me.lblYc.Text = "上中"
        '
        'XcNumeric
        '
        Me.XcNumeric.BackColor = System.Drawing.SystemColors.Window
        Me.XcNumeric.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.XcNumeric.Location = New System.Drawing.Point(70, 31)
        Me.XcNumeric.MaximumValue = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.XcNumeric.MinimumValue = New Decimal(New Integer() {65536, 0, 0, -2147483648})
        Me.XcNumeric.Name = "unudXc"
        Me.XcNumeric.Size = New System.Drawing.Size(78, 19)
        Me.XcNumeric.TabIndex = 5
        Me.XcNumeric.UnitText = "px"
        Me.XcNumeric.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblXc
        '
        Me.lblXc.AutoSize = True
        Me.lblXc.Location = New System.Drawing.Point(25, 35)
        Me.lblXc.Name = "lblXc"
        Me.lblXc.Size = New System.Drawing.Size(29, 12)
        Me.lblXc.TabIndex = 0
        Me.lblXc.Text = "左中"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(528, 301)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(81, 26)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'WidthPerNumeric
        '
        Me.WidthPerNumeric.BackColor = System.Drawing.SystemColors.Window
        Me.WidthPerNumeric.DecimalPlaces = 1
        Me.WidthPerNumeric.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.WidthPerNumeric.Location = New System.Drawing.Point(154, 81)
        Me.WidthPerNumeric.MaximumValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.WidthPerNumeric.MinimumValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.WidthPerNumeric.Name = "unudWidthPer"
        Me.WidthPerNumeric.Size = New System.Drawing.Size(68, 19)
        Me.WidthPerNumeric.TabIndex = 11
        Me.WidthPerNumeric.UnitText = "%"
        Me.WidthPerNumeric.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'HeightPerNumeric
        '
        Me.HeightPerNumeric.BackColor = System.Drawing.SystemColors.Window
        Me.HeightPerNumeric.DecimalPlaces = 1
        Me.HeightPerNumeric.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HeightPerNumeric.Location = New System.Drawing.Point(154, 106)
        Me.HeightPerNumeric.MaximumValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.HeightPerNumeric.MinimumValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HeightPerNumeric.Name = "unudHeightPer"
        Me.HeightPerNumeric.Size = New System.Drawing.Size(68, 19)
        Me.HeightPerNumeric.TabIndex = 11
        Me.HeightPerNumeric.UnitText = "%"
        Me.HeightPerNumeric.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'btnSizeReset
        '
        Me.btnSizeReset.Location = New System.Drawing.Point(228, 93)
        Me.btnSizeReset.Name = "btnSizeReset"
        Me.btnSizeReset.Size = New System.Drawing.Size(58, 20)
        Me.btnSizeReset.TabIndex = 12
        Me.btnSizeReset.Text = "リセット"
        Me.btnSizeReset.UseVisualStyleBackColor = True
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.AutoSize = True
        Me.SubtitleLabel.Font = New System.Drawing.Font("MS UI Gothic", 12.75!)
        Me.SubtitleLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.SubtitleLabel.Location = New System.Drawing.Point(6, 0)
        Me.SubtitleLabel.Name = "Label2"
        Me.SubtitleLabel.Size = New System.Drawing.Size(93, 17)
        Me.SubtitleLabel.TabIndex = 13
        Me.SubtitleLabel.Text = "位置とサイズ"
        '
        'StampListForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(621, 339)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grbPosition)
        Me.Controls.Add(Me.tspOrder)
        Me.Controls.Add(Me.lsbStamp)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MinimumSize = New System.Drawing.Size(530, 260)
        Me.Name = "f_StampList"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "スタンプ一覧"
        Me.tspOrder.ResumeLayout(False)
        Me.tspOrder.PerformLayout()
        Me.grbPosition.ResumeLayout(False)
        Me.grbPosition.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents tspOrder As System.Windows.Forms.ToolStrip
    Private WithEvents tspOrder_Top As System.Windows.Forms.ToolStripButton
    Private WithEvents tspOrder_Front As System.Windows.Forms.ToolStripButton
    Private WithEvents tspOrder_Back As System.Windows.Forms.ToolStripButton
    Private WithEvents tspOrder_Last As System.Windows.Forms.ToolStripButton
    Private WithEvents lsbStamp As System.Windows.Forms.ListBox
    Friend WithEvents OrderSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteButton As System.Windows.Forms.ToolStripButton
    Private WithEvents grbPosition As System.Windows.Forms.GroupBox
    Private WithEvents lblAngle As System.Windows.Forms.Label
    Private WithEvents lblHeight As System.Windows.Forms.Label
    Private WithEvents lblWidth As System.Windows.Forms.Label
    Private WithEvents lblYc As System.Windows.Forms.Label
    Private WithEvents lblXc As System.Windows.Forms.Label
    Private WithEvents btnClose As System.Windows.Forms.Button
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents XcNumeric As selroTia.UnitNumericUpDown
    Friend WithEvents YcNumeric As selroTia.UnitNumericUpDown
    Friend WithEvents WidthNumeric As selroTia.UnitNumericUpDown
    Friend WithEvents HeightNumeric As selroTia.UnitNumericUpDown
    Friend WithEvents AngleNumeric As selroTia.UnitNumericUpDown
    Friend WithEvents btnSizeReset As System.Windows.Forms.Button
    Friend WithEvents HeightPerNumeric As selroTia.UnitNumericUpDown
    Friend WithEvents WidthPerNumeric As selroTia.UnitNumericUpDown
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
End Class
