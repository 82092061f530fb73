<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampTextForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampTextForm))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.DummyContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.grbFormat = New System.Windows.Forms.GroupBox()
        Me.PenTransparencyValue = New System.Windows.Forms.Label()
        Me.PenTransparencyLabel = New System.Windows.Forms.Label()
        Me.BrushTransparencyValue = New System.Windows.Forms.Label()
        Me.BrushTransparencyLabel = New System.Windows.Forms.Label()
        Me.AlignImages = New System.Windows.Forms.ImageList(Me.components)
        Me.chkBrush = New System.Windows.Forms.CheckBox()
        Me.cboFont_Size = New System.Windows.Forms.ComboBox()
        Me.chkPen = New System.Windows.Forms.CheckBox()
        Me.chkFont_V = New System.Windows.Forms.CheckBox()
        Me.cboPen_Weight = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.trbPenTransparencyPer = New System.Windows.Forms.TrackBar()
        Me.trbBrushTransparencyPer = New System.Windows.Forms.TrackBar()
        Me.lblFontSizeTips = New System.Windows.Forms.Label()
        Me.DefaultFormatMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SetDefaultItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultMenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetDefaultItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainSplit = New System.Windows.Forms.SplitContainer()
        Me.SettingsGroup = New System.Windows.Forms.GroupBox()
        Me.AngleSymbolLabel = New System.Windows.Forms.Label()
        Me.AngleCaptionLabel = New System.Windows.Forms.Label()
        Me.ImageOffsetNote = New System.Windows.Forms.Label()
        Me.RatioCaption = New System.Windows.Forms.Label()
        Me.BaseSizeCaption = New System.Windows.Forms.Label()
        Me.ResetRatioButton = New System.Windows.Forms.Button()
        Me.CenterPositionLabel = New System.Windows.Forms.Label()
        Me.XCaption = New System.Windows.Forms.Label()
        Me.YCaption = New System.Windows.Forms.Label()
        Me.HeightValueLabel = New System.Windows.Forms.Label()
        Me.WidthValueLabel = New System.Windows.Forms.Label()
        Me.HeightCaption = New System.Windows.Forms.Label()
        Me.WidthCaption = New System.Windows.Forms.Label()
        Me.ActualSizeNote = New System.Windows.Forms.Label()
        Me.HeightRatioCaption = New System.Windows.Forms.Label()
        Me.WidthRatioCaption = New System.Windows.Forms.Label()
        Me.FromFormatNote = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.U_ColorList1 = New selroTia.ColorListControl()
        Me.useFont_Name = New selroTia.FontListControl()
        Me.AngleUpDown = New selroTia.UnitNumericUpDown()
        Me.HeightPercent = New selroTia.UnitNumericUpDown()
        Me.WidthPercent = New selroTia.UnitNumericUpDown()
        Me.XOffset = New selroTia.UnitNumericUpDown()
        Me.YOffset = New selroTia.UnitNumericUpDown()
        Me.btnKitei = New System.Windows.Forms.Button()
        Me.OpenIconPicture = New System.Windows.Forms.PictureBox()
        Me.rdoAlignLeft_VAlignTop = New System.Windows.Forms.RadioButton()
        Me.rdoAlignCenter_VAlignMiddle = New System.Windows.Forms.RadioButton()
        Me.rdoAlignRight_VAlignBottom = New System.Windows.Forms.RadioButton()
        Me.btnPen_Color = New System.Windows.Forms.Button()
        Me.btnBrush_Color = New System.Windows.Forms.Button()
        Me.CloseIconPicture = New System.Windows.Forms.PictureBox()
        Me.grbFormat.SuspendLayout()
        CType(Me.trbPenTransparencyPer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbBrushTransparencyPer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DefaultFormatMenu.SuspendLayout()
        CType(Me.MainSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplit.Panel1.SuspendLayout()
        Me.MainSplit.Panel2.SuspendLayout()
        Me.MainSplit.SuspendLayout()
        Me.SettingsGroup.SuspendLayout()
        CType(Me.OpenIconPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CloseIconPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(544, 480)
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
        Me.btnCancel.Location = New System.Drawing.Point(634, 480)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 34)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(10, 10)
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
        Me.txtText.Location = New System.Drawing.Point(12, 37)
        Me.txtText.Margin = New System.Windows.Forms.Padding(10)
        Me.txtText.MinimumSize = New System.Drawing.Size(100, 30)
        Me.txtText.Multiline = True
        Me.txtText.Name = "txtText"
        Me.txtText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtText.Size = New System.Drawing.Size(470, 232)
        Me.txtText.TabIndex = 1
        '
        'DummyContextMenu
        '
        Me.DummyContextMenu.Name = "cmsDammyByTextbox"
        Me.DummyContextMenu.Size = New System.Drawing.Size(61, 4)
        '
        'grbFormat
        '
        Me.grbFormat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbFormat.Controls.Add(Me.PenTransparencyValue)
        Me.grbFormat.Controls.Add(Me.PenTransparencyLabel)
        Me.grbFormat.Controls.Add(Me.BrushTransparencyValue)
        Me.grbFormat.Controls.Add(Me.BrushTransparencyLabel)
        Me.grbFormat.Controls.Add(Me.U_ColorList1)
        Me.grbFormat.Controls.Add(Me.useFont_Name)
        Me.grbFormat.Controls.Add(Me.rdoAlignLeft_VAlignTop)
        Me.grbFormat.Controls.Add(Me.rdoAlignCenter_VAlignMiddle)
        Me.grbFormat.Controls.Add(Me.rdoAlignRight_VAlignBottom)
        Me.grbFormat.Controls.Add(Me.chkBrush)
        Me.grbFormat.Controls.Add(Me.cboFont_Size)
        Me.grbFormat.Controls.Add(Me.chkPen)
        Me.grbFormat.Controls.Add(Me.chkFont_V)
        Me.grbFormat.Controls.Add(Me.btnPen_Color)
        Me.grbFormat.Controls.Add(Me.cboPen_Weight)
        Me.grbFormat.Controls.Add(Me.Label6)
        Me.grbFormat.Controls.Add(Me.btnBrush_Color)
        Me.grbFormat.Controls.Add(Me.Label4)
        Me.grbFormat.Controls.Add(Me.Label3)
        Me.grbFormat.Controls.Add(Me.Label2)
        Me.grbFormat.Controls.Add(Me.trbPenTransparencyPer)
        Me.grbFormat.Controls.Add(Me.trbBrushTransparencyPer)
        Me.grbFormat.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grbFormat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grbFormat.Location = New System.Drawing.Point(13, 293)
        Me.grbFormat.Name = "grbFormat"
        Me.grbFormat.Size = New System.Drawing.Size(470, 170)
        Me.grbFormat.TabIndex = 3
        Me.grbFormat.TabStop = False
        '
        'PenTransparencyValue
        '
        Me.PenTransparencyValue.AutoSize = True
        Me.PenTransparencyValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PenTransparencyValue.Location = New System.Drawing.Point(381, 142)
        Me.PenTransparencyValue.Name = "lblPenTransparencyPer2"
        Me.PenTransparencyValue.Size = New System.Drawing.Size(25, 12)
        Me.PenTransparencyValue.TabIndex = 19
        Me.PenTransparencyValue.Text = "(0%)"
        '
        'PenTransparencyLabel
        '
        Me.PenTransparencyLabel.AutoSize = True
        Me.PenTransparencyLabel.Location = New System.Drawing.Point(192, 141)
        Me.PenTransparencyLabel.Name = "lblPenTransparencyPer1"
        Me.PenTransparencyLabel.Size = New System.Drawing.Size(41, 12)
        Me.PenTransparencyLabel.TabIndex = 19
        Me.PenTransparencyLabel.Text = "透明度"
        '
        'BrushTransparencyValue
        '
        Me.BrushTransparencyValue.AutoSize = True
        Me.BrushTransparencyValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BrushTransparencyValue.Location = New System.Drawing.Point(321, 113)
        Me.BrushTransparencyValue.Name = "lblBrushTransparencyPer2"
        Me.BrushTransparencyValue.Size = New System.Drawing.Size(25, 12)
        Me.BrushTransparencyValue.TabIndex = 17
        Me.BrushTransparencyValue.Text = "(0%)"
        '
        'BrushTransparencyLabel
        '
        Me.BrushTransparencyLabel.AutoSize = True
        Me.BrushTransparencyLabel.Location = New System.Drawing.Point(132, 113)
        Me.BrushTransparencyLabel.Name = "lblBrushTransparencyPer1"
        Me.BrushTransparencyLabel.Size = New System.Drawing.Size(41, 12)
        Me.BrushTransparencyLabel.TabIndex = 17
        Me.BrushTransparencyLabel.Text = "透明度"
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
        Me.chkBrush.Location = New System.Drawing.Point(22, 109)
        Me.chkBrush.Name = "chkBrush"
        Me.chkBrush.Size = New System.Drawing.Size(68, 22)
        Me.chkBrush.TabIndex = 10
        Me.chkBrush.Text = "塗潰し"
        Me.HelpTooltip.SetToolTip(Me.chkBrush, "文字を塗潰すにはチェックしてください。")
        Me.chkBrush.UseVisualStyleBackColor = True
        '
        'cboFont_Size
        '
        Me.cboFont_Size.ContextMenuStrip = Me.DummyContextMenu
        Me.cboFont_Size.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboFont_Size.FormattingEnabled = True
        Me.cboFont_Size.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboFont_Size.Location = New System.Drawing.Point(97, 54)
        Me.cboFont_Size.Name = "cboFont_Size"
        Me.cboFont_Size.Size = New System.Drawing.Size(61, 20)
        Me.cboFont_Size.TabIndex = 4
        Me.HelpTooltip.SetToolTip(Me.cboFont_Size, "（このツールチップはコードから設定）")
        '
        'chkPen
        '
        Me.chkPen.FlatAppearance.BorderSize = 0
        Me.chkPen.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.chkPen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.chkPen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.chkPen.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkPen.Location = New System.Drawing.Point(22, 137)
        Me.chkPen.Name = "chkPen"
        Me.chkPen.Size = New System.Drawing.Size(69, 22)
        Me.chkPen.TabIndex = 12
        Me.chkPen.Text = "縁取り"
        Me.HelpTooltip.SetToolTip(Me.chkPen, "文字を縁取りするにはチェックしてください。")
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
        Me.chkFont_V.Location = New System.Drawing.Point(398, 29)
        Me.chkFont_V.Name = "chkFont_V"
        Me.chkFont_V.Size = New System.Drawing.Size(66, 22)
        Me.chkFont_V.TabIndex = 9
        Me.chkFont_V.Text = "縦書き"
        Me.HelpTooltip.SetToolTip(Me.chkFont_V, "文字を縦書きにする場合にチェックしてください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（半角の英数カナ文字は、横向きのまま９０度回転した配置となります。）")
        Me.chkFont_V.UseVisualStyleBackColor = True
        '
        'cboPen_Weight
        '
        Me.cboPen_Weight.ContextMenuStrip = Me.DummyContextMenu
        Me.cboPen_Weight.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboPen_Weight.FormattingEnabled = True
        Me.cboPen_Weight.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboPen_Weight.Location = New System.Drawing.Point(98, 139)
        Me.cboPen_Weight.Name = "cboPen_Weight"
        Me.cboPen_Weight.Size = New System.Drawing.Size(60, 20)
        Me.cboPen_Weight.TabIndex = 13
        Me.HelpTooltip.SetToolTip(Me.cboPen_Weight, "（このツールチップはコードから設定）")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 17)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "書式"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(20, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 12)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "文字揃え"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(20, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "サイズ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(20, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "フォント"
        '
        'trbPenTransparencyPer
        '
        Me.trbPenTransparencyPer.Location = New System.Drawing.Point(236, 137)
        Me.trbPenTransparencyPer.Maximum = 100
        Me.trbPenTransparencyPer.Name = "trbPenTransparencyPer"
        Me.trbPenTransparencyPer.Size = New System.Drawing.Size(139, 45)
        Me.trbPenTransparencyPer.TabIndex = 18
        Me.trbPenTransparencyPer.TickFrequency = 16
        '
        'trbBrushTransparencyPer
        '
        Me.trbBrushTransparencyPer.Location = New System.Drawing.Point(176, 109)
        Me.trbBrushTransparencyPer.Maximum = 100
        Me.trbBrushTransparencyPer.Name = "trbBrushTransparencyPer"
        Me.trbBrushTransparencyPer.Size = New System.Drawing.Size(139, 45)
        Me.trbBrushTransparencyPer.TabIndex = 16
        Me.trbBrushTransparencyPer.TickFrequency = 16
        '
        'lblFontSizeTips
        '
        Me.lblFontSizeTips.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFontSizeTips.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFontSizeTips.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.lblFontSizeTips.Location = New System.Drawing.Point(70, 279)
        Me.lblFontSizeTips.Name = "lblFontSizeTips"
        Me.lblFontSizeTips.Size = New System.Drawing.Size(412, 22)
        Me.lblFontSizeTips.TabIndex = 2
        Me.lblFontSizeTips.Text = "※指定フォントサイズより大き目／小さ目に表示しています"
        Me.lblFontSizeTips.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DefaultFormatMenu
        '
        Me.DefaultFormatMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetDefaultItem, Me.DefaultMenuSeparator, Me.ResetDefaultItem})
        Me.DefaultFormatMenu.Name = "cmsKitei"
        Me.DefaultFormatMenu.Size = New System.Drawing.Size(287, 54)
        '
        'SetDefaultItem
        '
        Me.SetDefaultItem.Name = "cmsKitei_Set"
        Me.SetDefaultItem.Size = New System.Drawing.Size(286, 22)
        Me.SetDefaultItem.Text = "現在の書式を既定値として記憶する(&S)"
        '
        'DefaultMenuSeparator
        '
        Me.DefaultMenuSeparator.Name = "cmsKitei_Split1"
        Me.DefaultMenuSeparator.Size = New System.Drawing.Size(283, 6)
        '
        'ResetDefaultItem
        '
        Me.ResetDefaultItem.Name = "cmsKitei_Reset"
        Me.ResetDefaultItem.Size = New System.Drawing.Size(286, 22)
        Me.ResetDefaultItem.Text = "リセット(&R)"
        '
        'MainSplit
        '
        Me.MainSplit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainSplit.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.MainSplit.IsSplitterFixed = True
        Me.MainSplit.Location = New System.Drawing.Point(2, 3)
        Me.MainSplit.Margin = New System.Windows.Forms.Padding(0)
        Me.MainSplit.Name = "spc1"
        '
        'MainSplit.Panel1
        '
        Me.MainSplit.Panel1.Controls.Add(Me.OpenIconPicture)
        Me.MainSplit.Panel1.Controls.Add(Me.Label1)
        Me.MainSplit.Panel1.Controls.Add(Me.txtText)
        Me.MainSplit.Panel1.Controls.Add(Me.grbFormat)
        Me.MainSplit.Panel1.Controls.Add(Me.lblFontSizeTips)
        '
        'MainSplit.Panel2
        '
        Me.MainSplit.Panel2.Controls.Add(Me.CloseIconPicture)
        Me.MainSplit.Panel2.Controls.Add(Me.SettingsGroup)
        Me.MainSplit.Panel2MinSize = 0
        Me.MainSplit.Size = New System.Drawing.Size(723, 471)
        Me.MainSplit.SplitterDistance = 497
        Me.MainSplit.TabIndex = 8
        '
        'SettingsGroup
        '
        Me.SettingsGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SettingsGroup.Controls.Add(Me.AngleUpDown)
        Me.SettingsGroup.Controls.Add(Me.AngleSymbolLabel)
        Me.SettingsGroup.Controls.Add(Me.AngleCaptionLabel)
        Me.SettingsGroup.Controls.Add(Me.ImageOffsetNote)
        Me.SettingsGroup.Controls.Add(Me.RatioCaption)
        Me.SettingsGroup.Controls.Add(Me.BaseSizeCaption)
        Me.SettingsGroup.Controls.Add(Me.ResetRatioButton)
        Me.SettingsGroup.Controls.Add(Me.CenterPositionLabel)
        Me.SettingsGroup.Controls.Add(Me.XCaption)
        Me.SettingsGroup.Controls.Add(Me.HeightPercent)
        Me.SettingsGroup.Controls.Add(Me.YCaption)
        Me.SettingsGroup.Controls.Add(Me.WidthPercent)
        Me.SettingsGroup.Controls.Add(Me.XOffset)
        Me.SettingsGroup.Controls.Add(Me.HeightValueLabel)
        Me.SettingsGroup.Controls.Add(Me.YOffset)
        Me.SettingsGroup.Controls.Add(Me.WidthValueLabel)
        Me.SettingsGroup.Controls.Add(Me.HeightCaption)
        Me.SettingsGroup.Controls.Add(Me.WidthCaption)
        Me.SettingsGroup.Controls.Add(Me.ActualSizeNote)
        Me.SettingsGroup.Controls.Add(Me.HeightRatioCaption)
        Me.SettingsGroup.Controls.Add(Me.WidthRatioCaption)
        Me.SettingsGroup.Controls.Add(Me.FromFormatNote)
        Me.SettingsGroup.Controls.Add(Me.Label5)
        Me.SettingsGroup.Location = New System.Drawing.Point(3, 10)
        Me.SettingsGroup.Name = "GroupBox1"
        Me.SettingsGroup.Size = New System.Drawing.Size(190, 453)
        Me.SettingsGroup.TabIndex = 0
        Me.SettingsGroup.TabStop = False
        '
        'AngleSymbolLabel
        '
        Me.AngleSymbolLabel.AutoSize = True
        Me.AngleSymbolLabel.Location = New System.Drawing.Point(48, 425)
        Me.AngleSymbolLabel.Name = "lblAngle2"
        Me.AngleSymbolLabel.Size = New System.Drawing.Size(17, 12)
        Me.AngleSymbolLabel.TabIndex = 22
        Me.AngleSymbolLabel.Text = "θ"
        '
        'AngleCaptionLabel
        '
        Me.AngleCaptionLabel.AutoSize = True
        Me.AngleCaptionLabel.Location = New System.Drawing.Point(13, 399)
        Me.AngleCaptionLabel.Name = "lblAngle1"
        Me.AngleCaptionLabel.Size = New System.Drawing.Size(53, 12)
        Me.AngleCaptionLabel.TabIndex = 21
        Me.AngleCaptionLabel.Text = "配置角度"
        '
        'ImageOffsetNote
        '
        Me.ImageOffsetNote.AutoSize = True
        Me.ImageOffsetNote.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ImageOffsetNote.ForeColor = System.Drawing.Color.Gray
        Me.ImageOffsetNote.Location = New System.Drawing.Point(26, 319)
        Me.ImageOffsetNote.Name = "Label18"
        Me.ImageOffsetNote.Size = New System.Drawing.Size(118, 11)
        Me.ImageOffsetNote.TabIndex = 20
        Me.ImageOffsetNote.Text = "（画像の左上からの距離）"
        Me.ImageOffsetNote.Visible = False
        '
        'RatioCaption
        '
        Me.RatioCaption.AutoSize = True
        Me.RatioCaption.Location = New System.Drawing.Point(13, 152)
        Me.RatioCaption.Name = "Label17"
        Me.RatioCaption.Size = New System.Drawing.Size(65, 12)
        Me.RatioCaption.TabIndex = 19
        Me.RatioCaption.Text = "配置寸法比"
        '
        'BaseSizeCaption
        '
        Me.BaseSizeCaption.AutoSize = True
        Me.BaseSizeCaption.Location = New System.Drawing.Point(13, 40)
        Me.BaseSizeCaption.Name = "Label16"
        Me.BaseSizeCaption.Size = New System.Drawing.Size(53, 12)
        Me.BaseSizeCaption.TabIndex = 18
        Me.BaseSizeCaption.Text = "基本寸法"
        '
        'ResetRatioButton
        '
        Me.ResetRatioButton.Location = New System.Drawing.Point(73, 251)
        Me.ResetRatioButton.Name = "btnPerReset"
        Me.ResetRatioButton.Size = New System.Drawing.Size(78, 23)
        Me.ResetRatioButton.TabIndex = 17
        Me.ResetRatioButton.Text = "比率リセット"
        Me.ResetRatioButton.UseVisualStyleBackColor = True
        '
        'CenterPositionLabel
        '
        Me.CenterPositionLabel.AutoSize = True
        Me.CenterPositionLabel.Location = New System.Drawing.Point(16, 297)
        Me.CenterPositionLabel.Name = "Label7"
        Me.CenterPositionLabel.Size = New System.Drawing.Size(53, 12)
        Me.CenterPositionLabel.TabIndex = 2
        Me.CenterPositionLabel.Text = "中心位置"
        Me.CenterPositionLabel.Visible = False
        '
        'XCaption
        '
        Me.XCaption.AutoSize = True
        Me.XCaption.Location = New System.Drawing.Point(52, 339)
        Me.XCaption.Name = "Label8"
        Me.XCaption.Size = New System.Drawing.Size(12, 12)
        Me.XCaption.TabIndex = 3
        Me.XCaption.Text = "X"
        Me.XCaption.Visible = False
        '
        'YCaption
        '
        Me.YCaption.AutoSize = True
        Me.YCaption.Location = New System.Drawing.Point(52, 364)
        Me.YCaption.Name = "Label12"
        Me.YCaption.Size = New System.Drawing.Size(12, 12)
        Me.YCaption.TabIndex = 7
        Me.YCaption.Text = "Y"
        Me.YCaption.Visible = False
        '
        'HeightValueLabel
        '
        Me.HeightValueLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HeightValueLabel.Location = New System.Drawing.Point(73, 107)
        Me.HeightValueLabel.Name = "lblHeight"
        Me.HeightValueLabel.Size = New System.Drawing.Size(79, 19)
        Me.HeightValueLabel.TabIndex = 14
        Me.HeightValueLabel.Text = "Label17"
        Me.HeightValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'WidthValueLabel
        '
        Me.WidthValueLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WidthValueLabel.Location = New System.Drawing.Point(73, 83)
        Me.WidthValueLabel.Name = "lblWidth"
        Me.WidthValueLabel.Size = New System.Drawing.Size(79, 19)
        Me.WidthValueLabel.TabIndex = 13
        Me.WidthValueLabel.Text = "Label16"
        Me.WidthValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HeightCaption
        '
        Me.HeightCaption.AutoSize = True
        Me.HeightCaption.Location = New System.Drawing.Point(49, 225)
        Me.HeightCaption.Name = "Label14"
        Me.HeightCaption.Size = New System.Drawing.Size(17, 12)
        Me.HeightCaption.TabIndex = 10
        Me.HeightCaption.Text = "高"
        '
        'WidthCaption
        '
        Me.WidthCaption.AutoSize = True
        Me.WidthCaption.Location = New System.Drawing.Point(49, 201)
        Me.WidthCaption.Name = "Label15"
        Me.WidthCaption.Size = New System.Drawing.Size(17, 12)
        Me.WidthCaption.TabIndex = 9
        Me.WidthCaption.Text = "幅"
        '
        'ActualSizeNote
        '
        Me.ActualSizeNote.AutoSize = True
        Me.ActualSizeNote.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ActualSizeNote.ForeColor = System.Drawing.Color.Gray
        Me.ActualSizeNote.Location = New System.Drawing.Point(23, 176)
        Me.ActualSizeNote.Name = "Label13"
        Me.ActualSizeNote.Size = New System.Drawing.Size(151, 11)
        Me.ActualSizeNote.TabIndex = 8
        Me.ActualSizeNote.Text = "（実際に配置する際の寸法比率）"
        '
        'HeightRatioCaption
        '
        Me.HeightRatioCaption.AutoSize = True
        Me.HeightRatioCaption.Location = New System.Drawing.Point(49, 110)
        Me.HeightRatioCaption.Name = "Label11"
        Me.HeightRatioCaption.Size = New System.Drawing.Size(17, 12)
        Me.HeightRatioCaption.TabIndex = 6
        Me.HeightRatioCaption.Text = "高"
        '
        'WidthRatioCaption
        '
        Me.WidthRatioCaption.AutoSize = True
        Me.WidthRatioCaption.Location = New System.Drawing.Point(49, 86)
        Me.WidthRatioCaption.Name = "Label10"
        Me.WidthRatioCaption.Size = New System.Drawing.Size(17, 12)
        Me.WidthRatioCaption.TabIndex = 5
        Me.WidthRatioCaption.Text = "幅"
        '
        'FromFormatNote
        '
        Me.FromFormatNote.AutoSize = True
        Me.FromFormatNote.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FromFormatNote.ForeColor = System.Drawing.Color.Gray
        Me.FromFormatNote.Location = New System.Drawing.Point(23, 61)
        Me.FromFormatNote.Name = "Label9"
        Me.FromFormatNote.Size = New System.Drawing.Size(120, 11)
        Me.FromFormatNote.TabIndex = 4
        Me.FromFormatNote.Text = "（書式から決まる幅と高さ）"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 17)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "サイズ"
        '
        'U_ColorList1
        '
        Me.U_ColorList1.ContextMenuStrip = Me.DummyContextMenu
        Me.U_ColorList1.Location = New System.Drawing.Point(411, 116)
        Me.U_ColorList1.Name = "U_ColorList1"
        Me.U_ColorList1.Size = New System.Drawing.Size(44, 20)
        Me.U_ColorList1.TabIndex = 15
        Me.U_ColorList1.Visible = False
        '
        'useFont_Name
        '
        Me.useFont_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.useFont_Name.ContextMenuStrip = Me.DummyContextMenu
        Me.useFont_Name.Location = New System.Drawing.Point(97, 29)
        Me.useFont_Name.Name = "useFont_Name"
        Me.useFont_Name.Size = New System.Drawing.Size(286, 20)
        Me.useFont_Name.TabIndex = 2
        Me.HelpTooltip.SetToolTip(Me.useFont_Name, "フォント一覧から選択してください。")
        '
        'AngleUpDown
        '
        Me.AngleUpDown.BackColor = System.Drawing.SystemColors.Window
        Me.AngleUpDown.ExtendRange = True
        Me.AngleUpDown.DecimalPlaces = 1
        Me.AngleUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AngleUpDown.Location = New System.Drawing.Point(72, 425)
        Me.AngleUpDown.MaximumValue = New Decimal(New Integer() {3599, 0, 0, 65536})
        Me.AngleUpDown.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.AngleUpDown.Name = "unupAngle"
        Me.AngleUpDown.Size = New System.Drawing.Size(79, 19)
        Me.AngleUpDown.TabIndex = 23
        Me.AngleUpDown.UnitText = "°"
        Me.AngleUpDown.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'HeightPercent
        '
        Me.HeightPercent.BackColor = System.Drawing.SystemColors.Window
        Me.HeightPercent.DecimalPlaces = 1
        Me.HeightPercent.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HeightPercent.Location = New System.Drawing.Point(73, 222)
        Me.HeightPercent.MaximumValue = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.HeightPercent.MinimumValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HeightPercent.Name = "unupHeightPer"
        Me.HeightPercent.Size = New System.Drawing.Size(79, 19)
        Me.HeightPercent.TabIndex = 16
        Me.HeightPercent.UnitText = "%"
        Me.HeightPercent.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'WidthPercent
        '
        Me.WidthPercent.BackColor = System.Drawing.SystemColors.Window
        Me.WidthPercent.DecimalPlaces = 1
        Me.WidthPercent.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.WidthPercent.Location = New System.Drawing.Point(73, 198)
        Me.WidthPercent.MaximumValue = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.WidthPercent.MinimumValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.WidthPercent.Name = "unupWidthPer"
        Me.WidthPercent.Size = New System.Drawing.Size(79, 19)
        Me.WidthPercent.TabIndex = 15
        Me.WidthPercent.UnitText = "%"
        Me.WidthPercent.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'XOffset
        '
        Me.XOffset.BackColor = System.Drawing.SystemColors.Window
        Me.XOffset.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.XOffset.Location = New System.Drawing.Point(75, 336)
        Me.XOffset.MaximumValue = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.XOffset.MinimumValue = New Decimal(New Integer() {65536, 0, 0, -2147483648})
        Me.XOffset.Name = "unupX"
        Me.XOffset.Size = New System.Drawing.Size(79, 19)
        Me.XOffset.TabIndex = 11
        Me.XOffset.UnitText = "px"
        Me.XOffset.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.XOffset.Visible = False
        '
        'YOffset
        '
        Me.YOffset.BackColor = System.Drawing.SystemColors.Window
        Me.YOffset.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.YOffset.Location = New System.Drawing.Point(75, 361)
        Me.YOffset.MaximumValue = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.YOffset.MinimumValue = New Decimal(New Integer() {65536, 0, 0, -2147483648})
        Me.YOffset.Name = "unupY"
        Me.YOffset.Size = New System.Drawing.Size(79, 19)
        Me.YOffset.TabIndex = 12
        Me.YOffset.UnitText = "px"
        Me.YOffset.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.YOffset.Visible = False
        '
        'btnKitei
        '
        Me.btnKitei.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnKitei.Image = CType(resources.GetObject("btnKitei.Image"), System.Drawing.Image)
        Me.btnKitei.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnKitei.Location = New System.Drawing.Point(16, 480)
        Me.btnKitei.Name = "btnKitei"
        Me.btnKitei.Size = New System.Drawing.Size(143, 35)
        Me.btnKitei.TabIndex = 4
        Me.btnKitei.Text = "既定の書式として記憶"
        Me.HelpTooltip.SetToolTip(Me.btnKitei, "現在の [書式] を既定値として記憶します。")
        Me.btnKitei.UseVisualStyleBackColor = True
        '
        'OpenIconPicture
        '
        Me.OpenIconPicture.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OpenIconPicture.Image = CType(Global.PanelImages.ImageResources.PosAndSizeOpenNormal, System.Drawing.Image)
        Me.OpenIconPicture.Location = New System.Drawing.Point(438, 10)
        Me.OpenIconPicture.Name = "picPosAndSize_Open"
        Me.OpenIconPicture.Size = New System.Drawing.Size(44, 12)
        Me.OpenIconPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.OpenIconPicture.TabIndex = 4
        Me.OpenIconPicture.TabStop = False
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
        Me.rdoAlignLeft_VAlignTop.Location = New System.Drawing.Point(97, 80)
        Me.rdoAlignLeft_VAlignTop.Name = "rdoAlignLeft_VAlignTop"
        Me.rdoAlignLeft_VAlignTop.Size = New System.Drawing.Size(23, 22)
        Me.rdoAlignLeft_VAlignTop.TabIndex = 6
        Me.rdoAlignLeft_VAlignTop.TabStop = True
        Me.HelpTooltip.SetToolTip(Me.rdoAlignLeft_VAlignTop, "左揃え（縦書きの時は上揃え）")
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
        Me.rdoAlignCenter_VAlignMiddle.Location = New System.Drawing.Point(121, 80)
        Me.rdoAlignCenter_VAlignMiddle.Name = "rdoAlignCenter_VAlignMiddle"
        Me.rdoAlignCenter_VAlignMiddle.Size = New System.Drawing.Size(23, 22)
        Me.rdoAlignCenter_VAlignMiddle.TabIndex = 7
        Me.HelpTooltip.SetToolTip(Me.rdoAlignCenter_VAlignMiddle, "中央揃え")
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
        Me.rdoAlignRight_VAlignBottom.Location = New System.Drawing.Point(145, 80)
        Me.rdoAlignRight_VAlignBottom.Name = "rdoAlignRight_VAlignBottom"
        Me.rdoAlignRight_VAlignBottom.Size = New System.Drawing.Size(23, 22)
        Me.rdoAlignRight_VAlignBottom.TabIndex = 8
        Me.HelpTooltip.SetToolTip(Me.rdoAlignRight_VAlignBottom, "右揃え（縦書きの時は下揃え）")
        Me.rdoAlignRight_VAlignBottom.UseVisualStyleBackColor = True
        '
        'btnPen_Color
        '
        Me.btnPen_Color.BackColor = System.Drawing.Color.Black
        Me.btnPen_Color.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPen_Color.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnPen_Color.Image = CType(resources.GetObject("btnPen_Color.Image"), System.Drawing.Image)
        Me.btnPen_Color.Location = New System.Drawing.Point(164, 137)
        Me.btnPen_Color.Name = "btnPen_Color"
        Me.btnPen_Color.Size = New System.Drawing.Size(22, 22)
        Me.btnPen_Color.TabIndex = 14
        Me.HelpTooltip.SetToolTip(Me.btnPen_Color, "文字縁取りの線色を設定します。")
        Me.btnPen_Color.UseVisualStyleBackColor = False
        '
        'btnBrush_Color
        '
        Me.btnBrush_Color.BackColor = System.Drawing.Color.Black
        Me.btnBrush_Color.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBrush_Color.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnBrush_Color.Image = CType(resources.GetObject("btnBrush_Color.Image"), System.Drawing.Image)
        Me.btnBrush_Color.Location = New System.Drawing.Point(97, 109)
        Me.btnBrush_Color.Name = "btnBrush_Color"
        Me.btnBrush_Color.Size = New System.Drawing.Size(22, 22)
        Me.btnBrush_Color.TabIndex = 11
        Me.HelpTooltip.SetToolTip(Me.btnBrush_Color, "文字塗潰し色を設定します。")
        Me.btnBrush_Color.UseVisualStyleBackColor = False
        '
        'CloseIconPicture
        '
        Me.CloseIconPicture.Image = CType(Global.PanelImages.ImageResources.PosAndSizeCloseNormal, System.Drawing.Image)
        Me.CloseIconPicture.Location = New System.Drawing.Point(206, 10)
        Me.CloseIconPicture.Name = "picPosAndSize_Close"
        Me.CloseIconPicture.Size = New System.Drawing.Size(13, 15)
        Me.CloseIconPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CloseIconPicture.TabIndex = 1
        Me.CloseIconPicture.TabStop = False
        '
        'StampTextForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(726, 525)
        Me.Controls.Add(Me.btnKitei)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.MainSplit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MinimumSize = New System.Drawing.Size(660, 560)
        Me.Name = "f_StampText_SizeOnSide"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "f_StampText_SizeOnSide"
        Me.grbFormat.ResumeLayout(False)
        Me.grbFormat.PerformLayout()
        CType(Me.trbPenTransparencyPer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbBrushTransparencyPer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DefaultFormatMenu.ResumeLayout(False)
        Me.MainSplit.Panel1.ResumeLayout(False)
        Me.MainSplit.Panel1.PerformLayout()
        Me.MainSplit.Panel2.ResumeLayout(False)
        Me.MainSplit.Panel2.PerformLayout()
        CType(Me.MainSplit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplit.ResumeLayout(False)
        Me.SettingsGroup.ResumeLayout(False)
        Me.SettingsGroup.PerformLayout()
        CType(Me.OpenIconPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CloseIconPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents txtText As System.Windows.Forms.TextBox
    Private WithEvents grbFormat As System.Windows.Forms.GroupBox
    Private WithEvents btnBrush_Color As System.Windows.Forms.Button
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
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
    Private WithEvents useFont_Name As FontListControl
    Private WithEvents lblFontSizeTips As System.Windows.Forms.Label
    Private WithEvents btnKitei As System.Windows.Forms.Button
    Friend WithEvents DefaultFormatMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SetDefaultItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ResetDefaultItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents U_ColorList1 As ColorListControl
    Friend WithEvents DummyContextMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents HelpTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents PenTransparencyLabel As System.Windows.Forms.Label
    Friend WithEvents BrushTransparencyLabel As System.Windows.Forms.Label
    Private WithEvents trbPenTransparencyPer As System.Windows.Forms.TrackBar
    Private WithEvents trbBrushTransparencyPer As System.Windows.Forms.TrackBar
    Friend WithEvents MainSplit As System.Windows.Forms.SplitContainer
    Friend WithEvents SettingsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents HeightCaption As System.Windows.Forms.Label
    Friend WithEvents WidthCaption As System.Windows.Forms.Label
    Friend WithEvents ActualSizeNote As System.Windows.Forms.Label
    Friend WithEvents YCaption As System.Windows.Forms.Label
    Friend WithEvents HeightRatioCaption As System.Windows.Forms.Label
    Friend WithEvents WidthRatioCaption As System.Windows.Forms.Label
    Friend WithEvents FromFormatNote As System.Windows.Forms.Label
    Friend WithEvents XCaption As System.Windows.Forms.Label
    Friend WithEvents CenterPositionLabel As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents XOffset As UnitNumericUpDown
    Friend WithEvents YOffset As UnitNumericUpDown
    Friend WithEvents HeightPercent As UnitNumericUpDown
    Friend WithEvents WidthPercent As UnitNumericUpDown
    Friend WithEvents HeightValueLabel As System.Windows.Forms.Label
    Friend WithEvents WidthValueLabel As System.Windows.Forms.Label
    Friend WithEvents ResetRatioButton As System.Windows.Forms.Button
    Friend WithEvents RatioCaption As System.Windows.Forms.Label
    Friend WithEvents BaseSizeCaption As System.Windows.Forms.Label
    Friend WithEvents ImageOffsetNote As System.Windows.Forms.Label
    Friend WithEvents AngleUpDown As UnitNumericUpDown
    Friend WithEvents AngleSymbolLabel As System.Windows.Forms.Label
    Friend WithEvents AngleCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents OpenIconPicture As System.Windows.Forms.PictureBox
    Friend WithEvents CloseIconPicture As System.Windows.Forms.PictureBox
    Friend WithEvents PenTransparencyValue As System.Windows.Forms.Label
    Friend WithEvents BrushTransparencyValue As System.Windows.Forms.Label
End Class
