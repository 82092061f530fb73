Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainForm

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This field can stay Nothing, which is why Dispose checks it before use.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents mnuSizeSpe1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSizeB4C As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSizeB4Landscape As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSizeB4Portrait As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSizeSpe2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSizeA3C As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSizeA3Landscape As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSizeA3Portrait As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSizeSpe3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSizeA2C As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSizeA2Landscape As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSizeA2Portrait As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSizeSpe4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSizeA2NC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSizeA2NLandscape As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSizeA2NPortrait As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsImageEdit As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuStamp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampInsertText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampSplit1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuStampEditCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampEditPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampEditDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampSplit2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuStampEditEditText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsStamp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuStampOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampOrderTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampOrderFront As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampOrderSplit1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuStampOrderBack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampOrderLast As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampSplit3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuStampEditPasteFromContextmenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStampInsertTextFromContextmenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picSousaRedo As System.Windows.Forms.PictureBox
    Friend WithEvents picSousaUndo As System.Windows.Forms.PictureBox
    Friend WithEvents mnuStampSplit4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuStampListView As System.Windows.Forms.ToolStripMenuItem

    '画像ファイルを指定する場合のフィルタ文字列
    Private _fileFilter As String = "Image File (*.jpeg;*.jpg;*.bmp;*.png;*.tiff;*.tif;*.gif)|*.jpeg;*.jpg;*.bmp;*.png;*.tiff;*.tif;*.gif"

    Private _currentFilePath As String = ""

    Private _dataFolder As String = ""

    Private _lastExportPath As String = ""

    Private _exportFolder As String = ""

    Private _isDirty As Boolean = False

    ''' <summary>
    ''' Starting at 1.0 means a scale applied before any zoom change leaves sizes unchanged.
    ''' </summary>
    Private _scaleFactor As Single = 1.0F

    Private _historyOverride As Boolean = True
    Private _isDrawing As Boolean = False
    Private _isFirstToggleOn As Boolean = False
    Private _isSecondToggleOn As Boolean = False
    Private _isUpdatingMenu As Boolean = False
    Private _isFileWatching As Boolean = False

    ''' <summary>
    ''' The undo and redo lists are created with the form, so they start empty rather than Nothing.
    ''' Each entry is a separate byte array.
    ''' </summary>
    Private _undoHistory As New List(Of Byte())
    Private _redoHistory As New List(Of Byte())

    ''' <summary>
    ''' This stays Nothing until a process is assigned, so callers must test it before use.
    ''' </summary>
    Private _externalProcess As Process = Nothing

    ''' <summary>
    ''' This stays Nothing until a watcher is assigned, so callers must test it before use.
    ''' </summary>
    Private _folderWatcher As FileSystemWatcher = Nothing

    Private _tempDirectory As String = ""

    ''' <summary>
    ''' These have no initializer, so both start at 0.
    ''' </summary>
    Private _undoIndex As Integer
    Private _zoomLevel As Integer

    ''' <summary>
    ''' 274 is 0x0112, the Win32 WM_SYSCOMMAND message id. It must keep this exact value, or code
    ''' that compares incoming messages with it will never match.
    ''' </summary>
    Private Const WmSysCommand As Integer = 274

    ''' <summary>
    ''' InitializeComponent creates and assigns the controls declared above. Until it returns, every
    ''' one of those fields is Nothing, so any setup that touches a control must come after this
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The debugger steps over this method rather than stopping inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even when disposing the components throws, so the
        ' form's own handle is still released.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched. The Nothing check covers a form that never created a container.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
