<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampTextDialog3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampTextDialog3))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.HiddenContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AlignImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.DefaultFormatMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SaveDefaultItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultFormatSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetDefaultItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipProvider = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboPen_Weight = New System.Windows.Forms.ComboBox()
        Me.chkBrush = New System.Windows.Forms.CheckBox()
        Me.cboFont_Size = New System.Windows.Forms.ComboBox()
        Me.chkPen = New System.Windows.Forms.CheckBox()
        Me.chkFont_V = New System.Windows.Forms.CheckBox()
        Me.useFont_Name = New FontListControl()
        Me.btnPen_Color = New System.Windows.Forms.Button()
        Me.rdoAlignLeft_VAlignTop = New System.Windows.Forms.RadioButton()
        Me.rdoAlignCenter_VAlignMiddle = New System.Windows.Forms.RadioButton()
        Me.rdoAlignRight_VAlignBottom = New System.Windows.Forms.RadioButton()
        Me.btnBrush_Color = New System.Windows.Forms.Button()
        Me.btnKitei = New System.Windows.Forms.Button()
        Me.lblFontSizeTips = New System.Windows.Forms.Label()
        Me.tabText = New System.Windows.Forms.TabControl()
        Me.FormatTab = New System.Windows.Forms.TabPage()
        Me.trbPenTransparencyPer = New System.Windows.Forms.TrackBar()
        Me.PenTransparencyValueLabel = New System.Windows.Forms.Label()
        Me.PenTransparencyLabel = New System.Windows.Forms.Label()
        Me.BrushTransparencyValueLabel = New System.Windows.Forms.Label()
        Me.BrushTransparencyLabel = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.U_ColorList1 = New ColorListControl()
        Me.trbBrushTransparencyPer = New System.Windows.Forms.TrackBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SizeTab = New System.Windows.Forms.TabPage()
        Me.LayoutSizeLabel = New System.Windows.Forms.Label()
        Me.HeightSizeLabel = New System.Windows.Forms.Label()
        Me.WidthSizeLabel = New System.Windows.Forms.Label()
        Me.AspectRatioLabel = New System.Windows.Forms.Label()
        Me.FormatSizeLabel = New System.Windows.Forms.Label()
        Me.YUnitLabel = New System.Windows.Forms.Label()
        Me.HeightTimesLabel = New System.Windows.Forms.Label()
        Me.HeightEqualsLabel = New System.Windows.Forms.Label()
        Me.WidthEqualsLabel = New System.Windows.Forms.Label()
        Me.WidthTimesLabel = New System.Windows.Forms.Label()
        Me.WidthCaptionLabel = New System.Windows.Forms.Label()
        Me.ResetPercentButton = New System.Windows.Forms.Button()
        Me.XUnitLabel = New System.Windows.Forms.Label()
        Me.HeightCaptionLabel = New System.Windows.Forms.Label()
        Me.AngleLabel = New System.Windows.Forms.Label()
        Me.HeightValueLabel = New System.Windows.Forms.Label()
        Me.CenterDistanceLabel = New System.Windows.Forms.Label()
        Me.WidthValueLabel = New System.Windows.Forms.Label()
        Me.AngleBox = New UnitNumericUpDown()
        Me.HeightPercentBox = New UnitNumericUpDown()
        Me.OffsetXBox = New UnitNumericUpDown()
        Me.WidthPercentBox = New UnitNumericUpDown()
        Me.OffsetYBox = New UnitNumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.DefaultFormatMenu.SuspendLayout()
        Me.tabText.SuspendLayout()
        Me.FormatTab.SuspendLayout()
        CType(Me.trbPenTransparencyPer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbBrushTransparencyPer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SizeTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(434, 441)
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
        Me.btnCancel.Location = New System.Drawing.Point(524, 441)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 34)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'HiddenContextMenu
        '
        Me.HiddenContextMenu.Name = "cmsDammyByTextbox"
        Me.HiddenContextMenu.Size = New System.Drawing.Size(61, 4)
        '
        'AlignImageList
        '
        Me.AlignImageList.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.AlignImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.AlignImageList.Images.SetKeyName(0, "align_left")
        Me.AlignImageList.Images.SetKeyName(1, "align_center")
        Me.AlignImageList.Images.SetKeyName(2, "align_right")
        Me.AlignImageList.Images.SetKeyName(3, "valign_top")
        Me.AlignImageList.Images.SetKeyName(4, "valign_middle")
        Me.AlignImageList.Images.SetKeyName(5, "valign_bottom")
        '
        'DefaultFormatMenu
        '
        Me.DefaultFormatMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveDefaultItem, Me.DefaultFormatSeparator, Me.ResetDefaultItem})
        Me.DefaultFormatMenu.Name = "cmsKitei"
        Me.DefaultFormatMenu.Size = New System.Drawing.Size(287, 54)
        '
        'SaveDefaultItem
        '
        Me.SaveDefaultItem.Name = "cmsKitei_Set"
        Me.SaveDefaultItem.Size = New System.Drawing.Size(286, 22)
        Me.SaveDefaultItem.Text = "現在の書式を既定値として記憶する(&S)"
        '
        'DefaultFormatSeparator
        '
        Me.DefaultFormatSeparator.Name = "cmsKitei_Split1"
        Me.DefaultFormatSeparator.Size = New System.Drawing.Size(283, 6)
        '
        'ResetDefaultItem
        '
        Me.ResetDefaultItem.Name = "cmsKitei_Reset"
        Me.ResetDefaultItem.Size = New System.Drawing.Size(286, 22)
        Me.ResetDefaultItem.Text = "リセット(&R)"
        '
        'cboPen_Weight
        '
        Me.cboPen_Weight.ContextMenuStrip = Me.HiddenContextMenu
        Me.cboPen_Weight.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboPen_Weight.FormattingEnabled = True
        Me.cboPen_Weight.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboPen_Weight.Location = New System.Drawing.Point(94, 128)
        Me.cboPen_Weight.Name = "cboPen_Weight"
        Me.cboPen_Weight.Size = New System.Drawing.Size(60, 20)
        Me.cboPen_Weight.TabIndex = 13
        Me.TipProvider.SetToolTip(Me.cboPen_Weight, "（このツールチップはコードから設定）")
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
        Me.chkBrush.Location = New System.Drawing.Point(18, 98)
        Me.chkBrush.Name = "chkBrush"
        Me.chkBrush.Size = New System.Drawing.Size(68, 22)
        Me.chkBrush.TabIndex = 10
        Me.chkBrush.Text = "塗潰し"
        Me.TipProvider.SetToolTip(Me.chkBrush, "文字を塗潰すにはチェックしてください。")
        Me.chkBrush.UseVisualStyleBackColor = True
        '
        'cboFont_Size
        '
        Me.cboFont_Size.ContextMenuStrip = Me.HiddenContextMenu
        Me.cboFont_Size.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboFont_Size.FormattingEnabled = True
        Me.cboFont_Size.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboFont_Size.Location = New System.Drawing.Point(93, 43)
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
        Me.chkPen.Location = New System.Drawing.Point(18, 126)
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
        Me.chkFont_V.Location = New System.Drawing.Point(505, 18)
        Me.chkFont_V.Name = "chkFont_V"
        Me.chkFont_V.Size = New System.Drawing.Size(66, 22)
        Me.chkFont_V.TabIndex = 9
        Me.chkFont_V.Text = "縦書き"
        Me.TipProvider.SetToolTip(Me.chkFont_V, "文字を縦書きにする場合にチェックしてください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（半角の英数カナ文字は、横向きのま" & _
        "ま９０度回転した配置となります。）")
        Me.chkFont_V.UseVisualStyleBackColor = True
        '
        'useFont_Name
        '
        Me.useFont_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.useFont_Name.ContextMenuStrip = Me.HiddenContextMenu
        Me.useFont_Name.Location = New System.Drawing.Point(93, 18)
        Me.useFont_Name.Name = "useFont_Name"
        Me.useFont_Name.Size = New System.Drawing.Size(392, 20)
        Me.useFont_Name.TabIndex = 2
        Me.TipProvider.SetToolTip(Me.useFont_Name, "フォント一覧から選択してください。")
        '
        'btnPen_Color
        '
        Me.btnPen_Color.BackColor = System.Drawing.Color.Black
        Me.btnPen_Color.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPen_Color.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnPen_Color.Image = CType(resources.GetObject("btnPen_Color.Image"), System.Drawing.Image)
        Me.btnPen_Color.Location = New System.Drawing.Point(160, 126)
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
        Me.rdoAlignLeft_VAlignTop.ImageList = Me.AlignImageList
        Me.rdoAlignLeft_VAlignTop.Location = New System.Drawing.Point(93, 69)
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
        Me.rdoAlignCenter_VAlignMiddle.ImageList = Me.AlignImageList
        Me.rdoAlignCenter_VAlignMiddle.Location = New System.Drawing.Point(117, 69)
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
        Me.rdoAlignRight_VAlignBottom.ImageList = Me.AlignImageList
        Me.rdoAlignRight_VAlignBottom.Location = New System.Drawing.Point(141, 69)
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
        Me.btnBrush_Color.Location = New System.Drawing.Point(93, 98)
        Me.btnBrush_Color.Name = "btnBrush_Color"
        Me.btnBrush_Color.Size = New System.Drawing.Size(22, 22)
        Me.btnBrush_Color.TabIndex = 11
        Me.TipProvider.SetToolTip(Me.btnBrush_Color, "文字塗潰し色を設定します。")
        Me.btnBrush_Color.UseVisualStyleBackColor = False
        '
        'btnKitei
        '
        Me.btnKitei.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnKitei.Image = CType(resources.GetObject("btnKitei.Image"), System.Drawing.Image)
        Me.btnKitei.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnKitei.Location = New System.Drawing.Point(16, 441)
        Me.btnKitei.Name = "btnKitei"
        Me.btnKitei.Size = New System.Drawing.Size(143, 35)
        Me.btnKitei.TabIndex = 4
        Me.btnKitei.Text = "既定の書式として記憶"
        Me.TipProvider.SetToolTip(Me.btnKitei, "現在の [書式] を既定値として記憶します。")
        Me.btnKitei.UseVisualStyleBackColor = True
        '
        'lblFontSizeTips
        '
        Me.lblFontSizeTips.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFontSizeTips.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFontSizeTips.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.lblFontSizeTips.Location = New System.Drawing.Point(329, 220)
        Me.lblFontSizeTips.Name = "lblFontSizeTips"
        Me.lblFontSizeTips.Size = New System.Drawing.Size(275, 22)
        Me.lblFontSizeTips.TabIndex = 2
        Me.lblFontSizeTips.Text = "※指定フォントサイズより大き目／小さ目に表示しています"
        Me.lblFontSizeTips.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tabText
        '
        Me.tabText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabText.Controls.Add(Me.FormatTab)
        Me.tabText.Controls.Add(Me.SizeTab)
        Me.tabText.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tabText.Location = New System.Drawing.Point(15, 223)
        Me.tabText.Name = "tabText"
        Me.tabText.SelectedIndex = 0
        Me.tabText.Size = New System.Drawing.Size(591, 205)
        Me.tabText.TabIndex = 5
        '
        'FormatTab
        '
        Me.FormatTab.BackColor = System.Drawing.Color.White
        Me.FormatTab.Controls.Add(Me.cboPen_Weight)
        Me.FormatTab.Controls.Add(Me.btnPen_Color)
        Me.FormatTab.Controls.Add(Me.trbPenTransparencyPer)
        Me.FormatTab.Controls.Add(Me.PenTransparencyValueLabel)
        Me.FormatTab.Controls.Add(Me.PenTransparencyLabel)
        Me.FormatTab.Controls.Add(Me.BrushTransparencyValueLabel)
        Me.FormatTab.Controls.Add(Me.BrushTransparencyLabel)
        Me.FormatTab.Controls.Add(Me.Label2)
        Me.FormatTab.Controls.Add(Me.U_ColorList1)
        Me.FormatTab.Controls.Add(Me.trbBrushTransparencyPer)
        Me.FormatTab.Controls.Add(Me.useFont_Name)
        Me.FormatTab.Controls.Add(Me.rdoAlignLeft_VAlignTop)
        Me.FormatTab.Controls.Add(Me.Label3)
        Me.FormatTab.Controls.Add(Me.rdoAlignCenter_VAlignMiddle)
        Me.FormatTab.Controls.Add(Me.Label4)
        Me.FormatTab.Controls.Add(Me.rdoAlignRight_VAlignBottom)
        Me.FormatTab.Controls.Add(Me.btnBrush_Color)
        Me.FormatTab.Controls.Add(Me.chkBrush)
        Me.FormatTab.Controls.Add(Me.cboFont_Size)
        Me.FormatTab.Controls.Add(Me.chkPen)
        Me.FormatTab.Controls.Add(Me.chkFont_V)
        Me.FormatTab.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormatTab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormatTab.Location = New System.Drawing.Point(4, 26)
        Me.FormatTab.Name = "tabText_Format"
        Me.FormatTab.Padding = New System.Windows.Forms.Padding(3)
        Me.FormatTab.Size = New System.Drawing.Size(583, 175)
        Me.FormatTab.TabIndex = 0
        Me.FormatTab.Text = "書式"
        '
        'trbPenTransparencyPer
        '
        Me.trbPenTransparencyPer.Location = New System.Drawing.Point(232, 126)
        Me.trbPenTransparencyPer.Maximum = 100
        Me.trbPenTransparencyPer.Name = "trbPenTransparencyPer"
        Me.trbPenTransparencyPer.Size = New System.Drawing.Size(139, 45)
        Me.trbPenTransparencyPer.TabIndex = 18
        Me.trbPenTransparencyPer.TickFrequency = 16
        '
        'PenTransparencyValueLabel
        '
        Me.PenTransparencyValueLabel.AutoSize = True
        Me.PenTransparencyValueLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PenTransparencyValueLabel.Location = New System.Drawing.Point(377, 130)
        Me.PenTransparencyValueLabel.Name = "lblPenTransparencyPer2"
        Me.PenTransparencyValueLabel.Size = New System.Drawing.Size(25, 12)
        Me.PenTransparencyValueLabel.TabIndex = 19
        Me.PenTransparencyValueLabel.Text = "(0%)"
        '
        'PenTransparencyLabel
        '
        Me.PenTransparencyLabel.AutoSize = True
        Me.PenTransparencyLabel.Location = New System.Drawing.Point(188, 130)
        Me.PenTransparencyLabel.Name = "lblPenTransparencyPer1"
        Me.PenTransparencyLabel.Size = New System.Drawing.Size(41, 12)
        Me.PenTransparencyLabel.TabIndex = 19
        Me.PenTransparencyLabel.Text = "透明度"
        '
        'BrushTransparencyValueLabel
        '
        Me.BrushTransparencyValueLabel.AutoSize = True
        Me.BrushTransparencyValueLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BrushTransparencyValueLabel.Location = New System.Drawing.Point(317, 102)
        Me.BrushTransparencyValueLabel.Name = "lblBrushTransparencyPer2"
        Me.BrushTransparencyValueLabel.Size = New System.Drawing.Size(25, 12)
        Me.BrushTransparencyValueLabel.TabIndex = 17
        Me.BrushTransparencyValueLabel.Text = "(0%)"
        '
        'BrushTransparencyLabel
        '
        Me.BrushTransparencyLabel.AutoSize = True
        Me.BrushTransparencyLabel.Location = New System.Drawing.Point(128, 102)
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
        Me.Label2.Location = New System.Drawing.Point(16, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "フォント種別"
        '
        'U_ColorList1
        '
        Me.U_ColorList1.ContextMenuStrip = Me.HiddenContextMenu
        Me.U_ColorList1.Location = New System.Drawing.Point(514, 126)
        Me.U_ColorList1.Name = "U_ColorList1"
        Me.U_ColorList1.Size = New System.Drawing.Size(44, 20)
        Me.U_ColorList1.TabIndex = 15
        Me.U_ColorList1.Visible = False
        '
        'trbBrushTransparencyPer
        '
        Me.trbBrushTransparencyPer.Location = New System.Drawing.Point(172, 98)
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
        Me.Label3.Location = New System.Drawing.Point(16, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "フォントサイズ"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(16, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 12)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "文字揃え"
        '
        'SizeTab
        '
        Me.SizeTab.BackColor = System.Drawing.Color.White
        Me.SizeTab.Controls.Add(Me.LayoutSizeLabel)
        Me.SizeTab.Controls.Add(Me.HeightSizeLabel)
        Me.SizeTab.Controls.Add(Me.WidthSizeLabel)
        Me.SizeTab.Controls.Add(Me.AspectRatioLabel)
        Me.SizeTab.Controls.Add(Me.FormatSizeLabel)
        Me.SizeTab.Controls.Add(Me.YUnitLabel)
        Me.SizeTab.Controls.Add(Me.HeightTimesLabel)
        Me.SizeTab.Controls.Add(Me.HeightEqualsLabel)
        Me.SizeTab.Controls.Add(Me.WidthEqualsLabel)
        Me.SizeTab.Controls.Add(Me.WidthTimesLabel)
        Me.SizeTab.Controls.Add(Me.WidthCaptionLabel)
        Me.SizeTab.Controls.Add(Me.ResetPercentButton)
        Me.SizeTab.Controls.Add(Me.XUnitLabel)
        Me.SizeTab.Controls.Add(Me.HeightCaptionLabel)
        Me.SizeTab.Controls.Add(Me.AngleLabel)
        Me.SizeTab.Controls.Add(Me.HeightValueLabel)
        Me.SizeTab.Controls.Add(Me.CenterDistanceLabel)
        Me.SizeTab.Controls.Add(Me.WidthValueLabel)
        Me.SizeTab.Controls.Add(Me.AngleBox)
        Me.SizeTab.Controls.Add(Me.HeightPercentBox)
        Me.SizeTab.Controls.Add(Me.OffsetXBox)
        Me.SizeTab.Controls.Add(Me.WidthPercentBox)
        Me.SizeTab.Controls.Add(Me.OffsetYBox)
        Me.SizeTab.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SizeTab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SizeTab.Location = New System.Drawing.Point(4, 26)
        Me.SizeTab.Name = "tabText_Size"
        Me.SizeTab.Padding = New System.Windows.Forms.Padding(3)
        Me.SizeTab.Size = New System.Drawing.Size(583, 175)
        Me.SizeTab.TabIndex = 1
        Me.SizeTab.Text = "配置サイズ"
        '
        'LayoutSizeLabel
        '
        Me.LayoutSizeLabel.AutoSize = True
        Me.LayoutSizeLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LayoutSizeLabel.Location = New System.Drawing.Point(271, 22)
        Me.LayoutSizeLabel.Name = "Label5"
        Me.LayoutSizeLabel.Size = New System.Drawing.Size(61, 12)
        Me.LayoutSizeLabel.TabIndex = 26
        Me.LayoutSizeLabel.Text = "配置ｻｲｽﾞ"
        '
        'HeightSizeLabel
        '
        Me.HeightSizeLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.HeightSizeLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HeightSizeLabel.Location = New System.Drawing.Point(261, 59)
        Me.HeightSizeLabel.Name = "lblHeight2"
        Me.HeightSizeLabel.Size = New System.Drawing.Size(77, 20)
        Me.HeightSizeLabel.TabIndex = 25
        Me.HeightSizeLabel.Text = "Label17"
        Me.HeightSizeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'WidthSizeLabel
        '
        Me.WidthSizeLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.WidthSizeLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WidthSizeLabel.Location = New System.Drawing.Point(261, 36)
        Me.WidthSizeLabel.Name = "lblWidth2"
        Me.WidthSizeLabel.Size = New System.Drawing.Size(77, 20)
        Me.WidthSizeLabel.TabIndex = 24
        Me.WidthSizeLabel.Text = "Label16"
        Me.WidthSizeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AspectRatioLabel
        '
        Me.AspectRatioLabel.AutoSize = True
        Me.AspectRatioLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AspectRatioLabel.Location = New System.Drawing.Point(167, 22)
        Me.AspectRatioLabel.Name = "Label17"
        Me.AspectRatioLabel.Size = New System.Drawing.Size(57, 12)
        Me.AspectRatioLabel.TabIndex = 19
        Me.AspectRatioLabel.Text = "縦横比率"
        '
        'FormatSizeLabel
        '
        Me.FormatSizeLabel.AutoSize = True
        Me.FormatSizeLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormatSizeLabel.Location = New System.Drawing.Point(40, 22)
        Me.FormatSizeLabel.Name = "Label16"
        Me.FormatSizeLabel.Size = New System.Drawing.Size(91, 12)
        Me.FormatSizeLabel.TabIndex = 18
        Me.FormatSizeLabel.Text = "書式によるｻｲｽﾞ"
        '
        'YUnitLabel
        '
        Me.YUnitLabel.AutoSize = True
        Me.YUnitLabel.Location = New System.Drawing.Point(413, 64)
        Me.YUnitLabel.Name = "Label12"
        Me.YUnitLabel.Size = New System.Drawing.Size(12, 12)
        Me.YUnitLabel.TabIndex = 7
        Me.YUnitLabel.Text = "Y"
        Me.YUnitLabel.Visible = False
        '
        'HeightTimesLabel
        '
        Me.HeightTimesLabel.AutoSize = True
        Me.HeightTimesLabel.Location = New System.Drawing.Point(133, 64)
        Me.HeightTimesLabel.Name = "Label9"
        Me.HeightTimesLabel.Size = New System.Drawing.Size(17, 12)
        Me.HeightTimesLabel.TabIndex = 5
        Me.HeightTimesLabel.Text = "×"
        '
        'HeightEqualsLabel
        '
        Me.HeightEqualsLabel.AutoSize = True
        Me.HeightEqualsLabel.Location = New System.Drawing.Point(241, 64)
        Me.HeightEqualsLabel.Name = "Label14"
        Me.HeightEqualsLabel.Size = New System.Drawing.Size(17, 12)
        Me.HeightEqualsLabel.TabIndex = 5
        Me.HeightEqualsLabel.Text = "＝"
        '
        'WidthEqualsLabel
        '
        Me.WidthEqualsLabel.AutoSize = True
        Me.WidthEqualsLabel.Location = New System.Drawing.Point(241, 41)
        Me.WidthEqualsLabel.Name = "Label13"
        Me.WidthEqualsLabel.Size = New System.Drawing.Size(17, 12)
        Me.WidthEqualsLabel.TabIndex = 5
        Me.WidthEqualsLabel.Text = "＝"
        '
        'WidthTimesLabel
        '
        Me.WidthTimesLabel.AutoSize = True
        Me.WidthTimesLabel.Location = New System.Drawing.Point(133, 41)
        Me.WidthTimesLabel.Name = "Label6"
        Me.WidthTimesLabel.Size = New System.Drawing.Size(17, 12)
        Me.WidthTimesLabel.TabIndex = 5
        Me.WidthTimesLabel.Text = "×"
        '
        'WidthCaptionLabel
        '
        Me.WidthCaptionLabel.AutoSize = True
        Me.WidthCaptionLabel.Location = New System.Drawing.Point(20, 41)
        Me.WidthCaptionLabel.Name = "Label10"
        Me.WidthCaptionLabel.Size = New System.Drawing.Size(17, 12)
        Me.WidthCaptionLabel.TabIndex = 5
        Me.WidthCaptionLabel.Text = "幅"
        '
        'ResetPercentButton
        '
        Me.ResetPercentButton.Location = New System.Drawing.Point(156, 84)
        Me.ResetPercentButton.Name = "btnPerReset"
        Me.ResetPercentButton.Size = New System.Drawing.Size(79, 23)
        Me.ResetPercentButton.TabIndex = 17
        Me.ResetPercentButton.Text = "リセット"
        Me.ResetPercentButton.UseVisualStyleBackColor = True
        '
        'XUnitLabel
        '
        Me.XUnitLabel.AutoSize = True
        Me.XUnitLabel.Location = New System.Drawing.Point(413, 41)
        Me.XUnitLabel.Name = "Label8"
        Me.XUnitLabel.Size = New System.Drawing.Size(12, 12)
        Me.XUnitLabel.TabIndex = 3
        Me.XUnitLabel.Text = "X"
        Me.XUnitLabel.Visible = False
        '
        'HeightCaptionLabel
        '
        Me.HeightCaptionLabel.AutoSize = True
        Me.HeightCaptionLabel.Location = New System.Drawing.Point(20, 64)
        Me.HeightCaptionLabel.Name = "Label11"
        Me.HeightCaptionLabel.Size = New System.Drawing.Size(17, 12)
        Me.HeightCaptionLabel.TabIndex = 6
        Me.HeightCaptionLabel.Text = "高"
        '
        'AngleLabel
        '
        Me.AngleLabel.AutoSize = True
        Me.AngleLabel.Location = New System.Drawing.Point(20, 129)
        Me.AngleLabel.Name = "lblAngle1"
        Me.AngleLabel.Size = New System.Drawing.Size(53, 12)
        Me.AngleLabel.TabIndex = 21
        Me.AngleLabel.Text = "配置角度"
        '
        'HeightValueLabel
        '
        Me.HeightValueLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.HeightValueLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HeightValueLabel.Location = New System.Drawing.Point(42, 60)
        Me.HeightValueLabel.Name = "lblHeight"
        Me.HeightValueLabel.Size = New System.Drawing.Size(85, 20)
        Me.HeightValueLabel.TabIndex = 14
        Me.HeightValueLabel.Text = "Label17"
        Me.HeightValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CenterDistanceLabel
        '
        Me.CenterDistanceLabel.AutoSize = True
        Me.CenterDistanceLabel.Location = New System.Drawing.Point(413, 22)
        Me.CenterDistanceLabel.Name = "Label7"
        Me.CenterDistanceLabel.Size = New System.Drawing.Size(148, 12)
        Me.CenterDistanceLabel.TabIndex = 2
        Me.CenterDistanceLabel.Text = "画像左上から中心までの距離"
        Me.CenterDistanceLabel.Visible = False
        '
        'WidthValueLabel
        '
        Me.WidthValueLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.WidthValueLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WidthValueLabel.Location = New System.Drawing.Point(42, 37)
        Me.WidthValueLabel.Name = "lblWidth"
        Me.WidthValueLabel.Size = New System.Drawing.Size(85, 20)
        Me.WidthValueLabel.TabIndex = 13
        Me.WidthValueLabel.Text = "Label16"
        Me.WidthValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AngleBox
        '
        Me.AngleBox.BackColor = System.Drawing.SystemColors.Window
        Me.AngleBox.ExtendRange = True
        Me.AngleBox.DecimalPlaces = 1
        Me.AngleBox.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AngleBox.Location = New System.Drawing.Point(80, 125)
        Me.AngleBox.Margin = New System.Windows.Forms.Padding(4)
        Me.AngleBox.MaximumValue = New Decimal(New Integer() {3599, 0, 0, 65536})
        Me.AngleBox.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.AngleBox.Name = "unupAngle"
        Me.AngleBox.Size = New System.Drawing.Size(79, 19)
        Me.AngleBox.TabIndex = 23
        Me.AngleBox.UnitText = "°"
        Me.AngleBox.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'HeightPercentBox
        '
        Me.HeightPercentBox.BackColor = System.Drawing.SystemColors.Window
        Me.HeightPercentBox.DecimalPlaces = 1
        Me.HeightPercentBox.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HeightPercentBox.Location = New System.Drawing.Point(156, 59)
        Me.HeightPercentBox.MaximumValue = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.HeightPercentBox.MinimumValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HeightPercentBox.Name = "unupHeightPer"
        Me.HeightPercentBox.Size = New System.Drawing.Size(79, 19)
        Me.HeightPercentBox.TabIndex = 16
        Me.HeightPercentBox.UnitText = "%"
        Me.HeightPercentBox.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'OffsetXBox
        '
        Me.OffsetXBox.BackColor = System.Drawing.SystemColors.Window
        Me.OffsetXBox.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.OffsetXBox.Location = New System.Drawing.Point(438, 37)
        Me.OffsetXBox.Margin = New System.Windows.Forms.Padding(4)
        Me.OffsetXBox.MaximumValue = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.OffsetXBox.MinimumValue = New Decimal(New Integer() {65536, 0, 0, -2147483648})
        Me.OffsetXBox.Name = "unupX"
        Me.OffsetXBox.Size = New System.Drawing.Size(79, 19)
        Me.OffsetXBox.TabIndex = 11
        Me.OffsetXBox.UnitText = "px"
        Me.OffsetXBox.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.OffsetXBox.Visible = False
        '
        'WidthPercentBox
        '
        Me.WidthPercentBox.BackColor = System.Drawing.SystemColors.Window
        Me.WidthPercentBox.DecimalPlaces = 1
        Me.WidthPercentBox.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.WidthPercentBox.Location = New System.Drawing.Point(156, 37)
        Me.WidthPercentBox.MaximumValue = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.WidthPercentBox.MinimumValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.WidthPercentBox.Name = "unupWidthPer"
        Me.WidthPercentBox.Size = New System.Drawing.Size(79, 19)
        Me.WidthPercentBox.TabIndex = 15
        Me.WidthPercentBox.UnitText = "%"
        Me.WidthPercentBox.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'OffsetYBox
        '
        Me.OffsetYBox.BackColor = System.Drawing.SystemColors.Window
        Me.OffsetYBox.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.OffsetYBox.Location = New System.Drawing.Point(438, 59)
        Me.OffsetYBox.Margin = New System.Windows.Forms.Padding(4)
        Me.OffsetYBox.MaximumValue = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.OffsetYBox.MinimumValue = New Decimal(New Integer() {65536, 0, 0, -2147483648})
        Me.OffsetYBox.Name = "unupY"
        Me.OffsetYBox.Size = New System.Drawing.Size(79, 19)
        Me.OffsetYBox.TabIndex = 12
        Me.OffsetYBox.UnitText = "px"
        Me.OffsetYBox.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.OffsetYBox.Visible = False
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
        Me.txtText.ContextMenuStrip = Me.HiddenContextMenu
        Me.txtText.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtText.Location = New System.Drawing.Point(14, 36)
        Me.txtText.Margin = New System.Windows.Forms.Padding(10)
        Me.txtText.MinimumSize = New System.Drawing.Size(100, 30)
        Me.txtText.Multiline = True
        Me.txtText.Name = "txtText"
        Me.txtText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtText.Size = New System.Drawing.Size(588, 174)
        Me.txtText.TabIndex = 1
        '
        'StampTextDialog3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(616, 486)
        Me.Controls.Add(Me.lblFontSizeTips)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tabText)
        Me.Controls.Add(Me.txtText)
        Me.Controls.Add(Me.btnKitei)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = "f_StampText_SizeOnTab"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "f_StampText_SeizeOnTab"
        Me.DefaultFormatMenu.ResumeLayout(False)
        Me.tabText.ResumeLayout(False)
        Me.FormatTab.ResumeLayout(False)
        Me.FormatTab.PerformLayout()
        CType(Me.trbPenTransparencyPer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbBrushTransparencyPer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SizeTab.ResumeLayout(False)
        Me.SizeTab.PerformLayout()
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
    Friend WithEvents AlignImageList As System.Windows.Forms.ImageList
    Private WithEvents btnOK As System.Windows.Forms.Button
    Private WithEvents btnCancel As System.Windows.Forms.Button
    Private WithEvents cboPen_Weight As System.Windows.Forms.ComboBox
    Private WithEvents cboFont_Size As System.Windows.Forms.ComboBox
    Private WithEvents rdoAlignLeft_VAlignTop As System.Windows.Forms.RadioButton
    Private WithEvents rdoAlignCenter_VAlignMiddle As System.Windows.Forms.RadioButton
    Private WithEvents rdoAlignRight_VAlignBottom As System.Windows.Forms.RadioButton
    Private WithEvents useFont_Name As FontListControl
    Private WithEvents lblFontSizeTips As System.Windows.Forms.Label
    Private WithEvents btnKitei As System.Windows.Forms.Button
    Friend WithEvents DefaultFormatMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SaveDefaultItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultFormatSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ResetDefaultItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents U_ColorList1 As ColorListControl
    Friend WithEvents HiddenContextMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TipProvider As System.Windows.Forms.ToolTip
    Friend WithEvents PenTransparencyLabel As System.Windows.Forms.Label
    Friend WithEvents BrushTransparencyLabel As System.Windows.Forms.Label
    Private WithEvents trbPenTransparencyPer As System.Windows.Forms.TrackBar
    Private WithEvents trbBrushTransparencyPer As System.Windows.Forms.TrackBar
    Friend WithEvents YUnitLabel As System.Windows.Forms.Label
    Friend WithEvents HeightCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents WidthCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents XUnitLabel As System.Windows.Forms.Label
    Friend WithEvents CenterDistanceLabel As System.Windows.Forms.Label
    Friend WithEvents OffsetXBox As UnitNumericUpDown
    Friend WithEvents OffsetYBox As UnitNumericUpDown
    Friend WithEvents HeightPercentBox As UnitNumericUpDown
    Friend WithEvents WidthPercentBox As UnitNumericUpDown
    Friend WithEvents HeightValueLabel As System.Windows.Forms.Label
    Friend WithEvents WidthValueLabel As System.Windows.Forms.Label
    Friend WithEvents ResetPercentButton As System.Windows.Forms.Button
    Friend WithEvents AspectRatioLabel As System.Windows.Forms.Label
    Friend WithEvents FormatSizeLabel As System.Windows.Forms.Label
    Friend WithEvents AngleBox As UnitNumericUpDown
    Friend WithEvents AngleLabel As System.Windows.Forms.Label
    Friend WithEvents tabText As System.Windows.Forms.TabControl
    Friend WithEvents FormatTab As System.Windows.Forms.TabPage
    Friend WithEvents SizeTab As System.Windows.Forms.TabPage
    Friend WithEvents LayoutSizeLabel As System.Windows.Forms.Label
    Friend WithEvents HeightSizeLabel As System.Windows.Forms.Label
    Friend WithEvents WidthSizeLabel As System.Windows.Forms.Label
    Friend WithEvents HeightTimesLabel As System.Windows.Forms.Label
    Friend WithEvents HeightEqualsLabel As System.Windows.Forms.Label
    Friend WithEvents WidthEqualsLabel As System.Windows.Forms.Label
    Friend WithEvents WidthTimesLabel As System.Windows.Forms.Label
    Friend WithEvents PenTransparencyValueLabel As System.Windows.Forms.Label
    Friend WithEvents BrushTransparencyValueLabel As System.Windows.Forms.Label
End Class
