Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Private WithEvents picPaperLandscape As System.Windows.Forms.PictureBox

    Private WithEvents picPaperPortrait As System.Windows.Forms.PictureBox

    Private WithEvents picPaperC As System.Windows.Forms.PictureBox

    Private WithEvents picSousaPrint As System.Windows.Forms.PictureBox

    Friend WithEvents mnuFileNewClear As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents mnuFileNewOpen As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents mnuFileNewClipboard As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents openFileDialog1 As System.Windows.Forms.OpenFileDialog

    Private WithEvents saveFileDialog1 As System.Windows.Forms.SaveFileDialog

    Private WithEvents splitContainer2 As System.Windows.Forms.SplitContainer

    Private WithEvents cmsFileNew As System.Windows.Forms.ContextMenuStrip

    Private WithEvents picSousaNewOpen As System.Windows.Forms.PictureBox

    Private WithEvents picSousaOpen As System.Windows.Forms.PictureBox

    Private WithEvents picSousaSaveAs As System.Windows.Forms.PictureBox

    Private WithEvents picSousaExport As System.Windows.Forms.PictureBox

    Private WithEvents picSousaHelp As System.Windows.Forms.PictureBox

    Private WithEvents menuStrip1 As System.Windows.Forms.MenuStrip

    Private WithEvents backgroundWorker1 As System.ComponentModel.BackgroundWorker

    Private WithEvents picSousaOnePoint As System.Windows.Forms.PictureBox

    Private WithEvents picPaperSizeL As System.Windows.Forms.PictureBox

    Private WithEvents picPaperSizeM As System.Windows.Forms.PictureBox

    Private WithEvents picPaperSizeS As System.Windows.Forms.PictureBox

    Private WithEvents picPaperSize2L As System.Windows.Forms.PictureBox

    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip

    Private WithEvents picPaperSize3L As System.Windows.Forms.PictureBox

    Private WithEvents picSousaImageEdit As System.Windows.Forms.PictureBox

    Private WithEvents picStampInsertText As System.Windows.Forms.PictureBox

    Private WithEvents picHint As System.Windows.Forms.PictureBox

    Private WithEvents picBackgroundStamp As System.Windows.Forms.PictureBox

    Private WithEvents picBackgroundSize As System.Windows.Forms.PictureBox

    Private WithEvents picBackgroundType As System.Windows.Forms.PictureBox

    Friend WithEvents uDesign1 As FabricImageEditor

    Private WithEvents picZoomReset As System.Windows.Forms.PictureBox

    Private WithEvents picZoomPlus As System.Windows.Forms.PictureBox

    Friend WithEvents pnlDesignOwner As System.Windows.Forms.Panel

    Private WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuEditUndo As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuEditRedo As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuFileNew As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuFileSplit1 As System.Windows.Forms.ToolStripSeparator

    Private WithEvents mnuFileSaveAs As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuFileSplit2 As System.Windows.Forms.ToolStripSeparator

    Private WithEvents mnuFileExport As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuFileSplit3 As System.Windows.Forms.ToolStripSeparator

    Private WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuFileSplit4 As System.Windows.Forms.ToolStripSeparator

    Private WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuSize As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuSizeA4C As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuSizeA4Portrait As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuSizeA4Landscape As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents mnuHelpHelp As System.Windows.Forms.ToolStripMenuItem

    Private WithEvents toolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator

End Class
