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
        Me.ZoomResetPictureBox = New System.Windows.Forms.PictureBox
        Me.ZoomPlusPictureBox = New System.Windows.Forms.PictureBox
        Me.DesignOwnerPanel = New System.Windows.Forms.Panel
        Me.DesignEditor = New FabricImageEditor
        Me.BackgroundStampPictureBox = New System.Windows.Forms.PictureBox
        Me.BackgroundSizePictureBox = New System.Windows.Forms.PictureBox
        Me.BackgroundTypePictureBox = New System.Windows.Forms.PictureBox
        Me.InsertTextPictureBox = New System.Windows.Forms.PictureBox
        Me.SizeA2NPictureBox = New System.Windows.Forms.PictureBox
        Me.SizeA2PictureBox = New System.Windows.Forms.PictureBox
        Me.SizeA3PictureBox = New System.Windows.Forms.PictureBox
        Me.HintPictureBox = New System.Windows.Forms.PictureBox
        Me.SizeB4PictureBox = New System.Windows.Forms.PictureBox
        Me.SizeA4PictureBox = New System.Windows.Forms.PictureBox
        Me.LayoutLandscapePictureBox = New System.Windows.Forms.PictureBox
        Me.LayoutPortraitPictureBox = New System.Windows.Forms.PictureBox
        Me.LayoutCPictureBox = New System.Windows.Forms.PictureBox
        Me.FileNewContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileNewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileNewClearMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileNewOpenMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileNewClipboardMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileOpenMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.FileSaveAsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileSaveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.FileExportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.FilePrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.FileExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditUndoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditRedoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageEditMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageEditPaintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageEditSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ImageEditBrowseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeA4MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeA4LandscapeMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SizeA4PortraitMenuItem = New System.Windows.Forms.ToolStripMenuItem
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
        Me.SizeA2NMenuItem = New System.Windows.Forms.ToolStripMenuItem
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
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpContentsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpOnePointMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.HelpAboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpPictureBox = New System.Windows.Forms.PictureBox
        Me.ExportPictureBox = New System.Windows.Forms.PictureBox
        Me.SavePictureBox = New System.Windows.Forms.PictureBox
        Me.OpenPictureBox = New System.Windows.Forms.PictureBox
        Me.NewPictureBox = New System.Windows.Forms.PictureBox
        Me.PrintPictureBox = New System.Windows.Forms.PictureBox
        Me.ImageLoadWorker = New System.ComponentModel.BackgroundWorker
        Me.OnePointPictureBox = New System.Windows.Forms.PictureBox
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.ImageEditPictureBox = New System.Windows.Forms.PictureBox
        Me.RedoPictureBox = New System.Windows.Forms.PictureBox
        Me.UndoPictureBox = New System.Windows.Forms.PictureBox
        Me.ImageEditContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.StampContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuShowPictureBox = New System.Windows.Forms.PictureBox
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        CType(Me.ZoomResetPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZoomPlusPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DesignOwnerPanel.SuspendLayout()
        CType(Me.BackgroundStampPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BackgroundSizePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BackgroundTypePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsertTextPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SizeA2NPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SizeA2PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SizeA3PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HintPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SizeB4PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SizeA4PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutLandscapePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutPortraitPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutCPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu.SuspendLayout()
        CType(Me.HelpPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExportPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SavePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpenPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OnePointPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageEditPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ZoomResetPictureBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.ZoomPlusPictureBox)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.DesignOwnerPanel)
        '
        'MainSplitContainer.Panel2
        '
        Me.MainSplitContainer.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.MainSplitContainer.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MainSplitContainer.Panel2.Controls.Add(Me.BackgroundStampPictureBox)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.BackgroundSizePictureBox)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.BackgroundTypePictureBox)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.InsertTextPictureBox)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SizeA2NPictureBox)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SizeA2PictureBox)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SizeA3PictureBox)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.HintPictureBox)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SizeB4PictureBox)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.SizeA4PictureBox)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.LayoutLandscapePictureBox)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.LayoutPortraitPictureBox)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.LayoutCPictureBox)
        Me.MainSplitContainer.Size = New System.Drawing.Size(1007, 637)
        Me.MainSplitContainer.SplitterDistance = 838
        Me.MainSplitContainer.SplitterWidth = 1
        Me.MainSplitContainer.TabIndex = 2
        '
        'ZoomResetPictureBox
        '
        Me.ZoomResetPictureBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZoomResetPictureBox.Image = Global.PanelImages.ImageResources.ZoomMinusNormal
        Me.ZoomResetPictureBox.Location = New System.Drawing.Point(796, 6)
        Me.ZoomResetPictureBox.Name = "picZoomReset"
        Me.ZoomResetPictureBox.Size = New System.Drawing.Size(15, 15)
        Me.ZoomResetPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ZoomResetPictureBox.TabIndex = 6
        Me.ZoomResetPictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.ZoomResetPictureBox, "画面のズームをリセットします")
        '
        'ZoomPlusPictureBox
        '
        Me.ZoomPlusPictureBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZoomPlusPictureBox.Image = Global.PanelImages.ImageResources.ZoomPlusNormal
        Me.ZoomPlusPictureBox.Location = New System.Drawing.Point(778, 6)
        Me.ZoomPlusPictureBox.Name = "picZoomPlus"
        Me.ZoomPlusPictureBox.Size = New System.Drawing.Size(15, 15)
        Me.ZoomPlusPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ZoomPlusPictureBox.TabIndex = 4
        Me.ZoomPlusPictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.ZoomPlusPictureBox, "画面をズームします")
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
        'BackgroundStampPictureBox
        '
        Me.BackgroundStampPictureBox.Image = CType(resources.GetObject("picBackground_Stamp.Image"), System.Drawing.Image)
        Me.BackgroundStampPictureBox.Location = New System.Drawing.Point(0, 464)
        Me.BackgroundStampPictureBox.Name = "picBackground_Stamp"
        Me.BackgroundStampPictureBox.Size = New System.Drawing.Size(145, 43)
        Me.BackgroundStampPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BackgroundStampPictureBox.TabIndex = 12
        Me.BackgroundStampPictureBox.TabStop = False
        '
        'BackgroundSizePictureBox
        '
        Me.BackgroundSizePictureBox.Image = CType(resources.GetObject("picBackground_Size.Image"), System.Drawing.Image)
        Me.BackgroundSizePictureBox.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundSizePictureBox.Name = "picBackground_Size"
        Me.BackgroundSizePictureBox.Size = New System.Drawing.Size(145, 43)
        Me.BackgroundSizePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BackgroundSizePictureBox.TabIndex = 12
        Me.BackgroundSizePictureBox.TabStop = False
        '
        'BackgroundTypePictureBox
        '
        Me.BackgroundTypePictureBox.Image = CType(resources.GetObject("picBackground_Type.Image"), System.Drawing.Image)
        Me.BackgroundTypePictureBox.Location = New System.Drawing.Point(0, 155)
        Me.BackgroundTypePictureBox.Name = "picBackground_Type"
        Me.BackgroundTypePictureBox.Size = New System.Drawing.Size(145, 43)
        Me.BackgroundTypePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BackgroundTypePictureBox.TabIndex = 12
        Me.BackgroundTypePictureBox.TabStop = False
        '
        'InsertTextPictureBox
        '
        Me.InsertTextPictureBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.InsertTextPictureBox.Image = Global.PanelImages.ImageResources.AddTextNormal
        Me.InsertTextPictureBox.Location = New System.Drawing.Point(5, 507)
        Me.InsertTextPictureBox.Name = "picStamp_Insert_Text"
        Me.InsertTextPictureBox.Size = New System.Drawing.Size(131, 76)
        Me.InsertTextPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InsertTextPictureBox.TabIndex = 11
        Me.InsertTextPictureBox.TabStop = False
        '
        'SizeA2NPictureBox
        '
        Me.SizeA2NPictureBox.Image = Global.PanelImages.ImageResources.Size3LNormal
        Me.SizeA2NPictureBox.Location = New System.Drawing.Point(112, 131)
        Me.SizeA2NPictureBox.Name = "picPaperSize3L"
        Me.SizeA2NPictureBox.Size = New System.Drawing.Size(56, 56)
        Me.SizeA2NPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SizeA2NPictureBox.TabIndex = 9
        Me.SizeA2NPictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SizeA2NPictureBox, "A2ノビ用紙に対応したサイズ")
        '
        'SizeA2PictureBox
        '
        Me.SizeA2PictureBox.Image = Global.PanelImages.ImageResources.Size2LNormal
        Me.SizeA2PictureBox.Location = New System.Drawing.Point(74, 99)
        Me.SizeA2PictureBox.Name = "picPaperSize2L"
        Me.SizeA2PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.SizeA2PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SizeA2PictureBox.TabIndex = 8
        Me.SizeA2PictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SizeA2PictureBox, "A2用紙に対応したサイズ")
        '
        'SizeA3PictureBox
        '
        Me.SizeA3PictureBox.BackColor = System.Drawing.Color.White
        Me.SizeA3PictureBox.Image = Global.PanelImages.ImageResources.SizeLNormal
        Me.SizeA3PictureBox.Location = New System.Drawing.Point(17, 99)
        Me.SizeA3PictureBox.Name = "picPaperSizeL"
        Me.SizeA3PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.SizeA3PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SizeA3PictureBox.TabIndex = 7
        Me.SizeA3PictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SizeA3PictureBox, "A3用紙に対応したサイズ")
        '
        'HintPictureBox
        '
        Me.HintPictureBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HintPictureBox.Image = CType(resources.GetObject("picHint.Image"), System.Drawing.Image)
        Me.HintPictureBox.Location = New System.Drawing.Point(68, 598)
        Me.HintPictureBox.Name = "picHint"
        Me.HintPictureBox.Size = New System.Drawing.Size(77, 36)
        Me.HintPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.HintPictureBox.TabIndex = 5
        Me.HintPictureBox.TabStop = False
        '
        'SizeB4PictureBox
        '
        Me.SizeB4PictureBox.BackColor = System.Drawing.Color.White
        Me.SizeB4PictureBox.Image = Global.PanelImages.ImageResources.SizeMNormal
        Me.SizeB4PictureBox.Location = New System.Drawing.Point(74, 43)
        Me.SizeB4PictureBox.Name = "picPaperSizeM"
        Me.SizeB4PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.SizeB4PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SizeB4PictureBox.TabIndex = 6
        Me.SizeB4PictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SizeB4PictureBox, "B4用紙に対応したサイズ")
        '
        'SizeA4PictureBox
        '
        Me.SizeA4PictureBox.BackColor = System.Drawing.Color.White
        Me.SizeA4PictureBox.Image = Global.PanelImages.ImageResources.SizeSNormal
        Me.SizeA4PictureBox.Location = New System.Drawing.Point(17, 43)
        Me.SizeA4PictureBox.Name = "picPaperSizeS"
        Me.SizeA4PictureBox.Size = New System.Drawing.Size(56, 56)
        Me.SizeA4PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SizeA4PictureBox.TabIndex = 5
        Me.SizeA4PictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SizeA4PictureBox, "A4用紙に対応したサイズ")
        '
        'LayoutLandscapePictureBox
        '
        Me.LayoutLandscapePictureBox.Image = Global.PanelImages.ImageResources.LayoutA4LandscapeNormal
        Me.LayoutLandscapePictureBox.Location = New System.Drawing.Point(5, 279)
        Me.LayoutLandscapePictureBox.Name = "picPaperLandscape"
        Me.LayoutLandscapePictureBox.Size = New System.Drawing.Size(131, 76)
        Me.LayoutLandscapePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LayoutLandscapePictureBox.TabIndex = 4
        Me.LayoutLandscapePictureBox.TabStop = False
        '
        'LayoutPortraitPictureBox
        '
        Me.LayoutPortraitPictureBox.Image = Global.PanelImages.ImageResources.LayoutA4PortraitNormal
        Me.LayoutPortraitPictureBox.Location = New System.Drawing.Point(5, 360)
        Me.LayoutPortraitPictureBox.Name = "picPaperPortrait"
        Me.LayoutPortraitPictureBox.Size = New System.Drawing.Size(131, 104)
        Me.LayoutPortraitPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LayoutPortraitPictureBox.TabIndex = 4
        Me.LayoutPortraitPictureBox.TabStop = False
        '
        'LayoutCPictureBox
        '
        Me.LayoutCPictureBox.Image = Global.PanelImages.ImageResources.LayoutA4CNormal
        Me.LayoutCPictureBox.Location = New System.Drawing.Point(5, 198)
        Me.LayoutCPictureBox.Name = "picPaperC"
        Me.LayoutCPictureBox.Size = New System.Drawing.Size(131, 76)
        Me.LayoutCPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LayoutCPictureBox.TabIndex = 4
        Me.LayoutCPictureBox.TabStop = False
        '
        'FileNewContextMenu
        '
        Me.FileNewContextMenu.Name = "cmsImage"
        Me.FileNewContextMenu.Size = New System.Drawing.Size(61, 4)
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.EditMenuItem, Me.ImageEditMenuItem, Me.SizeMenuItem, Me.StampMenuItem, Me.HelpMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MenuStrip1"
        Me.MainMenu.Size = New System.Drawing.Size(1008, 26)
        Me.MainMenu.TabIndex = 11
        Me.MainMenu.Text = "MenuStrip1"
        Me.MainMenu.Visible = False
        '
        'FileMenuItem
        '
        Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileNewMenuItem, Me.FileOpenMenuItem, Me.FileSeparator1, Me.FileSaveAsMenuItem, Me.FileSaveMenuItem, Me.FileSeparator2, Me.FileExportMenuItem, Me.FileSeparator3, Me.FilePrintMenuItem, Me.FileSeparator4, Me.FileExitMenuItem})
        Me.FileMenuItem.Name = "mnuFile"
        Me.FileMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.FileMenuItem.Text = "ファイル(&F)"
        '
        'FileNewMenuItem
        '
        Me.FileNewMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileNewClearMenuItem, Me.FileNewOpenMenuItem, Me.FileNewClipboardMenuItem})
        Me.FileNewMenuItem.Name = "mnuFile_New"
        Me.FileNewMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.FileNewMenuItem.Text = "新規作成(&N)"
        '
        'FileNewClearMenuItem
        '
        Me.FileNewClearMenuItem.Name = "mnuFile_New_Clear"
        Me.FileNewClearMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.FileNewClearMenuItem.Size = New System.Drawing.Size(346, 22)
        Me.FileNewClearMenuItem.Text = "クリア(&N)"
        '
        'FileNewOpenMenuItem
        '
        Me.FileNewOpenMenuItem.Name = "mnuFile_New_Open"
        Me.FileNewOpenMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.FileNewOpenMenuItem.Size = New System.Drawing.Size(346, 22)
        Me.FileNewOpenMenuItem.Text = "新しい画像を開く(&I)"
        '
        'FileNewClipboardMenuItem
        '
        Me.FileNewClipboardMenuItem.Name = "mnuFile_New_Clipboard"
        Me.FileNewClipboardMenuItem.ShortcutKeyDisplayString = ""
        Me.FileNewClipboardMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.FileNewClipboardMenuItem.Size = New System.Drawing.Size(346, 22)
        Me.FileNewClipboardMenuItem.Text = "クリップボードから画像を開く(&V)"
        '
        'FileOpenMenuItem
        '
        Me.FileOpenMenuItem.Name = "mnuFile_Open"
        Me.FileOpenMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.FileOpenMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.FileOpenMenuItem.Text = "開く(&O)"
        '
        'FileSeparator1
        '
        Me.FileSeparator1.Name = "mnuFile_Split1"
        Me.FileSeparator1.Size = New System.Drawing.Size(198, 6)
        '
        'FileSaveAsMenuItem
        '
        Me.FileSaveAsMenuItem.Name = "mnuFile_SaveAs"
        Me.FileSaveAsMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.FileSaveAsMenuItem.Text = "名前を付けて保存(&A)"
        '
        'FileSaveMenuItem
        '
        Me.FileSaveMenuItem.Name = "mnuFile_Save"
        Me.FileSaveMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.FileSaveMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.FileSaveMenuItem.Text = "上書き保存(&S)"
        '
        'FileSeparator2
        '
        Me.FileSeparator2.Name = "mnuFile_Split2"
        Me.FileSeparator2.Size = New System.Drawing.Size(198, 6)
        '
        'FileExportMenuItem
        '
        Me.FileExportMenuItem.Name = "mnuFile_Export"
        Me.FileExportMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.FileExportMenuItem.Text = "エクスポート(&E)"
        '
        'FileSeparator3
        '
        Me.FileSeparator3.Name = "mnuFile_Split3"
        Me.FileSeparator3.Size = New System.Drawing.Size(198, 6)
        '
        'FilePrintMenuItem
        '
        Me.FilePrintMenuItem.Name = "mnuFile_Print"
        Me.FilePrintMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.FilePrintMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.FilePrintMenuItem.Text = "印刷(&P)"
        '
        'FileSeparator4
        '
        Me.FileSeparator4.Name = "mnuFile_Split4"
        Me.FileSeparator4.Size = New System.Drawing.Size(198, 6)
        '
        'FileExitMenuItem
        '
        Me.FileExitMenuItem.Name = "mnuFile_Exit"
        Me.FileExitMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.FileExitMenuItem.ShowShortcutKeys = False
        Me.FileExitMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.FileExitMenuItem.Text = "終了(&X)"
        '
        'EditMenuItem
        '
        Me.EditMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditUndoMenuItem, Me.EditRedoMenuItem})
        Me.EditMenuItem.Name = "mnuEdit"
        Me.EditMenuItem.Size = New System.Drawing.Size(61, 22)
        Me.EditMenuItem.Text = "編集(&E)"
        '
        'EditUndoMenuItem
        '
        Me.EditUndoMenuItem.Name = "mnuEdit_Undo"
        Me.EditUndoMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.EditUndoMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.EditUndoMenuItem.Text = "元に戻す(&U)"
        '
        'EditRedoMenuItem
        '
        Me.EditRedoMenuItem.Name = "mnuEdit_Redo"
        Me.EditRedoMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.EditRedoMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.EditRedoMenuItem.Text = "やり直し(&R)"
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
        'SizeMenuItem
        '
        Me.SizeMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SizeA4MenuItem, Me.SizeA4LandscapeMenuItem, Me.SizeA4PortraitMenuItem, Me.SizeSeparator1, Me.SizeB4MenuItem, Me.SizeB4LandscapeMenuItem, Me.SizeB4PortraitMenuItem, Me.SizeSeparator2, Me.SizeA3MenuItem, Me.SizeA3LandscapeMenuItem, Me.SizeA3PortraitMenuItem, Me.SizeSeparator3, Me.SizeA2MenuItem, Me.SizeA2LandscapeMenuItem, Me.SizeA2PortraitMenuItem, Me.SizeSeparator4, Me.SizeA2NMenuItem, Me.SizeA2NLandscapeMenuItem, Me.SizeA2NPortraitMenuItem})
        Me.SizeMenuItem.Name = "mnuSize"
        Me.SizeMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.SizeMenuItem.Text = "サイズ切替(&S)"
        '
        'SizeA4MenuItem
        '
        Me.SizeA4MenuItem.Checked = True
        Me.SizeA4MenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SizeA4MenuItem.Name = "mnuSize_A4C"
        Me.SizeA4MenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeA4MenuItem.Text = "正方形 210×210 (ユーザー定義)"
        '
        'SizeA4LandscapeMenuItem
        '
        Me.SizeA4LandscapeMenuItem.Name = "mnuSize_A4Landscape"
        Me.SizeA4LandscapeMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeA4LandscapeMenuItem.Text = "A4 210×297 (横置き)"
        '
        'SizeA4PortraitMenuItem
        '
        Me.SizeA4PortraitMenuItem.Name = "mnuSize_A4Portrait"
        Me.SizeA4PortraitMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeA4PortraitMenuItem.Text = "A4 297×210 (縦置き)"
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
        'SizeA2NMenuItem
        '
        Me.SizeA2NMenuItem.Name = "mnuSize_A2NC"
        Me.SizeA2NMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SizeA2NMenuItem.Text = "正方形 432×432（ユーザー定義）"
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
        'HelpMenuItem
        '
        Me.HelpMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpContentsMenuItem, Me.HelpOnePointMenuItem, Me.HelpSeparator, Me.HelpAboutMenuItem})
        Me.HelpMenuItem.Name = "mnuHelp"
        Me.HelpMenuItem.Size = New System.Drawing.Size(75, 22)
        Me.HelpMenuItem.Text = "ヘルプ(&H)"
        '
        'HelpContentsMenuItem
        '
        Me.HelpContentsMenuItem.Name = "mnuHelp_Help"
        Me.HelpContentsMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpContentsMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.HelpContentsMenuItem.Text = "ヘルプ(&H)"
        '
        'HelpOnePointMenuItem
        '
        Me.HelpOnePointMenuItem.Name = "mnuHelp_OnePoint"
        Me.HelpOnePointMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.HelpOnePointMenuItem.Text = "ワンポイントアドバイス(&N)"
        '
        'HelpSeparator
        '
        Me.HelpSeparator.Name = "ToolStripMenuItem6"
        Me.HelpSeparator.Size = New System.Drawing.Size(224, 6)
        '
        'HelpAboutMenuItem
        '
        Me.HelpAboutMenuItem.Name = "mnuHelp_About"
        Me.HelpAboutMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.HelpAboutMenuItem.Text = "バージョン情報(&A)"
        '
        'HelpPictureBox
        '
        Me.HelpPictureBox.Image = Global.PanelImages.ImageResources.SousaHelpNormal
        Me.HelpPictureBox.Location = New System.Drawing.Point(485, 0)
        Me.HelpPictureBox.Name = "picSousa_Help"
        Me.HelpPictureBox.Size = New System.Drawing.Size(80, 78)
        Me.HelpPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.HelpPictureBox.TabIndex = 10
        Me.HelpPictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.HelpPictureBox, "本ソフトのヘルプを表示します")
        '
        'ExportPictureBox
        '
        Me.ExportPictureBox.Image = Global.PanelImages.ImageResources.SousaExportNormal
        Me.ExportPictureBox.Location = New System.Drawing.Point(366, 0)
        Me.ExportPictureBox.Name = "picSousa_Export"
        Me.ExportPictureBox.Size = New System.Drawing.Size(113, 78)
        Me.ExportPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ExportPictureBox.TabIndex = 10
        Me.ExportPictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.ExportPictureBox, "現在編集中の内容を画像ファイルとして保存します")
        '
        'SavePictureBox
        '
        Me.SavePictureBox.Image = Global.PanelImages.ImageResources.SousaSaveNormal
        Me.SavePictureBox.Location = New System.Drawing.Point(247, 0)
        Me.SavePictureBox.Name = "picSousa_SaveAs"
        Me.SavePictureBox.Size = New System.Drawing.Size(113, 78)
        Me.SavePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SavePictureBox.TabIndex = 10
        Me.SavePictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SavePictureBox, "現在編集中の内容をデータファイルとして保存します")
        '
        'OpenPictureBox
        '
        Me.OpenPictureBox.Image = Global.PanelImages.ImageResources.SousaOpenNormal
        Me.OpenPictureBox.Location = New System.Drawing.Point(128, 0)
        Me.OpenPictureBox.Name = "picSousa_Open"
        Me.OpenPictureBox.Size = New System.Drawing.Size(113, 78)
        Me.OpenPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.OpenPictureBox.TabIndex = 10
        Me.OpenPictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.OpenPictureBox, "保存済みのデータファイルを開きます")
        '
        'NewPictureBox
        '
        Me.NewPictureBox.Image = Global.PanelImages.ImageResources.SousaNewNormal
        Me.NewPictureBox.Location = New System.Drawing.Point(9, 0)
        Me.NewPictureBox.Name = "picSousa_New_Open"
        Me.NewPictureBox.Size = New System.Drawing.Size(113, 78)
        Me.NewPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.NewPictureBox.TabIndex = 10
        Me.NewPictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.NewPictureBox, "新たなデータを作成します")
        '
        'PrintPictureBox
        '
        Me.PrintPictureBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintPictureBox.Image = Global.PanelImages.ImageResources.SousaPrintNormal
        Me.PrintPictureBox.Location = New System.Drawing.Point(905, 0)
        Me.PrintPictureBox.Name = "picSousa_Print"
        Me.PrintPictureBox.Size = New System.Drawing.Size(80, 78)
        Me.PrintPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PrintPictureBox.TabIndex = 2
        Me.PrintPictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.PrintPictureBox, "現在編集中の内容を印刷します")
        '
        'OnePointPictureBox
        '
        Me.OnePointPictureBox.Image = CType(resources.GetObject("picSousa_OnePoint.Image"), System.Drawing.Image)
        Me.OnePointPictureBox.Location = New System.Drawing.Point(571, 0)
        Me.OnePointPictureBox.Name = "picSousa_OnePoint"
        Me.OnePointPictureBox.Size = New System.Drawing.Size(80, 78)
        Me.OnePointPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.OnePointPictureBox.TabIndex = 12
        Me.OnePointPictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.OnePointPictureBox, "ワンポイントヘルプを表示します")
        '
        'ImageEditPictureBox
        '
        Me.ImageEditPictureBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageEditPictureBox.Image = Global.PanelImages.ImageResources.SousaEditNormal
        Me.ImageEditPictureBox.Location = New System.Drawing.Point(819, 0)
        Me.ImageEditPictureBox.Name = "picSousa_ImageEdit"
        Me.ImageEditPictureBox.Size = New System.Drawing.Size(80, 78)
        Me.ImageEditPictureBox.TabIndex = 13
        Me.ImageEditPictureBox.TabStop = False
        Me.HintToolTip.SetToolTip(Me.ImageEditPictureBox, "外部ソフトウェアを利用して、画像を編集します")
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
        Me.Controls.Add(Me.ImageEditPictureBox)
        Me.Controls.Add(Me.OnePointPictureBox)
        Me.Controls.Add(Me.HelpPictureBox)
        Me.Controls.Add(Me.ExportPictureBox)
        Me.Controls.Add(Me.SavePictureBox)
        Me.Controls.Add(Me.OpenPictureBox)
        Me.Controls.Add(Me.NewPictureBox)
        Me.Controls.Add(Me.PrintPictureBox)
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
        CType(Me.ZoomResetPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZoomPlusPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DesignOwnerPanel.ResumeLayout(False)
        CType(Me.BackgroundStampPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BackgroundSizePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BackgroundTypePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsertTextPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeA2NPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeA2PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeA3PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HintPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeB4PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeA4PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutLandscapePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutPortraitPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutCPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        CType(Me.HelpPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExportPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SavePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpenPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OnePointPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageEditPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RedoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UndoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuShowPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' Not declared WithEvents, so no Handles clause can bind to it; InitializeComponent only sets
    ''' its FileName to "OpenFileDialog1".
    ''' </summary>
    Private OpenImageDialog As System.Windows.Forms.OpenFileDialog
    Private SaveImageDialog As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' Panel2 is fixed and the splitter cannot move, so resizing the form only changes Panel1. At
    ''' the designer width of 1007 with a distance of 838 and a splitter of 1, Panel2 is 1007 - 838
    ''' - 1 = 168 px wide, the right edge of its widest picture (picPaperSize3L at 112 + 56).
    ''' </summary>
    Public WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Anchored Top|Right inside Panel1 at x 796, so it keeps its gap to the right edge as Panel1
    ''' widens. It shows the ZoomMinusNormal resource and carries the reset tooltip.
    ''' </summary>
    Private WithEvents ZoomResetPictureBox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Sits at x 778, which is 18 px left of the reset picture: 15 px for its own width plus a 3 px
    ''' gap.
    ''' </summary>
    Private WithEvents ZoomPlusPictureBox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' AutoScroll is on, so an editor larger than this panel scrolls instead of being clipped.
    ''' </summary>
    Private DesignOwnerPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' AllowDrop is set, so drag-and-drop events reach this control.
    ''' </summary>
    Private WithEvents DesignEditor As FabricImageEditor
    ''' <summary>
    ''' The three 145×43 background pictures in Panel2 sit at y 0, 155 and 464. The size, layout and
    ''' text-insert pictures fill the bands between them.
    ''' </summary>
    Private WithEvents BackgroundStampPictureBox As System.Windows.Forms.PictureBox
    Private WithEvents BackgroundSizePictureBox As System.Windows.Forms.PictureBox
    Private WithEvents BackgroundTypePictureBox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Its BackColor is the same 224, 223, 227 as Panel2, so it has no visible box around its
    ''' image.
    ''' </summary>
    Private WithEvents InsertTextPictureBox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Shows the Size3LNormal resource at (112, 131). Its right edge, 112 + 56 = 168, matches
    ''' Panel2's width.
    ''' </summary>
    Private WithEvents SizeA2NPictureBox As System.Windows.Forms.PictureBox
    Private WithEvents SizeA2PictureBox As System.Windows.Forms.PictureBox
    Private WithEvents SizeA3PictureBox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Anchored Bottom|Right, so it stays at the bottom of Panel2 when the form grows taller.
    ''' </summary>
    Private WithEvents HintPictureBox As System.Windows.Forms.PictureBox
    Private WithEvents SizeB4PictureBox As System.Windows.Forms.PictureBox
    Private WithEvents SizeA4PictureBox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The layout pictures stack at y 198 (C), 279 (landscape) and 360 (portrait). They share
    ''' TabIndex 4, but TabStop is False on each.
    ''' </summary>
    Private WithEvents LayoutLandscapePictureBox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Its Size is 131×104, taller than the other two layout pictures at 76.
    ''' </summary>
    Private WithEvents LayoutPortraitPictureBox As System.Windows.Forms.PictureBox
    Private WithEvents LayoutCPictureBox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Named "cmsImage" and created in the _components container, but no items are added here.
    ''' </summary>
    Private WithEvents FileNewContextMenu As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Starts hidden but is still the form's MainMenuStrip. Its items carry the keyboard shortcuts.
    ''' </summary>
    Private MainMenu As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' Not WithEvents; only its sub-items are declared for handling.
    ''' </summary>
    Private FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents FileNewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents FileNewClearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents FileNewOpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Bound to Ctrl+Shift+V, so it does not clash with the stamp paste on Ctrl+V.
    ''' </summary>
    Private WithEvents FileNewClipboardMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents FileOpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private FileSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents FileSaveAsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents FileSaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private FileSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents FileExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private FileSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents FilePrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private FileSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Bound to Alt+F4 with ShowShortcutKeys False, so the shortcut is not drawn beside the item.
    ''' </summary>
    Private WithEvents FileExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Its children take Ctrl+Z for undo and Ctrl+Y for redo.
    ''' </summary>
    Private EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents EditUndoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents EditRedoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ImageEditBrowseMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is the size-switch menu, named "mnuSize". It holds four groups of square, landscape and
    ''' portrait items.
    ''' </summary>
    Private SizeMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Starts checked, so the 210×210 square is the initial size.
    ''' </summary>
    Private WithEvents SizeA4MenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The menu text puts width first: 210×297 for landscape and 297×210 for portrait.
    ''' </summary>
    Private WithEvents SizeA4LandscapeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SizeA4PortraitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SizeA2MenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SizeA2LandscapeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents HelpContentsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private HelpSeparator As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The toolbar pictures run along y 0 at x 9, 128, 247, 366, 485 and 571. Each 113 px wide one
    ''' is followed by a 6 px gap, for example 9 + 113 + 6 = 128.
    ''' </summary>
    Private WithEvents HelpPictureBox As System.Windows.Forms.PictureBox
    Private WithEvents ExportPictureBox As System.Windows.Forms.PictureBox
    Private WithEvents SavePictureBox As System.Windows.Forms.PictureBox
    Private WithEvents OpenPictureBox As System.Windows.Forms.PictureBox
    Private WithEvents NewPictureBox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Anchored Top|Right like ImageEditPictureBox and MenuShowPictureBox, so these three follow
    ''' the right edge while the left-hand toolbar stays put.
    ''' </summary>
    Private WithEvents PrintPictureBox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' DoWork runs off the UI thread, so its handler must not touch controls. Results belong in
    ''' RunWorkerCompleted.
    ''' </summary>
    Private WithEvents ImageLoadWorker As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Its image comes from the form's resx resources rather than ImageResources.
    ''' </summary>
    Private WithEvents OnePointPictureBox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' SetToolTip is called only for the zoom, paper-size and toolbar pictures. The background,
    ''' layout, insert-text and hint pictures get no tooltip.
    ''' </summary>
    Private HintToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Unlike the other toolbar pictures it has no AutoSize SizeMode, so it stays at the 80×78 set
    ''' here.
    ''' </summary>
    Private WithEvents ImageEditPictureBox As System.Windows.Forms.PictureBox

End Class
