<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampImageForm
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"□"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Empty, New System.Drawing.Font("MS UI Gothic", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte)))
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"○"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Empty, New System.Drawing.Font("MS UI Gothic", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte)))
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampImageForm))
        Me.ShapeGroupBox = New System.Windows.Forms.GroupBox()
        Me.TypeListView = New System.Windows.Forms.ListView()
        Me.ShapeLabel = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.FormatGroupBox = New System.Windows.Forms.GroupBox()
        Me.ImageLabel = New System.Windows.Forms.Label()
        Me.PenTransparencyPer2Label = New System.Windows.Forms.Label()
        Me.PenTransparencyPer1Label = New System.Windows.Forms.Label()
        Me.cboPen_Weight = New System.Windows.Forms.ComboBox()
        Me.trbPenTransparencyPer = New System.Windows.Forms.TrackBar()
        Me.btnPen_Color = New System.Windows.Forms.Button()
        Me.chkPen = New System.Windows.Forms.CheckBox()
        Me.BrushTransparencyPer2Label = New System.Windows.Forms.Label()
        Me.BrushTransparencyPer1Label = New System.Windows.Forms.Label()
        Me.trbBrushTransparencyPer = New System.Windows.Forms.TrackBar()
        Me.FormatLabel = New System.Windows.Forms.Label()
        Me.TypeToolStrip = New System.Windows.Forms.ToolStrip()
        Me.RectangleTypeButton = New System.Windows.Forms.ToolStripButton()
        Me.EllipseTypeButton = New System.Windows.Forms.ToolStripButton()
        Me.ShapeGroupBox.SuspendLayout()
        Me.FormatGroupBox.SuspendLayout()
        CType(Me.trbPenTransparencyPer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbBrushTransparencyPer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TypeToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ShapeGroupBox
        '
        Me.ShapeGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ShapeGroupBox.Controls.Add(Me.TypeToolStrip)
        Me.ShapeGroupBox.Controls.Add(Me.TypeListView)
        Me.ShapeGroupBox.Controls.Add(Me.ShapeLabel)
        Me.ShapeGroupBox.Location = New System.Drawing.Point(14, 25)
        Me.ShapeGroupBox.Name = "GroupBox1"
        Me.ShapeGroupBox.Size = New System.Drawing.Size(458, 150)
        Me.ShapeGroupBox.TabIndex = 0
        Me.ShapeGroupBox.TabStop = False
        '
        'TypeListView
        '
        Me.TypeListView.Font = New System.Drawing.Font("MS UI Gothic", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ListViewItem2.StateImageIndex = 0
        Me.TypeListView.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2})
        Me.TypeListView.Location = New System.Drawing.Point(20, 81)
        Me.TypeListView.Name = "lstType"
        Me.TypeListView.Size = New System.Drawing.Size(423, 52)
        Me.TypeListView.TabIndex = 1
        Me.TypeListView.UseCompatibleStateImageBehavior = False
        '
        'ShapeLabel
        '
        Me.ShapeLabel.AutoSize = True
        Me.ShapeLabel.Font = New System.Drawing.Font("MS UI Gothic", 12.75!)
        Me.ShapeLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.ShapeLabel.Location = New System.Drawing.Point(6, 0)
        Me.ShapeLabel.Name = "Label1"
        Me.ShapeLabel.Size = New System.Drawing.Size(42, 17)
        Me.ShapeLabel.TabIndex = 0
        Me.ShapeLabel.Text = "形状"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(392, 317)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 34)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(302, 317)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(84, 36)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "更新"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'FormatGroupBox
        '
        Me.FormatGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormatGroupBox.Controls.Add(Me.ImageLabel)
        Me.FormatGroupBox.Controls.Add(Me.PenTransparencyPer2Label)
        Me.FormatGroupBox.Controls.Add(Me.PenTransparencyPer1Label)
        Me.FormatGroupBox.Controls.Add(Me.cboPen_Weight)
        Me.FormatGroupBox.Controls.Add(Me.trbPenTransparencyPer)
        Me.FormatGroupBox.Controls.Add(Me.btnPen_Color)
        Me.FormatGroupBox.Controls.Add(Me.chkPen)
        Me.FormatGroupBox.Controls.Add(Me.BrushTransparencyPer2Label)
        Me.FormatGroupBox.Controls.Add(Me.BrushTransparencyPer1Label)
        Me.FormatGroupBox.Controls.Add(Me.trbBrushTransparencyPer)
        Me.FormatGroupBox.Controls.Add(Me.FormatLabel)
        Me.FormatGroupBox.Location = New System.Drawing.Point(14, 194)
        Me.FormatGroupBox.Name = "GroupBox2"
        Me.FormatGroupBox.Size = New System.Drawing.Size(458, 108)
        Me.FormatGroupBox.TabIndex = 0
        Me.FormatGroupBox.TabStop = False
        '
        'ImageLabel
        '
        Me.ImageLabel.AutoSize = True
        Me.ImageLabel.Location = New System.Drawing.Point(26, 36)
        Me.ImageLabel.Name = "Label3"
        Me.ImageLabel.Size = New System.Drawing.Size(29, 12)
        Me.ImageLabel.TabIndex = 30
        Me.ImageLabel.Text = "画像"
        '
        'PenTransparencyPer2Label
        '
        Me.PenTransparencyPer2Label.AutoSize = True
        Me.PenTransparencyPer2Label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PenTransparencyPer2Label.Location = New System.Drawing.Point(367, 65)
        Me.PenTransparencyPer2Label.Name = "lblPenTransparencyPer2"
        Me.PenTransparencyPer2Label.Size = New System.Drawing.Size(25, 12)
        Me.PenTransparencyPer2Label.TabIndex = 29
        Me.PenTransparencyPer2Label.Text = "(0%)"
        '
        'PenTransparencyPer1Label
        '
        Me.PenTransparencyPer1Label.AutoSize = True
        Me.PenTransparencyPer1Label.Location = New System.Drawing.Point(178, 66)
        Me.PenTransparencyPer1Label.Name = "lblPenTransparencyPer1"
        Me.PenTransparencyPer1Label.Size = New System.Drawing.Size(41, 12)
        Me.PenTransparencyPer1Label.TabIndex = 28
        Me.PenTransparencyPer1Label.Text = "透明度"
        '
        'cboPen_Weight
        '
        Me.cboPen_Weight.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboPen_Weight.FormattingEnabled = True
        Me.cboPen_Weight.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboPen_Weight.Location = New System.Drawing.Point(84, 62)
        Me.cboPen_Weight.Name = "cboPen_Weight"
        Me.cboPen_Weight.Size = New System.Drawing.Size(60, 20)
        Me.cboPen_Weight.TabIndex = 27
        '
        'trbPenTransparencyPer
        '
        Me.trbPenTransparencyPer.Location = New System.Drawing.Point(222, 62)
        Me.trbPenTransparencyPer.Maximum = 100
        Me.trbPenTransparencyPer.Name = "trbPenTransparencyPer"
        Me.trbPenTransparencyPer.Size = New System.Drawing.Size(139, 45)
        Me.trbPenTransparencyPer.TabIndex = 26
        Me.trbPenTransparencyPer.TickFrequency = 16
        '
        'btnPen_Color
        '
        Me.btnPen_Color.BackColor = System.Drawing.Color.Black
        Me.btnPen_Color.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPen_Color.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnPen_Color.Image = CType(resources.GetObject("btnPen_Color.Image"), System.Drawing.Image)
        Me.btnPen_Color.Location = New System.Drawing.Point(150, 62)
        Me.btnPen_Color.Name = "btnPen_Color"
        Me.btnPen_Color.Size = New System.Drawing.Size(22, 22)
        Me.btnPen_Color.TabIndex = 22
        Me.btnPen_Color.UseVisualStyleBackColor = False
        '
        'chkPen
        '
        Me.chkPen.FlatAppearance.BorderSize = 0
        Me.chkPen.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.chkPen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.chkPen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.chkPen.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkPen.Location = New System.Drawing.Point(23, 62)
        Me.chkPen.Name = "chkPen"
        Me.chkPen.Size = New System.Drawing.Size(69, 22)
        Me.chkPen.TabIndex = 21
        Me.chkPen.Text = "縁取り"
        Me.chkPen.UseVisualStyleBackColor = True
        '
        'BrushTransparencyPer2Label
        '
        Me.BrushTransparencyPer2Label.AutoSize = True
        Me.BrushTransparencyPer2Label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BrushTransparencyPer2Label.Location = New System.Drawing.Point(367, 37)
        Me.BrushTransparencyPer2Label.Name = "lblBrushTransparencyPer2"
        Me.BrushTransparencyPer2Label.Size = New System.Drawing.Size(25, 12)
        Me.BrushTransparencyPer2Label.TabIndex = 24
        Me.BrushTransparencyPer2Label.Text = "(0%)"
        '
        'BrushTransparencyPer1Label
        '
        Me.BrushTransparencyPer1Label.AutoSize = True
        Me.BrushTransparencyPer1Label.Location = New System.Drawing.Point(178, 37)
        Me.BrushTransparencyPer1Label.Name = "lblBrushTransparencyPer1"
        Me.BrushTransparencyPer1Label.Size = New System.Drawing.Size(41, 12)
        Me.BrushTransparencyPer1Label.TabIndex = 25
        Me.BrushTransparencyPer1Label.Text = "透明度"
        '
        'trbBrushTransparencyPer
        '
        Me.trbBrushTransparencyPer.Location = New System.Drawing.Point(222, 33)
        Me.trbBrushTransparencyPer.Maximum = 100
        Me.trbBrushTransparencyPer.Name = "trbBrushTransparencyPer"
        Me.trbBrushTransparencyPer.Size = New System.Drawing.Size(139, 45)
        Me.trbBrushTransparencyPer.TabIndex = 23
        Me.trbBrushTransparencyPer.TickFrequency = 16
        '
        'FormatLabel
        '
        Me.FormatLabel.AutoSize = True
        Me.FormatLabel.Font = New System.Drawing.Font("MS UI Gothic", 12.75!)
        Me.FormatLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.FormatLabel.Location = New System.Drawing.Point(6, 0)
        Me.FormatLabel.Name = "Label2"
        Me.FormatLabel.Size = New System.Drawing.Size(42, 17)
        Me.FormatLabel.TabIndex = 0
        Me.FormatLabel.Text = "書式"
        '
        'TypeToolStrip
        '
        Me.TypeToolStrip.CanOverflow = False
        Me.TypeToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.TypeToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TypeToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RectangleTypeButton, Me.EllipseTypeButton})
        Me.TypeToolStrip.Location = New System.Drawing.Point(20, 31)
        Me.TypeToolStrip.Name = "tlsType"
        Me.TypeToolStrip.ShowItemToolTips = False
        Me.TypeToolStrip.Size = New System.Drawing.Size(94, 41)
        Me.TypeToolStrip.TabIndex = 10
        Me.TypeToolStrip.Text = "ToolStrip1"
        '
        'RectangleTypeButton
        '
        Me.RectangleTypeButton.Image = CType(resources.GetObject("tlsType_Rectangle.Image"), System.Drawing.Image)
        Me.RectangleTypeButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RectangleTypeButton.Name = "tlsType_Rectangle"
        Me.RectangleTypeButton.Size = New System.Drawing.Size(36, 38)
        Me.RectangleTypeButton.Text = "四角"
        Me.RectangleTypeButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'EllipseTypeButton
        '
        Me.EllipseTypeButton.Image = CType(resources.GetObject("tlsType_Ellipse.Image"), System.Drawing.Image)
        Me.EllipseTypeButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EllipseTypeButton.Name = "tlsType_Ellipse"
        Me.EllipseTypeButton.Size = New System.Drawing.Size(24, 38)
        Me.EllipseTypeButton.Text = "円"
        Me.EllipseTypeButton.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.EllipseTypeButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StampImageForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 363)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.FormatGroupBox)
        Me.Controls.Add(Me.ShapeGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = "f_StampImage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "f_StampImage"
        Me.ShapeGroupBox.ResumeLayout(False)
        Me.ShapeGroupBox.PerformLayout()
        Me.FormatGroupBox.ResumeLayout(False)
        Me.FormatGroupBox.PerformLayout()
        CType(Me.trbPenTransparencyPer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbBrushTransparencyPer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TypeToolStrip.ResumeLayout(False)
        Me.TypeToolStrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ShapeGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ShapeLabel As System.Windows.Forms.Label
    Private WithEvents btnCancel As System.Windows.Forms.Button
    Private WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents FormatGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FormatLabel As System.Windows.Forms.Label
    Private WithEvents trbPenTransparencyPer As System.Windows.Forms.TrackBar
    Private WithEvents btnPen_Color As System.Windows.Forms.Button
    Private WithEvents chkPen As System.Windows.Forms.CheckBox
    Friend WithEvents BrushTransparencyPer2Label As System.Windows.Forms.Label
    Friend WithEvents BrushTransparencyPer1Label As System.Windows.Forms.Label
    Private WithEvents trbBrushTransparencyPer As System.Windows.Forms.TrackBar
    Private WithEvents cboPen_Weight As System.Windows.Forms.ComboBox
    Friend WithEvents PenTransparencyPer1Label As System.Windows.Forms.Label
    Friend WithEvents ImageLabel As System.Windows.Forms.Label
    Friend WithEvents PenTransparencyPer2Label As System.Windows.Forms.Label
    Friend WithEvents TypeListView As System.Windows.Forms.ListView
    Friend WithEvents TypeToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents RectangleTypeButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EllipseTypeButton As System.Windows.Forms.ToolStripButton
End Class
