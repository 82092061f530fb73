<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampTextDialog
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampTextDialog))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.DummyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AlignImages = New System.Windows.Forms.ImageList(Me.components)
        Me.DefaultFormatMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SetDefaultMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultMenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetDefaultMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipProvider = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnKitei = New System.Windows.Forms.Button()
        Me.cboPen_Weight = New System.Windows.Forms.ComboBox()
        Me.btnPen_Color = New System.Windows.Forms.Button()
        Me.rdoAlignLeft_VAlignTop = New System.Windows.Forms.RadioButton()
        Me.rdoAlignCenter_VAlignMiddle = New System.Windows.Forms.RadioButton()
        Me.rdoAlignRight_VAlignBottom = New System.Windows.Forms.RadioButton()
        Me.btnBrush_Color = New System.Windows.Forms.Button()
        Me.chkBrush = New System.Windows.Forms.CheckBox()
        Me.cboFont_Size = New System.Windows.Forms.ComboBox()
        Me.chkPen = New System.Windows.Forms.CheckBox()
        Me.chkFont_V = New System.Windows.Forms.CheckBox()
        Me.useFont_Name = New selroTia.FontListControl()
        Me.lblFontSizeTips = New System.Windows.Forms.Label()
        Me.trbPenTransparencyPer = New System.Windows.Forms.TrackBar()
        Me.PenTransparencyValue = New System.Windows.Forms.Label()
        Me.PenTransparencyLabel = New System.Windows.Forms.Label()
        Me.BrushTransparencyValue = New System.Windows.Forms.Label()
        Me.BrushTransparencyLabel = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.trbBrushTransparencyPer = New System.Windows.Forms.TrackBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.SizeResetButton = New System.Windows.Forms.Button()
        Me.U_ColorList1 = New selroTia.ColorListControl()
        Me.FormatGroup = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DefaultFormatMenu.SuspendLayout()
        CType(Me.trbPenTransparencyPer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbBrushTransparencyPer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FormatGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(434, 432)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(84, 36)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "追加"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(524, 432)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 34)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'DummyContextMenu
        '
        Me.DummyContextMenu.Name = "cmsDammyByTextbox"
        Me.DummyContextMenu.Size = New System.Drawing.Size(61, 4)
        '
        'AlignImages
        '
        Me.AlignImages.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.AlignImages.TransparentColor = System.Drawing.Color.Transparent
        Me.AlignImages.Images.SetKeyName(0, "align_left")
        Me.AlignImages.Images.SetKeyName(1, "align_center")
        Me.AlignImages.Images.SetKeyName(2, "align_right")
        Me.AlignImages.Images.SetKeyName(3, "valign_top")
        Me.AlignImages.Images.SetKeyName(4, "valign_middle")
        Me.AlignImages.Images.SetKeyName(5, "valign_bottom")
        '
        'DefaultFormatMenu
        '
        Me.DefaultFormatMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetDefaultMenuItem, Me.DefaultMenuSeparator, Me.ResetDefaultMenuItem})
        Me.DefaultFormatMenu.Name = "cmsKitei"
        Me.DefaultFormatMenu.Size = New System.Drawing.Size(287, 54)
        '
        'SetDefaultMenuItem
        '
        Me.SetDefaultMenuItem.Name = "cmsKitei_Set"
        Me.SetDefaultMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.SetDefaultMenuItem.Text = "現在の書式を既定値として記憶する(&S)"
        '
        'DefaultMenuSeparator
        '
        Me.DefaultMenuSeparator.Name = "cmsKitei_Split1"
        Me.DefaultMenuSeparator.Size = New System.Drawing.Size(283, 6)
        '
        'ResetDefaultMenuItem
        '
        Me.ResetDefaultMenuItem.Name = "cmsKitei_Reset"
        Me.ResetDefaultMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.ResetDefaultMenuItem.Text = "リセット(&R)"
        '
        'btnKitei
        '
        Me.btnKitei.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnKitei.Image = CType(resources.GetObject("btnKitei.Image"), System.Drawing.Image)
        Me.btnKitei.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnKitei.Location = New System.Drawing.Point(16, 432)
        Me.btnKitei.Name = "btnKitei"
        Me.btnKitei.Size = New System.Drawing.Size(143, 36)
        Me.btnKitei.TabIndex = 4
        Me.btnKitei.Text = "既定の書式として記憶"
        Me.TipProvider.SetToolTip(Me.btnKitei, "現在の [書式] を既定値として記憶します。")
        Me.btnKitei.UseVisualStyleBackColor = True
        '
        'cboPen_Weight
        '
        Me.cboPen_Weight.ContextMenuStrip = Me.DummyContextMenu
        Me.cboPen_Weight.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboPen_Weight.FormattingEnabled = True
        Me.cboPen_Weight.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboPen_Weight.Location = New System.Drawing.Point(88, 140)
        Me.cboPen_Weight.Name = "cboPen_Weight"
        Me.cboPen_Weight.Size = New System.Drawing.Size(60, 20)
        Me.cboPen_Weight.TabIndex = 13
        Me.TipProvider.SetToolTip(Me.cboPen_Weight, "（このツールチップはコードから設定）")
        '
        'btnPen_Color
        '
        Me.btnPen_Color.BackColor = System.Drawing.Color.Black
        Me.btnPen_Color.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPen_Color.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnPen_Color.Image = CType(resources.GetObject("btnPen_Color.Image"), System.Drawing.Image)
        Me.btnPen_Color.Location = New System.Drawing.Point(154, 138)
        Me.btnPen_Color.Name = "btnPen_Color"
        Me.btnPen_Color.Size = New System.Drawing.Size(22, 22)
        Me.btnPen_Color.TabIndex = 14
        Me.TipProvider.SetToolTip(Me.btnPen_Color, "文字縁取りの線色を設定します。")
        Me.btnPen_Color.UseVisualStyleBackColor = False
        '
        'rdoAlignLeft_VAlignTop
        '
        Me.rdoAlignLeft_VAlignTop.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoAlignLeft_VAlignTop.Checked = True
        Me.rdoAlignLeft_VAlignTop.FlatAppearance.BorderSize = 0
        Me.rdoAlignLeft_VAlignTop.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.rdoAlignLeft_VAlignTop.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.rdoAlignLeft_VAlignTop.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.rdoAlignLeft_VAlignTop.ImageKey = "align_left"
        Me.rdoAlignLeft_VAlignTop.ImageList = Me.AlignImages
        Me.rdoAlignLeft_VAlignTop.Location = New System.Drawing.Point(87, 81)
        Me.rdoAlignLeft_VAlignTop.Name = "rdoAlignLeft_VAlignTop"
        Me.rdoAlignLeft_VAlignTop.Size = New System.Drawing.Size(23, 22)
        Me.rdoAlignLeft_VAlignTop.TabIndex = 6
        Me.rdoAlignLeft_VAlignTop.TabStop = True
        Me.TipProvider.SetToolTip(Me.rdoAlignLeft_VAlignTop, "文字列が複数行で構成されている場合に、各行を左揃えにします（縦書きの時は上揃え）")
        Me.rdoAlignLeft_VAlignTop.UseVisualStyleBackColor = True
        '
        'rdoAlignCenter_VAlignMiddle
        '
        Me.rdoAlignCenter_VAlignMiddle.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoAlignCenter_VAlignMiddle.FlatAppearance.BorderSize = 0
        Me.rdoAlignCenter_VAlignMiddle.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.rdoAlignCenter_VAlignMiddle.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.rdoAlignCenter_VAlignMiddle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.rdoAlignCenter_VAlignMiddle.ImageKey = "align_center"
        Me.rdoAlignCenter_VAlignMiddle.ImageList = Me.AlignImages
        Me.rdoAlignCenter_VAlignMiddle.Location = New System.Drawing.Point(111, 81)
        Me.rdoAlignCenter_VAlignMiddle.Name = "rdoAlignCenter_VAlignMiddle"
        Me.rdoAlignCenter_VAlignMiddle.Size = New System.Drawing.Size(23, 22)
        Me.rdoAlignCenter_VAlignMiddle.TabIndex = 7
        Me.TipProvider.SetToolTip(Me.rdoAlignCenter_VAlignMiddle, "文字列が複数行で構成されている場合に、各行を中央揃えにします")
        Me.rdoAlignCenter_VAlignMiddle.UseVisualStyleBackColor = True
        '
        'rdoAlignRight_VAlignBottom
        '
        Me.rdoAlignRight_VAlignBottom.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoAlignRight_VAlignBottom.FlatAppearance.BorderSize = 0
        Me.rdoAlignRight_VAlignBottom.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.rdoAlignRight_VAlignBottom.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.rdoAlignRight_VAlignBottom.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.rdoAlignRight_VAlignBottom.ImageKey = "align_right"
        Me.rdoAlignRight_VAlignBottom.ImageList = Me.AlignImages
        Me.rdoAlignRight_VAlignBottom.Location = New System.Drawing.Point(135, 81)
        Me.rdoAlignRight_VAlignBottom.Name = "rdoAlignRight_VAlignBottom"
        Me.rdoAlignRight_VAlignBottom.Size = New System.Drawing.Size(23, 22)
        Me.rdoAlignRight_VAlignBottom.TabIndex = 8
        Me.TipProvider.SetToolTip(Me.rdoAlignRight_VAlignBottom, "文字列が複数行で構成されている場合に、各行を右揃えにします（縦書きの時は下揃え）")
        Me.rdoAlignRight_VAlignBottom.UseVisualStyleBackColor = True
        '
        'btnBrush_Color
        '
        Me.btnBrush_Color.BackColor = System.Drawing.Color.Black
        Me.btnBrush_Color.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBrush_Color.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnBrush_Color.Image = CType(resources.GetObject("btnBrush_Color.Image"), System.Drawing.Image)
        Me.btnBrush_Color.Location = New System.Drawing.Point(87, 110)
        Me.btnBrush_Color.Name = "btnBrush_Color"
        Me.btnBrush_Color.Size = New System.Drawing.Size(22, 22)
        Me.btnBrush_Color.TabIndex = 11
        Me.TipProvider.SetToolTip(Me.btnBrush_Color, "文字塗潰し色を設定します。")
        Me.btnBrush_Color.UseVisualStyleBackColor = False
        '
        'chkBrush
        '
        Me.chkBrush.Checked = True
        Me.chkBrush.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBrush.FlatAppearance.BorderSize = 0
        Me.chkBrush.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.chkBrush.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.chkBrush.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.chkBrush.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkBrush.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkBrush.Location = New System.Drawing.Point(12, 110)
        Me.chkBrush.Name = "chkBrush"
        Me.chkBrush.Size = New System.Drawing.Size(68, 22)
        Me.chkBrush.TabIndex = 10
        Me.chkBrush.Text = "塗潰し"
        Me.TipProvider.SetToolTip(Me.chkBrush, "文字を塗潰すにはチェックしてください。")
        Me.chkBrush.UseVisualStyleBackColor = True
        '
        'cboFont_Size
        '
        Me.cboFont_Size.ContextMenuStrip = Me.DummyContextMenu
        Me.cboFont_Size.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboFont_Size.FormattingEnabled = True
        Me.cboFont_Size.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboFont_Size.Location = New System.Drawing.Point(87, 55)
        Me.cboFont_Size.Name = "cboFont_Size"
        Me.cboFont_Size.Size = New System.Drawing.Size(61, 20)
        Me.cboFont_Size.TabIndex = 4
        Me.TipProvider.SetToolTip(Me.cboFont_Size, "（このツールチップはコードから設定）")
        '
        'chkPen
        '
        Me.chkPen.FlatAppearance.BorderSize = 0
        Me.chkPen.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.chkPen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.chkPen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.chkPen.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkPen.Location = New System.Drawing.Point(12, 138)
        Me.chkPen.Name = "chkPen"
        Me.chkPen.Size = New System.Drawing.Size(69, 22)
        Me.chkPen.TabIndex = 12
        Me.chkPen.Text = "縁取り"
        Me.TipProvider.SetToolTip(Me.chkPen, "文字を縁取りするにはチェックしてください。")
        Me.chkPen.UseVisualStyleBackColor = True
        '
        'chkFont_V
        '
        Me.chkFont_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFont_V.FlatAppearance.BorderSize = 0
        Me.chkFont_V.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.chkFont_V.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.chkFont_V.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.chkFont_V.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkFont_V.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkFont_V.Location = New System.Drawing.Point(499, 30)
        Me.chkFont_V.Name = "chkFont_V"
        Me.chkFont_V.Size = New System.Drawing.Size(66, 22)
        Me.chkFont_V.TabIndex = 9
        Me.chkFont_V.Text = "縦書き"
        Me.TipProvider.SetToolTip(Me.chkFont_V, "文字を縦書きにする場合にチェックしてください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（半角の英数カナ文字は、横向きのまま９０度回転した配置とな" & _
        "ります。）")
        Me.chkFont_V.UseVisualStyleBackColor = True
        '
        'useFont_Name
        '
        Me.useFont_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.useFont_Name.ContextMenuStrip = Me.DummyContextMenu
        Me.useFont_Name.Location = New System.Drawing.Point(87, 30)
        Me.useFont_Name.Name = "useFont_Name"
        Me.useFont_Name.Size = New System.Drawing.Size(392, 20)
        Me.useFont_Name.TabIndex = 2
        Me.TipProvider.SetToolTip(Me.useFont_Name, "フォント一覧から選択してください。")
        '
        'lblFontSizeTips
        '
        Me.lblFontSizeTips.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFontSizeTips.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFontSizeTips.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.lblFontSizeTips.Location = New System.Drawing.Point(329, 223)
        Me.lblFontSizeTips.Name = "lblFontSizeTips"
        Me.lblFontSizeTips.Size = New System.Drawing.Size(275, 22)
        Me.lblFontSizeTips.TabIndex = 2
        Me.lblFontSizeTips.Text = "※指定フォントサイズより大き目／小さ目に表示しています"
        Me.lblFontSizeTips.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbPenTransparencyPer
        '
        Me.trbPenTransparencyPer.Location = New System.Drawing.Point(226, 138)
        Me.trbPenTransparencyPer.Maximum = 100
        Me.trbPenTransparencyPer.Name = "trbPenTransparencyPer"
        Me.trbPenTransparencyPer.Size = New System.Drawing.Size(139, 45)
        Me.trbPenTransparencyPer.TabIndex = 18
        Me.trbPenTransparencyPer.TickFrequency = 16
        '
        'PenTransparencyValue
        '
        Me.PenTransparencyValue.AutoSize = True
        Me.PenTransparencyValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PenTransparencyValue.Location = New System.Drawing.Point(371, 142)
        Me.PenTransparencyValue.Name = "lblPenTransparencyPer2"
        Me.PenTransparencyValue.Size = New System.Drawing.Size(25, 12)
        Me.PenTransparencyValue.TabIndex = 19
        Me.PenTransparencyValue.Text = "(0%)"
        '
        'PenTransparencyLabel
        '
        Me.PenTransparencyLabel.AutoSize = True
        Me.PenTransparencyLabel.Location = New System.Drawing.Point(182, 142)
        Me.PenTransparencyLabel.Name = "lblPenTransparencyPer1"
        Me.PenTransparencyLabel.Size = New System.Drawing.Size(41, 12)
        Me.PenTransparencyLabel.TabIndex = 19
        Me.PenTransparencyLabel.Text = "透明度"
        '
        'BrushTransparencyValue
        '
        Me.BrushTransparencyValue.AutoSize = True
        Me.BrushTransparencyValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BrushTransparencyValue.Location = New System.Drawing.Point(311, 114)
        Me.BrushTransparencyValue.Name = "lblBrushTransparencyPer2"
        Me.BrushTransparencyValue.Size = New System.Drawing.Size(25, 12)
        Me.BrushTransparencyValue.TabIndex = 17
        Me.BrushTransparencyValue.Text = "(0%)"
        '
        'BrushTransparencyLabel
        '
        Me.BrushTransparencyLabel.AutoSize = True
        Me.BrushTransparencyLabel.Location = New System.Drawing.Point(122, 114)
        Me.BrushTransparencyLabel.Name = "lblBrushTransparencyPer1"
        Me.BrushTransparencyLabel.Size = New System.Drawing.Size(41, 12)
        Me.BrushTransparencyLabel.TabIndex = 17
        Me.BrushTransparencyLabel.Text = "透明度"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(10, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "フォント"
        '
        'trbBrushTransparencyPer
        '
        Me.trbBrushTransparencyPer.Location = New System.Drawing.Point(166, 110)
        Me.trbBrushTransparencyPer.Maximum = 100
        Me.trbBrushTransparencyPer.Name = "trbBrushTransparencyPer"
        Me.trbBrushTransparencyPer.Size = New System.Drawing.Size(139, 45)
        Me.trbBrushTransparencyPer.TabIndex = 16
        Me.trbBrushTransparencyPer.TickFrequency = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(10, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "サイズ"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(10, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 12)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "文字揃え"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "追加文字列"
        '
        'txtText
        '
        Me.txtText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtText.ContextMenuStrip = Me.DummyContextMenu
        Me.txtText.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtText.Location = New System.Drawing.Point(16, 36)
        Me.txtText.Margin = New System.Windows.Forms.Padding(10)
        Me.txtText.MinimumSize = New System.Drawing.Size(100, 30)
        Me.txtText.Multiline = True
        Me.txtText.Name = "txtText"
        Me.txtText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtText.Size = New System.Drawing.Size(586, 186)
        Me.txtText.TabIndex = 1
        '
        'SizeResetButton
        '
        Me.SizeResetButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SizeResetButton.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SizeResetButton.Location = New System.Drawing.Point(169, 432)
        Me.SizeResetButton.Name = "btnSizeReset"
        Me.SizeResetButton.Size = New System.Drawing.Size(124, 36)
        Me.SizeResetButton.TabIndex = 20
        Me.SizeResetButton.Text = "配置サイズリセット"
        Me.SizeResetButton.UseVisualStyleBackColor = True
        '
        'U_ColorList1
        '
        Me.U_ColorList1.ContextMenuStrip = Me.DummyContextMenu
        Me.U_ColorList1.Location = New System.Drawing.Point(508, 138)
        Me.U_ColorList1.Name = "U_ColorList1"
        Me.U_ColorList1.Size = New System.Drawing.Size(44, 20)
        Me.U_ColorList1.TabIndex = 15
        Me.U_ColorList1.Visible = False
        '
        'FormatGroup
        '
        Me.FormatGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormatGroup.Controls.Add(Me.Label5)
        Me.FormatGroup.Controls.Add(Me.Label2)
        Me.FormatGroup.Controls.Add(Me.rdoAlignRight_VAlignBottom)
        Me.FormatGroup.Controls.Add(Me.btnBrush_Color)
        Me.FormatGroup.Controls.Add(Me.cboPen_Weight)
        Me.FormatGroup.Controls.Add(Me.Label4)
        Me.FormatGroup.Controls.Add(Me.trbPenTransparencyPer)
        Me.FormatGroup.Controls.Add(Me.chkBrush)
        Me.FormatGroup.Controls.Add(Me.btnPen_Color)
        Me.FormatGroup.Controls.Add(Me.rdoAlignCenter_VAlignMiddle)
        Me.FormatGroup.Controls.Add(Me.cboFont_Size)
        Me.FormatGroup.Controls.Add(Me.PenTransparencyValue)
        Me.FormatGroup.Controls.Add(Me.Label3)
        Me.FormatGroup.Controls.Add(Me.chkPen)
        Me.FormatGroup.Controls.Add(Me.PenTransparencyLabel)
        Me.FormatGroup.Controls.Add(Me.rdoAlignLeft_VAlignTop)
        Me.FormatGroup.Controls.Add(Me.BrushTransparencyValue)
        Me.FormatGroup.Controls.Add(Me.chkFont_V)
        Me.FormatGroup.Controls.Add(Me.useFont_Name)
        Me.FormatGroup.Controls.Add(Me.BrushTransparencyLabel)
        Me.FormatGroup.Controls.Add(Me.trbBrushTransparencyPer)
        Me.FormatGroup.Controls.Add(Me.U_ColorList1)
        Me.FormatGroup.Location = New System.Drawing.Point(16, 244)
        Me.FormatGroup.Name = "GroupBox1"
        Me.FormatGroup.Size = New System.Drawing.Size(586, 169)
        Me.FormatGroup.TabIndex = 21
        Me.FormatGroup.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 17)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "書式"
        '
        'StampTextDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(616, 477)
        Me.Controls.Add(Me.FormatGroup)
        Me.Controls.Add(Me.SizeResetButton)
        Me.Controls.Add(Me.lblFontSizeTips)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtText)
        Me.Controls.Add(Me.btnKitei)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = "f_StampText_SizeAndResetNothing"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "f_StampText_SizeAndResetNothing"
        Me.DefaultFormatMenu.ResumeLayout(False)
        CType(Me.trbPenTransparencyPer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbBrushTransparencyPer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FormatGroup.ResumeLayout(False)
        Me.FormatGroup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents txtText As System.Windows.Forms.TextBox
    Private WithEvents btnBrush_Color As System.Windows.Forms.Button
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents chkFont_V As System.Windows.Forms.CheckBox
    Private WithEvents btnPen_Color As System.Windows.Forms.Button
    Private WithEvents chkPen As System.Windows.Forms.CheckBox
    Private WithEvents chkBrush As System.Windows.Forms.CheckBox
    Friend WithEvents AlignImages As System.Windows.Forms.ImageList
    Private WithEvents btnOK As System.Windows.Forms.Button
    Private WithEvents btnCancel As System.Windows.Forms.Button
    Private WithEvents cboPen_Weight As System.Windows.Forms.ComboBox
    Private WithEvents cboFont_Size As System.Windows.Forms.ComboBox
    Private WithEvents rdoAlignLeft_VAlignTop As System.Windows.Forms.RadioButton
    Private WithEvents rdoAlignCenter_VAlignMiddle As System.Windows.Forms.RadioButton
    Private WithEvents rdoAlignRight_VAlignBottom As System.Windows.Forms.RadioButton
    Private WithEvents useFont_Name As selroTia.FontListControl
    Private WithEvents lblFontSizeTips As System.Windows.Forms.Label
    Private WithEvents btnKitei As System.Windows.Forms.Button
    Friend WithEvents DefaultFormatMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SetDefaultMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ResetDefaultMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents U_ColorList1 As selroTia.ColorListControl
    Friend WithEvents DummyContextMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TipProvider As System.Windows.Forms.ToolTip
    Friend WithEvents PenTransparencyLabel As System.Windows.Forms.Label
    Friend WithEvents BrushTransparencyLabel As System.Windows.Forms.Label
    Private WithEvents trbPenTransparencyPer As System.Windows.Forms.TrackBar
    Private WithEvents trbBrushTransparencyPer As System.Windows.Forms.TrackBar
    Friend WithEvents PenTransparencyValue As System.Windows.Forms.Label
    Friend WithEvents BrushTransparencyValue As System.Windows.Forms.Label
    Friend WithEvents SizeResetButton As System.Windows.Forms.Button
    Friend WithEvents FormatGroup As System.Windows.Forms.GroupBox
    Private WithEvents Label5 As System.Windows.Forms.Label
End Class
