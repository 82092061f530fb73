Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Text
Imports System.Text.RegularExpressions      '正規表現
Imports System.Media                        '再生機能


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.OpenImageDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveImageDialog = New System.Windows.Forms.SaveFileDialog
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer
        Me.SwatchPicture22 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture23 = New System.Windows.Forms.PictureBox
        Me.DesignOwnerPanel = New System.Windows.Forms.Panel
        Me.DesignEditor = New FabricImageEditor
        Me.SwatchPicture19 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture20 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture21 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture17 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture15 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture14 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture11 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture18 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture12 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture13 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture01 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture02 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture03 = New System.Windows.Forms.PictureBox
        Me.SwatchContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.ToolMenuItem07 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem08 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem01 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem02 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem03 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem09 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparator01 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparator02 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparator03 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparator04 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolMenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem04 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem05 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem06 = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageEditMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageEditPaintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageEditSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ImageEditBrowseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageDropPanel = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem16 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem18 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem17 = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SizeB4MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeB4LandscapeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeB4PortraitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.SizeA3MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeA3LandscapeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeA3PortraitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.SizeA2MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeA2LandscapeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeA2PortraitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.SizeA2NoColorMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeA2NLandscapeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeA2NPortraitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampInsertTextMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampInsertTextFromContextMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampEditTextMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.StampCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampPasteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampPasteFromContextMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.StampOrderMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampOrderTopMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampOrderFrontMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampOrderSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.StampOrderBackMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampOrderLastMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.StampDeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.StampListViewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem19 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolMenuItem20 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpOnePointMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolSeparator05 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpAboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SwatchPicture09 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture08 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture07 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture06 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture05 = New System.Windows.Forms.PictureBox
        Me.SwatchPicture04 = New System.Windows.Forms.PictureBox
        Me.ImageLoadWorker = New System.ComponentModel.BackgroundWorker
        Me.SwatchPicture10 = New System.Windows.Forms.PictureBox
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.SwatchPicture16 = New System.Windows.Forms.PictureBox
        Me.RedoPictureBox = New System.Windows.Forms.PictureBox
        Me.UndoPictureBox = New System.Windows.Forms.PictureBox
        Me.ImageEditContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.StampContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuShowPictureBox = New System.Windows.Forms.PictureBox
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        CType(Me.SwatchPicture22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DesignOwnerPanel.SuspendLayout()
        CType(Me.SwatchPicture19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture03, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu.SuspendLayout()
        CType(Me.SwatchPicture09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RedoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UndoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuShowPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenImageDialog
        '
        Me.OpenImageDialog.FileName = "OpenFileDialog1"
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainSplitContainer.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.MainSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.MainSplitContainer.IsSplitterFixed = True
        Me.MainSplitContainer.Location = New System.Drawing.Point(0, 78)
        Me.MainSplitContainer.Margin = New System.Windows.Forms.Padding(0)
        Me.MainSplitContainer.Name = "SplitContainer2"
        '
        'MainSplitContainer.Panel1
        '
        Me.MainSplitContainer.Panel1.BackColor = System.Drawing.Color.Silver
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SwatchPicture22)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.SwatchPicture23)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.DesignOwnerPanel)
        '
        'MainSplitContainer.Panel2
        '
        Me.MainSplitContainer.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.MainSplitContainer.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SwatchPicture19)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SwatchPicture20)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SwatchPicture21)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SwatchPicture17)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SwatchPicture15)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SwatchPicture14)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SwatchPicture11)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SwatchPicture18)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SwatchPicture12)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SwatchPicture13)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SwatchPicture01)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SwatchPicture02)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SwatchPicture03)
        Me.MainSplitContainer.Size = New System.Drawing.Size(1007, 637)
        Me.MainSplitContainer.SplitterDistance = 838
        Me.MainSplitContainer.SplitterWidth = 1
        Me.MainSplitContainer.TabIndex = 2
        '
        'SwatchPicture22
        '
        Me.SwatchPicture22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SwatchPicture22.Image = Global.PanelImages.ImageResources.ZoomMinusNormal
        Me.SwatchPicture22.Location = New System.Drawing.Point(796, 6)
        Me.SwatchPicture22.Name = "picZoomReset"
        Me.SwatchPicture22.Size = New System.Drawing.Size(15, 15)
        Me.SwatchPicture22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture22.TabIndex = 6
        Me.SwatchPicture22.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture22, "画面のズームをリセットします")
        '
        'SwatchPicture23
        '
        Me.SwatchPicture23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SwatchPicture23.Image = Global.PanelImages.ImageResources.ZoomPlusNormal
        Me.SwatchPicture23.Location = New System.Drawing.Point(778, 6)
        Me.SwatchPicture23.Name = "picZoomPlus"
        Me.SwatchPicture23.Size = New System.Drawing.Size(15, 15)
        Me.SwatchPicture23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture23.TabIndex = 4
        Me.SwatchPicture23.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture23, "画面をズームします")
        '
        'DesignOwnerPanel
        '
        Me.DesignOwnerPanel.AutoScroll = True
        Me.DesignOwnerPanel.Controls.Add(Me.DesignEditor)
        Me.DesignOwnerPanel.Location = New System.Drawing.Point(376, 40)
        Me.DesignOwnerPanel.Name = "pnlDesignOwner"
        Me.DesignOwnerPanel.Size = New System.Drawing.Size(335, 314)
        Me.DesignOwnerPanel.TabIndex = 7
        '
        'DesignEditor
        '
        Me.DesignEditor.AllowDrop = True
        Me.DesignEditor.BackColor = System.Drawing.Color.White
        Me.DesignEditor.Location = New System.Drawing.Point(38, 40)
        Me.DesignEditor.Name = "U_Design1"
        Me.DesignEditor.Size = New System.Drawing.Size(166, 169)
        Me.DesignEditor.TabIndex = 3
        '
        'SwatchPicture19
        '
        Me.SwatchPicture19.Image = CType(resources.GetObject("picBackground_Stamp.Image"), System.Drawing.Image)
        Me.SwatchPicture19.Location = New System.Drawing.Point(0, 464)
        Me.SwatchPicture19.Name = "picBackground_Stamp"
        Me.SwatchPicture19.Size = New System.Drawing.Size(145, 43)
        Me.SwatchPicture19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture19.TabIndex = 12
        Me.SwatchPicture19.TabStop = False
        '
        'SwatchPicture20
        '
        Me.SwatchPicture20.Image = CType(resources.GetObject("picBackground_Size.Image"), System.Drawing.Image)
        Me.SwatchPicture20.Location = New System.Drawing.Point(0, 0)
        Me.SwatchPicture20.Name = "picBackground_Size"
        Me.SwatchPicture20.Size = New System.Drawing.Size(145, 43)
        Me.SwatchPicture20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture20.TabIndex = 12
        Me.SwatchPicture20.TabStop = False
        '
        'SwatchPicture21
        '
        Me.SwatchPicture21.Image = CType(resources.GetObject("picBackground_Type.Image"), System.Drawing.Image)
        Me.SwatchPicture21.Location = New System.Drawing.Point(0, 155)
        Me.SwatchPicture21.Name = "picBackground_Type"
        Me.SwatchPicture21.Size = New System.Drawing.Size(145, 43)
        Me.SwatchPicture21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture21.TabIndex = 12
        Me.SwatchPicture21.TabStop = False
        '
        'SwatchPicture17
        '
        Me.SwatchPicture17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.SwatchPicture17.Image = Global.PanelImages.ImageResources.AddTextNormal
        Me.SwatchPicture17.Location = New System.Drawing.Point(5, 507)
        Me.SwatchPicture17.Name = "picStamp_Insert_Text"
        Me.SwatchPicture17.Size = New System.Drawing.Size(131, 76)
        Me.SwatchPicture17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture17.TabIndex = 11
        Me.SwatchPicture17.TabStop = False
        '
        'SwatchPicture15
        '
        Me.SwatchPicture15.Image = Global.PanelImages.ImageResources.Size3LNormal
        Me.SwatchPicture15.Location = New System.Drawing.Point(112, 131)
        Me.SwatchPicture15.Name = "picPaperSize3L"
        Me.SwatchPicture15.Size = New System.Drawing.Size(56, 56)
        Me.SwatchPicture15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture15.TabIndex = 9
        Me.SwatchPicture15.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture15, "A2ノビ用紙に対応したサイズ")
        '
        'SwatchPicture14
        '
        Me.SwatchPicture14.Image = Global.PanelImages.ImageResources.Size2LNormal
        Me.SwatchPicture14.Location = New System.Drawing.Point(74, 99)
        Me.SwatchPicture14.Name = "picPaperSize2L"
        Me.SwatchPicture14.Size = New System.Drawing.Size(56, 56)
        Me.SwatchPicture14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture14.TabIndex = 8
        Me.SwatchPicture14.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture14, "A2用紙に対応したサイズ")
        '
        'SwatchPicture11
        '
        Me.SwatchPicture11.BackColor = System.Drawing.Color.White
        Me.SwatchPicture11.Image = Global.PanelImages.ImageResources.SizeLNormal
        Me.SwatchPicture11.Location = New System.Drawing.Point(17, 99)
        Me.SwatchPicture11.Name = "picPaperSizeL"
        Me.SwatchPicture11.Size = New System.Drawing.Size(56, 56)
        Me.SwatchPicture11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture11.TabIndex = 7
        Me.SwatchPicture11.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture11, "A3用紙に対応したサイズ")
        '
        'SwatchPicture18
        '
        Me.SwatchPicture18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SwatchPicture18.Image = CType(resources.GetObject("picHint.Image"), System.Drawing.Image)
        Me.SwatchPicture18.Location = New System.Drawing.Point(68, 598)
        Me.SwatchPicture18.Name = "picHint"
        Me.SwatchPicture18.Size = New System.Drawing.Size(77, 36)
        Me.SwatchPicture18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture18.TabIndex = 5
        Me.SwatchPicture18.TabStop = False
        '
        'SwatchPicture12
        '
        Me.SwatchPicture12.BackColor = System.Drawing.Color.White
        Me.SwatchPicture12.Image = Global.PanelImages.ImageResources.SizeMNormal
        Me.SwatchPicture12.Location = New System.Drawing.Point(74, 43)
        Me.SwatchPicture12.Name = "picPaperSizeM"
        Me.SwatchPicture12.Size = New System.Drawing.Size(56, 56)
        Me.SwatchPicture12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture12.TabIndex = 6
        Me.SwatchPicture12.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture12, "B4用紙に対応したサイズ")
        '
        'SwatchPicture13
        '
        Me.SwatchPicture13.BackColor = System.Drawing.Color.White
        Me.SwatchPicture13.Image = Global.PanelImages.ImageResources.SizeSNormal
        Me.SwatchPicture13.Location = New System.Drawing.Point(17, 43)
        Me.SwatchPicture13.Name = "picPaperSizeS"
        Me.SwatchPicture13.Size = New System.Drawing.Size(56, 56)
        Me.SwatchPicture13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture13.TabIndex = 5
        Me.SwatchPicture13.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture13, "A4用紙に対応したサイズ")
        '
        'SwatchPicture01
        '
        Me.SwatchPicture01.Image = Global.PanelImages.ImageResources.LayoutA4LandscapeNormal
        Me.SwatchPicture01.Location = New System.Drawing.Point(5, 279)
        Me.SwatchPicture01.Name = "picPaperLandscape"
        Me.SwatchPicture01.Size = New System.Drawing.Size(131, 76)
        Me.SwatchPicture01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture01.TabIndex = 4
        Me.SwatchPicture01.TabStop = False
        '
        'SwatchPicture02
        '
        Me.SwatchPicture02.Image = Global.PanelImages.ImageResources.LayoutA4PortraitNormal
        Me.SwatchPicture02.Location = New System.Drawing.Point(5, 360)
        Me.SwatchPicture02.Name = "picPaperPortrait"
        Me.SwatchPicture02.Size = New System.Drawing.Size(131, 104)
        Me.SwatchPicture02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture02.TabIndex = 4
        Me.SwatchPicture02.TabStop = False
        '
        'SwatchPicture03
        '
        Me.SwatchPicture03.Image = Global.PanelImages.ImageResources.LayoutA4CNormal
        Me.SwatchPicture03.Location = New System.Drawing.Point(5, 198)
        Me.SwatchPicture03.Name = "picPaperC"
        Me.SwatchPicture03.Size = New System.Drawing.Size(131, 76)
        Me.SwatchPicture03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture03.TabIndex = 4
        Me.SwatchPicture03.TabStop = False
        '
        'SwatchContextMenu
        '
        Me.SwatchContextMenu.Name = "cmsImage"
        Me.SwatchContextMenu.Size = New System.Drawing.Size(61, 4)
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolMenuItem07, Me.ToolMenuItem04, Me.ImageEditMenuItem, Me.ImageDropPanel, Me.StampMenuItem, Me.ToolMenuItem19})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MenuStrip1"
        Me.MainMenu.Size = New System.Drawing.Size(1008, 26)
        Me.MainMenu.TabIndex = 11
        Me.MainMenu.Text = "MenuStrip1"
        Me.MainMenu.Visible = False
        '
        'ToolMenuItem07
        '
        Me.ToolMenuItem07.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolMenuItem08, Me.ToolMenuItem09, Me.ToolSeparator01, Me.ToolMenuItem10, Me.ToolMenuItem11, Me.ToolSeparator02, Me.ToolMenuItem12, Me.ToolSeparator03, Me.ToolMenuItem13, Me.ToolSeparator04, Me.ToolMenuItem14})
        Me.ToolMenuItem07.Name = "mnuFile"
        Me.ToolMenuItem07.Size = New System.Drawing.Size(85, 22)
        Me.ToolMenuItem07.Text = "ファイル(&F)"
        '
        'ToolMenuItem08
        '
        Me.ToolMenuItem08.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolMenuItem01, Me.ToolMenuItem02, Me.ToolMenuItem03})
        Me.ToolMenuItem08.Name = "mnuFile_New"
        Me.ToolMenuItem08.Size = New System.Drawing.Size(201, 22)
        Me.ToolMenuItem08.Text = "新規作成(&N)"
        '
        'ToolMenuItem01
        '
        Me.ToolMenuItem01.Name = "mnuFile_New_Clear"
        Me.ToolMenuItem01.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.ToolMenuItem01.Size = New System.Drawing.Size(346, 22)
        Me.ToolMenuItem01.Text = "クリア(&N)"
        '
        'ToolMenuItem02
        '
        Me.ToolMenuItem02.Name = "mnuFile_New_Open"
        Me.ToolMenuItem02.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ToolMenuItem02.Size = New System.Drawing.Size(346, 22)
        Me.ToolMenuItem02.Text = "新しい画像を開く(&I)"
        '
        'ToolMenuItem03
        '
        Me.ToolMenuItem03.Name = "mnuFile_New_Clipboard"
        Me.ToolMenuItem03.ShortcutKeyDisplayString = ""
        Me.ToolMenuItem03.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.ToolMenuItem03.Size = New System.Drawing.Size(346, 22)
        Me.ToolMenuItem03.Text = "クリップボードから画像を開く(&V)"
        '
        'ToolMenuItem09
        '
        Me.ToolMenuItem09.Name = "mnuFile_Open"
        Me.ToolMenuItem09.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ToolMenuItem09.Size = New System.Drawing.Size(201, 22)
        Me.ToolMenuItem09.Text = "開く(&O)"
        '
        'ToolSeparator01
        '
        Me.ToolSeparator01.Name = "mnuFile_Split1"
        Me.ToolSeparator01.Size = New System.Drawing.Size(198, 6)
        '
        'ToolMenuItem10
        '
        Me.ToolMenuItem10.Name = "mnuFile_SaveAs"
        Me.ToolMenuItem10.Size = New System.Drawing.Size(201, 22)
        Me.ToolMenuItem10.Text = "名前を付けて保存(&A)"
        '
        'ToolMenuItem11
        '
        Me.ToolMenuItem11.Name = "mnuFile_Save"
        Me.ToolMenuItem11.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ToolMenuItem11.Size = New System.Drawing.Size(201, 22)
        Me.ToolMenuItem11.Text = "上書き保存(&S)"
        '
        'ToolSeparator02
        '
        Me.ToolSeparator02.Name = "mnuFile_Split2"
        Me.ToolSeparator02.Size = New System.Drawing.Size(198, 6)
        '
        'ToolMenuItem12
        '
        Me.ToolMenuItem12.Name = "mnuFile_Export"
        Me.ToolMenuItem12.Size = New System.Drawing.Size(201, 22)
        Me.ToolMenuItem12.Text = "エクスポート(&E)"
        '
        'ToolSeparator03
        '
        Me.ToolSeparator03.Name = "mnuFile_Split3"
        Me.ToolSeparator03.Size = New System.Drawing.Size(198, 6)
        '
        'ToolMenuItem13
        '
        Me.ToolMenuItem13.Name = "mnuFile_Print"
        Me.ToolMenuItem13.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ToolMenuItem13.Size = New System.Drawing.Size(201, 22)
        Me.ToolMenuItem13.Text = "印刷(&P)"
        '
        'ToolSeparator04
        '
        Me.ToolSeparator04.Name = "mnuFile_Split4"
        Me.ToolSeparator04.Size = New System.Drawing.Size(198, 6)
        '
        'ToolMenuItem14
        '
        Me.ToolMenuItem14.Name = "mnuFile_Exit"
        Me.ToolMenuItem14.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ToolMenuItem14.ShowShortcutKeys = False
        Me.ToolMenuItem14.Size = New System.Drawing.Size(201, 22)
        Me.ToolMenuItem14.Text = "終了(&X)"
        '
        'ToolMenuItem04
        '
        Me.ToolMenuItem04.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolMenuItem05, Me.ToolMenuItem06})
        Me.ToolMenuItem04.Name = "mnuEdit"
        Me.ToolMenuItem04.Size = New System.Drawing.Size(61, 22)
        Me.ToolMenuItem04.Text = "編集(&E)"
        '
        'ToolMenuItem05
        '
        Me.ToolMenuItem05.Name = "mnuEdit_Undo"
        Me.ToolMenuItem05.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.ToolMenuItem05.Size = New System.Drawing.Size(190, 22)
        Me.ToolMenuItem05.Text = "元に戻す(&U)"
        '
        'ToolMenuItem06
        '
        Me.ToolMenuItem06.Name = "mnuEdit_Redo"
        Me.ToolMenuItem06.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.ToolMenuItem06.Size = New System.Drawing.Size(190, 22)
        Me.ToolMenuItem06.Text = "やり直し(&R)"
        '
        'ImageEditMenuItem
        '
        Me.ImageEditMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImageEditPaintMenuItem, Me.ImageEditSeparator, Me.ImageEditBrowseMenuItem})
        Me.ImageEditMenuItem.Name = "mnuImageEdit"
        Me.ImageEditMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.ImageEditMenuItem.Text = "背景画像(&E)"
        '
        'ImageEditPaintMenuItem
        '
        Me.ImageEditPaintMenuItem.Name = "mnuImageEdit_Paint"
        Me.ImageEditPaintMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ImageEditPaintMenuItem.Text = "ペイントで開く"
        '
        'ImageEditSeparator
        '
        Me.ImageEditSeparator.Name = "mnuImageEdit_Strip1"
        Me.ImageEditSeparator.Size = New System.Drawing.Size(210, 6)
        '
        'ImageEditBrowseMenuItem
        '
        Me.ImageEditBrowseMenuItem.Name = "mnuImageEdit_Brows"
        Me.ImageEditBrowseMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ImageEditBrowseMenuItem.Text = "プログラムを参照する(&P)"
        '
        'ImageDropPanel
        '
        Me.ImageDropPanel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolMenuItem16, Me.ToolMenuItem18, Me.ToolMenuItem17, Me.SizeSeparator1, Me.SizeB4MenuItem, Me.SizeB4LandscapeMenuItem, Me.SizeB4PortraitMenuItem, Me.SizeSeparator2, Me.SizeA3MenuItem, Me.SizeA3LandscapeMenuItem, Me.SizeA3PortraitMenuItem, Me.SizeSeparator3, Me.SizeA2MenuItem, Me.SizeA2LandscapeMenuItem, Me.SizeA2PortraitMenuItem, Me.SizeSeparator4, Me.SizeA2NoColorMenuItem, Me.SizeA2NLandscapeMenuItem, Me.SizeA2NPortraitMenuItem})
        Me.ImageDropPanel.Name = "mnuSize"
        Me.ImageDropPanel.Size = New System.Drawing.Size(98, 22)
        Me.ImageDropPanel.Text = "サイズ切替(&S)"
        '
        'ToolMenuItem16
        '
        Me.ToolMenuItem16.Checked = True
        Me.ToolMenuItem16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolMenuItem16.Name = "mnuSize_A4C"
        Me.ToolMenuItem16.Size = New System.Drawing.Size(264, 22)
        Me.ToolMenuItem16.Text = "正方形 210×210 (ユーザー定義)"
        '
        'ToolMenuItem18
        '
        Me.ToolMenuItem18.Name = "mnuSize_A4Landscape"
        Me.ToolMenuItem18.Size = New System.Drawing.Size(264, 22)
        Me.ToolMenuItem18.Text = "A4 210×297 (横置き)"
        '
        'ToolMenuItem17
        '
        Me.ToolMenuItem17.Name = "mnuSize_A4Portrait"
        Me.ToolMenuItem17.Size = New System.Drawing.Size(264, 22)
        Me.ToolMenuItem17.Text = "A4 297×210 (縦置き)"
        '
        'SizeSeparator1
        '
        Me.SizeSeparator1.Name = "mnuSize_Spe1"
        Me.SizeSeparator1.Size = New System.Drawing.Size(261, 6)
        '
        'SizeB4MenuItem
        '
        Me.SizeB4MenuItem.Name = "mnuSize_B4C"
        Me.SizeB4MenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeB4MenuItem.Text = "正方形 257×257（ユーザー定義）"
        '
        'SizeB4LandscapeMenuItem
        '
        Me.SizeB4LandscapeMenuItem.Name = "mnuSize_B4Landscape"
        Me.SizeB4LandscapeMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeB4LandscapeMenuItem.Text = "B4 257×364（横置き）"
        '
        'SizeB4PortraitMenuItem
        '
        Me.SizeB4PortraitMenuItem.Name = "mnuSize_B4Portrait"
        Me.SizeB4PortraitMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeB4PortraitMenuItem.Text = "B4 364×257（縦置き）"
        '
        'SizeSeparator2
        '
        Me.SizeSeparator2.Name = "mnuSize_Spe2"
        Me.SizeSeparator2.Size = New System.Drawing.Size(261, 6)
        '
        'SizeA3MenuItem
        '
        Me.SizeA3MenuItem.Name = "mnuSize_A3C"
        Me.SizeA3MenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeA3MenuItem.Text = "正方形 297×297（ユーザー定義）"
        '
        'SizeA3LandscapeMenuItem
        '
        Me.SizeA3LandscapeMenuItem.Name = "mnuSize_A3Landscape"
        Me.SizeA3LandscapeMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeA3LandscapeMenuItem.Text = "A3 297×420（横置き）"
        '
        'SizeA3PortraitMenuItem
        '
        Me.SizeA3PortraitMenuItem.Name = "mnuSize_A3Portrait"
        Me.SizeA3PortraitMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeA3PortraitMenuItem.Text = "A3 420×297（縦置き）"
        '
        'SizeSeparator3
        '
        Me.SizeSeparator3.Name = "mnuSize_Spe3"
        Me.SizeSeparator3.Size = New System.Drawing.Size(261, 6)
        '
        'SizeA2MenuItem
        '
        Me.SizeA2MenuItem.Name = "mnuSize_A2C"
        Me.SizeA2MenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeA2MenuItem.Text = "正方形 420×420（ユーザー定義）"
        '
        'SizeA2LandscapeMenuItem
        '
        Me.SizeA2LandscapeMenuItem.Name = "mnuSize_A2Landscape"
        Me.SizeA2LandscapeMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeA2LandscapeMenuItem.Text = "A2 420×594（横置き）"
        '
        'SizeA2PortraitMenuItem
        '
        Me.SizeA2PortraitMenuItem.Name = "mnuSize_A2Portrait"
        Me.SizeA2PortraitMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeA2PortraitMenuItem.Text = "A2 594×420（縦置き）"
        '
        'SizeSeparator4
        '
        Me.SizeSeparator4.Name = "mnuSize_Spe4"
        Me.SizeSeparator4.Size = New System.Drawing.Size(261, 6)
        '
        'SizeA2NoColorMenuItem
        '
        Me.SizeA2NoColorMenuItem.Name = "mnuSize_A2NC"
        Me.SizeA2NoColorMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeA2NoColorMenuItem.Text = "正方形 432×432（ユーザー定義）"
        '
        'SizeA2NLandscapeMenuItem
        '
        Me.SizeA2NLandscapeMenuItem.Name = "mnuSize_A2NLandscape"
        Me.SizeA2NLandscapeMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeA2NLandscapeMenuItem.Text = "A2ノビ 432×610（横置き）"
        '
        'SizeA2NPortraitMenuItem
        '
        Me.SizeA2NPortraitMenuItem.Name = "mnuSize_A2NPortrait"
        Me.SizeA2NPortraitMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeA2NPortraitMenuItem.Text = "A2ノビ 610×432（縦置き）"
        '
        'StampMenuItem
        '
        Me.StampMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StampInsertTextMenuItem, Me.StampInsertTextFromContextMenuItem, Me.StampEditTextMenuItem, Me.StampSeparator1, Me.StampCopyMenuItem, Me.StampPasteMenuItem, Me.StampPasteFromContextMenuItem, Me.StampSeparator2, Me.StampOrderMenuItem, Me.StampSeparator3, Me.StampDeleteMenuItem, Me.StampSeparator4, Me.StampListViewMenuItem})
        Me.StampMenuItem.Name = "mnuStamp"
        Me.StampMenuItem.Size = New System.Drawing.Size(86, 22)
        Me.StampMenuItem.Text = "スタンプ(&S)"
        '
        'StampInsertTextMenuItem
        '
        Me.StampInsertTextMenuItem.Name = "mnuStamp_Insert_Text"
        Me.StampInsertTextMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.StampInsertTextMenuItem.Tag = ""
        Me.StampInsertTextMenuItem.Text = "文字スタンプの挿入(&T)"
        '
        'StampInsertTextFromContextMenuItem
        '
        Me.StampInsertTextFromContextMenuItem.Name = "mnuStamp_Insert_Text_FromContextmenu"
        Me.StampInsertTextFromContextMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.StampInsertTextFromContextMenuItem.Text = "文字スタンプの挿入(&T)"
        Me.StampInsertTextFromContextMenuItem.Visible = False
        '
        'StampEditTextMenuItem
        '
        Me.StampEditTextMenuItem.Name = "mnuStamp_Edit_EditText"
        Me.StampEditTextMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.StampEditTextMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.StampEditTextMenuItem.Text = "文字スタンプの編集(&E)"
        '
        'StampSeparator1
        '
        Me.StampSeparator1.Name = "mnuStamp_Split1"
        Me.StampSeparator1.Size = New System.Drawing.Size(256, 6)
        '
        'StampCopyMenuItem
        '
        Me.StampCopyMenuItem.Name = "mnuStamp_Edit_Copy"
        Me.StampCopyMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.StampCopyMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.StampCopyMenuItem.Text = "コピー(&C)"
        '
        'StampPasteMenuItem
        '
        Me.StampPasteMenuItem.Name = "mnuStamp_Edit_Paste"
        Me.StampPasteMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.StampPasteMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.StampPasteMenuItem.Text = "貼り付け(&P)"
        '
        'StampPasteFromContextMenuItem
        '
        Me.StampPasteFromContextMenuItem.Name = "mnuStamp_Edit_Paste_FromContextmenu"
        Me.StampPasteFromContextMenuItem.ShortcutKeyDisplayString = "Ctrl+V"
        Me.StampPasteFromContextMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.StampPasteFromContextMenuItem.Text = "貼り付け(&P)"
        Me.StampPasteFromContextMenuItem.Visible = False
        '
        'StampSeparator2
        '
        Me.StampSeparator2.Name = "mnuStamp_Split2"
        Me.StampSeparator2.Size = New System.Drawing.Size(256, 6)
        '
        'StampOrderMenuItem
        '
        Me.StampOrderMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StampOrderTopMenuItem, Me.StampOrderFrontMenuItem, Me.StampOrderSeparator, Me.StampOrderBackMenuItem, Me.StampOrderLastMenuItem})
        Me.StampOrderMenuItem.Name = "mnuStamp_Order"
        Me.StampOrderMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.StampOrderMenuItem.Text = "順序(&O)"
        '
        'StampOrderTopMenuItem
        '
        Me.StampOrderTopMenuItem.Name = "mnuStamp_Order_Top"
        Me.StampOrderTopMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.StampOrderTopMenuItem.Text = "最前面に移動(&T)"
        '
        'StampOrderFrontMenuItem
        '
        Me.StampOrderFrontMenuItem.Name = "mnuStamp_Order_Front"
        Me.StampOrderFrontMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.StampOrderFrontMenuItem.Text = "前面に移動(&F)"
        '
        'StampOrderSeparator
        '
        Me.StampOrderSeparator.Name = "mnuStamp_Order_Split1"
        Me.StampOrderSeparator.Size = New System.Drawing.Size(163, 6)
        '
        'StampOrderBackMenuItem
        '
        Me.StampOrderBackMenuItem.Name = "mnuStamp_Order_Back"
        Me.StampOrderBackMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.StampOrderBackMenuItem.Text = "背面に移動(&B)"
        '
        'StampOrderLastMenuItem
        '
        Me.StampOrderLastMenuItem.Name = "mnuStamp_Order_Last"
        Me.StampOrderLastMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.StampOrderLastMenuItem.Text = "最背面に移動(&K)"
        '
        'StampSeparator3
        '
        Me.StampSeparator3.Name = "mnuStamp_Split3"
        Me.StampSeparator3.Size = New System.Drawing.Size(256, 6)
        '
        'StampDeleteMenuItem
        '
        Me.StampDeleteMenuItem.Name = "mnuStamp_Edit_Delete"
        Me.StampDeleteMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.StampDeleteMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.StampDeleteMenuItem.Text = "削除(&D)"
        '
        'StampSeparator4
        '
        Me.StampSeparator4.Name = "mnuStamp_Split4"
        Me.StampSeparator4.Size = New System.Drawing.Size(256, 6)
        '
        'StampListViewMenuItem
        '
        Me.StampListViewMenuItem.Name = "mnuStamp_ListView"
        Me.StampListViewMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.StampListViewMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.StampListViewMenuItem.Text = "文字スタンプの一覧を表示(&L)"
        '
        'ToolMenuItem19
        '
        Me.ToolMenuItem19.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolMenuItem20, Me.HelpOnePointMenuItem, Me.ToolSeparator05, Me.HelpAboutMenuItem})
        Me.ToolMenuItem19.Name = "mnuHelp"
        Me.ToolMenuItem19.Size = New System.Drawing.Size(75, 22)
        Me.ToolMenuItem19.Text = "ヘルプ(&H)"
        '
        'ToolMenuItem20
        '
        Me.ToolMenuItem20.Name = "mnuHelp_Help"
        Me.ToolMenuItem20.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ToolMenuItem20.Size = New System.Drawing.Size(227, 22)
        Me.ToolMenuItem20.Text = "ヘルプ(&H)"
        '
        'HelpOnePointMenuItem
        '
        Me.HelpOnePointMenuItem.Name = "mnuHelp_OnePoint"
        Me.HelpOnePointMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.HelpOnePointMenuItem.Text = "ワンポイントアドバイス(&N)"
        '
        'ToolSeparator05
        '
        Me.ToolSeparator05.Name = "ToolStripMenuItem6"
        Me.ToolSeparator05.Size = New System.Drawing.Size(224, 6)
        '
        'HelpAboutMenuItem
        '
        Me.HelpAboutMenuItem.Name = "mnuHelp_About"
        Me.HelpAboutMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.HelpAboutMenuItem.Text = "バージョン情報(&A)"
        '
        'SwatchPicture09
        '
        Me.SwatchPicture09.Image = Global.PanelImages.ImageResources.SousaHelpNormal
        Me.SwatchPicture09.Location = New System.Drawing.Point(485, 0)
        Me.SwatchPicture09.Name = "picSousa_Help"
        Me.SwatchPicture09.Size = New System.Drawing.Size(80, 78)
        Me.SwatchPicture09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture09.TabIndex = 10
        Me.SwatchPicture09.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture09, "本ソフトのヘルプを表示します")
        '
        'SwatchPicture08
        '
        Me.SwatchPicture08.Image = Global.PanelImages.ImageResources.SousaExportNormal
        Me.SwatchPicture08.Location = New System.Drawing.Point(366, 0)
        Me.SwatchPicture08.Name = "picSousa_Export"
        Me.SwatchPicture08.Size = New System.Drawing.Size(113, 78)
        Me.SwatchPicture08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture08.TabIndex = 10
        Me.SwatchPicture08.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture08, "現在編集中の内容を画像ファイルとして保存します")
        '
        'SwatchPicture07
        '
        Me.SwatchPicture07.Image = Global.PanelImages.ImageResources.SousaSaveNormal
        Me.SwatchPicture07.Location = New System.Drawing.Point(247, 0)
        Me.SwatchPicture07.Name = "picSousa_SaveAs"
        Me.SwatchPicture07.Size = New System.Drawing.Size(113, 78)
        Me.SwatchPicture07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture07.TabIndex = 10
        Me.SwatchPicture07.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture07, "現在編集中の内容をデータファイルとして保存します")
        '
        'SwatchPicture06
        '
        Me.SwatchPicture06.Image = Global.PanelImages.ImageResources.SousaOpenNormal
        Me.SwatchPicture06.Location = New System.Drawing.Point(128, 0)
        Me.SwatchPicture06.Name = "picSousa_Open"
        Me.SwatchPicture06.Size = New System.Drawing.Size(113, 78)
        Me.SwatchPicture06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture06.TabIndex = 10
        Me.SwatchPicture06.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture06, "保存済みのデータファイルを開きます")
        '
        'SwatchPicture05
        '
        Me.SwatchPicture05.Image = Global.PanelImages.ImageResources.SousaNewNormal
        Me.SwatchPicture05.Location = New System.Drawing.Point(9, 0)
        Me.SwatchPicture05.Name = "picSousa_New_Open"
        Me.SwatchPicture05.Size = New System.Drawing.Size(113, 78)
        Me.SwatchPicture05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture05.TabIndex = 10
        Me.SwatchPicture05.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture05, "新たなデータを作成します")
        '
        'SwatchPicture04
        '
        Me.SwatchPicture04.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SwatchPicture04.Image = Global.PanelImages.ImageResources.SousaPrintNormal
        Me.SwatchPicture04.Location = New System.Drawing.Point(905, 0)
        Me.SwatchPicture04.Name = "picSousa_Print"
        Me.SwatchPicture04.Size = New System.Drawing.Size(80, 78)
        Me.SwatchPicture04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture04.TabIndex = 2
        Me.SwatchPicture04.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture04, "現在編集中の内容を印刷します")
        '
        'SwatchPicture10
        '
        Me.SwatchPicture10.Image = CType(resources.GetObject("picSousa_OnePoint.Image"), System.Drawing.Image)
        Me.SwatchPicture10.Location = New System.Drawing.Point(571, 0)
        Me.SwatchPicture10.Name = "picSousa_OnePoint"
        Me.SwatchPicture10.Size = New System.Drawing.Size(80, 78)
        Me.SwatchPicture10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SwatchPicture10.TabIndex = 12
        Me.SwatchPicture10.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture10, "ワンポイントヘルプを表示します")
        '
        'SwatchPicture16
        '
        Me.SwatchPicture16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SwatchPicture16.Image = Global.PanelImages.ImageResources.SousaEditNormal
        Me.SwatchPicture16.Location = New System.Drawing.Point(819, 0)
        Me.SwatchPicture16.Name = "picSousa_ImageEdit"
        Me.SwatchPicture16.Size = New System.Drawing.Size(80, 78)
        Me.SwatchPicture16.TabIndex = 13
        Me.SwatchPicture16.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture16, "外部ソフトウェアを利用して、画像を編集します")
        '
        'RedoPictureBox
        '
        Me.RedoPictureBox.Image = Global.PanelImages.ImageResources.SousaRedoNormal
        Me.RedoPictureBox.Location = New System.Drawing.Point(702, 34)
        Me.RedoPictureBox.Name = "picSousa_Redo"
        Me.RedoPictureBox.Size = New System.Drawing.Size(37, 43)
        Me.RedoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.RedoPictureBox.TabIndex = 7
        Me.RedoPictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.RedoPictureBox, "元に戻した内容を取り消します")
        '
        'UndoPictureBox
        '
        Me.UndoPictureBox.Image = Global.PanelImages.ImageResources.SousaUndoNormal
        Me.UndoPictureBox.Location = New System.Drawing.Point(657, 34)
        Me.UndoPictureBox.Name = "picSousa_Undo"
        Me.UndoPictureBox.Size = New System.Drawing.Size(37, 43)
        Me.UndoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.UndoPictureBox.TabIndex = 7
        Me.UndoPictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.UndoPictureBox, "直前の操作を元に戻します")
        '
        'ImageEditContextMenu
        '
        Me.ImageEditContextMenu.Name = "cmsImageEdit"
        Me.ImageEditContextMenu.Size = New System.Drawing.Size(61, 4)
        '
        'StampContextMenu
        '
        Me.StampContextMenu.Name = "cmsStamp"
        Me.StampContextMenu.Size = New System.Drawing.Size(61, 4)
        '
        'MenuShowPictureBox
        '
        Me.MenuShowPictureBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuShowPictureBox.Image = Global.PanelImages.ImageResources.SousaMenushowNormal
        Me.MenuShowPictureBox.Location = New System.Drawing.Point(987, 0)
        Me.MenuShowPictureBox.Name = "picSousa_MenuShow"
        Me.MenuShowPictureBox.Size = New System.Drawing.Size(17, 23)
        Me.MenuShowPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.MenuShowPictureBox.TabIndex = 14
        Me.MenuShowPictureBox.TabStop = False
        '
        'f_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.BackgroundImage = Global.PanelImages.ImageResources.SousaBackground
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1008, 712)
        Me.Controls.Add(Me.RedoPictureBox)
        Me.Controls.Add(Me.UndoPictureBox)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.MenuShowPictureBox)
        Me.Controls.Add(Me.SwatchPicture16)
        Me.Controls.Add(Me.SwatchPicture10)
        Me.Controls.Add(Me.SwatchPicture09)
        Me.Controls.Add(Me.SwatchPicture08)
        Me.Controls.Add(Me.SwatchPicture07)
        Me.Controls.Add(Me.SwatchPicture06)
        Me.Controls.Add(Me.SwatchPicture05)
        Me.Controls.Add(Me.SwatchPicture04)
        Me.Controls.Add(Me.MainSplitContainer)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MainMenu
        Me.MinimumSize = New System.Drawing.Size(1024, 700)
        Me.Name = "f_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel1.PerformLayout()
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.PerformLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        CType(Me.SwatchPicture22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DesignOwnerPanel.ResumeLayout(False)
        CType(Me.SwatchPicture19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture03, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        CType(Me.SwatchPicture09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RedoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UndoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuShowPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private OpenImageDialog As System.Windows.Forms.OpenFileDialog
    Private SaveImageDialog As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' Panel2 is fixed and the splitter cannot move, so resizing the form only changes Panel1. At
    ''' the designer width of 1007 with a distance of 838 and a splitter of 1, Panel2 is 1007 - 838
    ''' - 1 = 168 px wide, the right edge of its widest picture (picPaperSize3L at 112 + 56).
    ''' </summary>
    Public WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Private WithEvents SwatchPicture22 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture23 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' AutoScroll is on, so an editor larger than this panel scrolls instead of being clipped.
    ''' </summary>
    Private DesignOwnerPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' AllowDrop is set, so drag-and-drop events reach this control.
    ''' </summary>
    Private WithEvents DesignEditor As FabricImageEditor
    Private WithEvents SwatchPicture19 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture20 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture21 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture17 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture15 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture14 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture11 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture18 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture12 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture13 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture01 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture02 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture03 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchContextMenu As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Starts hidden but is still the form's MainMenuStrip. Its items carry the keyboard shortcuts.
    ''' </summary>
    Private MainMenu As System.Windows.Forms.MenuStrip
    Private ToolMenuItem07 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolMenuItem08 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolMenuItem01 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolMenuItem02 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Bound to Ctrl+Shift+V, so it does not clash with the stamp paste on Ctrl+V.
    ''' </summary>
    Private WithEvents ToolMenuItem03 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolMenuItem09 As System.Windows.Forms.ToolStripMenuItem
    Private ToolSeparator01 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Private ToolSeparator02 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Private ToolSeparator03 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Private ToolSeparator04 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Private ToolMenuItem04 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolMenuItem05 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolMenuItem06 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ImageEditBrowseMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is the size-switch menu, named "mnuSize". It holds four groups of square, landscape and
    ''' portrait items.
    ''' </summary>
    Private ImageDropPanel As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Starts checked, so the 210×210 square is the initial size.
    ''' </summary>
    Private WithEvents ToolMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SizeA2MenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SizeA2LandscapeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Private ToolSeparator05 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents SwatchPicture09 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture08 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture07 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture06 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture05 As System.Windows.Forms.PictureBox
    Private WithEvents SwatchPicture04 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' DoWork runs off the UI thread, so its handler must not touch controls. Results belong in
    ''' RunWorkerCompleted.
    ''' </summary>
    Private WithEvents ImageLoadWorker As System.ComponentModel.BackgroundWorker
    Private WithEvents SwatchPicture10 As System.Windows.Forms.PictureBox
    Private HintToolTip As System.Windows.Forms.ToolTip
    Private WithEvents SwatchPicture16 As System.Windows.Forms.PictureBox

End Class
