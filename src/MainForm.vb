Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainForm

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This field can stay Nothing, which is why Dispose checks it before use.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These separators and menu items are declared WithEvents, which lets a Handles clause in this
    ''' class bind to their events.
    ''' </summary>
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

    ''' <summary>
    ''' An empty path means the document has no file yet. SaveButtonAction then goes through Save
    ''' As, and UpdateFormTitle shows only the application title.
    ''' </summary>
    Private _currentFilePath As String = ""

    ''' <summary>
    ''' This is the starting folder of the .fab open and save dialogs. Load reads it from the
    ''' settings, and each file that is opened or saved successfully replaces it with that file's
    ''' folder.
    ''' </summary>
    Private _dataFolder As String = ""

    ''' <summary>
    ''' This is the starting folder of the background image dialog. It is replaced by the folder of
    ''' the picked file, but only after the user also gets past ConfirmSave.
    ''' </summary>
    Private _pictureFolder As String = ""

    ''' <summary>
    ''' This is the starting folder of the export dialog. It is replaced by the folder of every
    ''' export target the user accepts, even if writing the file then fails.
    ''' </summary>
    Private _exportFolder As String = ""

    Private _isKeyHeld As Boolean = False

    ''' <summary>
    ''' Starting at 1.0 means a scale applied before any zoom change leaves sizes unchanged.
    ''' </summary>
    Private _scaleFactor As Single = 1.0F

    ''' <summary>
    ''' ConfirmSave asks about saving only while IsSaved is False. RestoreSnapshot writes this field
    ''' directly, while the other methods shown here set IsSaved.
    ''' </summary>
    Private _isSaved As Boolean = True
    Private _isDrawing As Boolean = False
    ''' <summary>
    ''' UpdateHistoryButtons reads these two flags to decide whether to replay the enter or the
    ''' leave handler. That keeps each picture matching where the pointer is after the history
    ''' changes.
    ''' </summary>
    Private _isPointerOnUndo As Boolean = False
    Private _isPointerOnRedo As Boolean = False
    Private _isUpdatingMenu As Boolean = False
    ''' <summary>
    ''' StartExternalEdit sets this flag and DisposeFileWatcher clears it before anything else.
    ''' While it is False, ReadBackBackground ignores change notices, so a notice already queued
    ''' when the watch stops does nothing.
    ''' </summary>
    Private _isFileWatching As Boolean = False

    ''' <summary>
    ''' The undo and redo lists are created with the form, so they start empty rather than Nothing.
    ''' Each entry is a separate byte array.
    ''' </summary>
    Private _undoHistory As New List(Of Byte())
    ''' <summary>
    ''' Entries are added and removed only at the end of each list, so both lists behave as stacks
    ''' of serialized documents.
    ''' </summary>
    Private _redoHistory As New List(Of Byte())

    ''' <summary>
    ''' This stays Nothing until a process is assigned, so callers must test it before use.
    ''' </summary>
    Private _externalProcess As Process = Nothing

    ''' <summary>
    ''' This stays Nothing until a watcher is assigned, so callers must test it before use.
    ''' </summary>
    Private _folderWatcher As FileSystemWatcher = Nothing

    ''' <summary>
    ''' A folder with a random name is created under the temp path for each external edit. It holds
    ''' the background.png that the watcher observes.
    ''' </summary>
    Private _tempDirectory As String = ""

    ''' <summary>
    ''' These have no initializer, so both start at 0.
    ''' </summary>
    Private _undoIndex As Integer
    ''' <summary>
    ''' _zoomLevel counts ZoomIn steps from 0 up to 4, and SetViewScale sets it back to 0 whenever
    ''' the scale is exactly 1.
    ''' </summary>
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

#Region "起動"

    ''' <summary>
    ''' Restores what FormClosing saved, places the canvas and starts an empty document.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.SetBounds(My.Settings.left, My.Settings.top, My.Settings.width, My.Settings.height)
        Me.WindowState = CType(My.Settings.windowstate, FormWindowState)
        _dataFolder = My.Settings.FolderPath_Data
        _pictureFolder = My.Settings.FolderPath_Pic
        _exportFolder = My.Settings.FolderPath_Export

        ' The canvas panel takes the left pane below the zoom pictures.
        Dim top As Integer = ZoomPlusPictureBox.Bottom + 6
        ' The panel fills the left pane from six pixels below the zoom picture down to the bottom.
        ' For example, if the picture's Bottom is 34 and the pane is 600 high, top is 40 and the
        ' panel is 560 high. The four-sided anchor set next keeps those margins as the split pane
        ' resizes.
        DesignOwnerPanel.SetBounds(0, top, MainSplitContainer.Panel1.ClientSize.Width, MainSplitContainer.Panel1.ClientSize.Height - top)
        DesignOwnerPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        ' The editor sits at the panel's origin. SetViewScale later makes it larger than the
        ' panel, which gives the panel scroll bars.
        DesignEditor.Location = Point.Empty
        DesignEditor.ContextMenuStrip = StampContextMenu

        AttachClickHandlers()
        ' InitializeData keeps the paper type and orientation of the document already in
        ' AppState.Document and replaces everything else.
        InitializeData()
        ' A scale of 1 also resets _zoomLevel and sizes the canvas to the panel's bounds set
        ' above, so this call has to come after the panel is laid out.
        SetViewScale(1, 0, 0)
        RefreshAll()
    End Sub

#End Region

#Region "ファイル"

    ''' <summary>
    ''' A new empty document on the current paper. The history is emptied.
    ''' </summary>
    Private Function InitializeData() As Boolean
        ' Any exception in the steps below is caught and reported only as a False result, and
        ' whatever steps ran before it stay done.
        Try
            ' An external edit still in progress is stopped and its program asked to close.
            ' Otherwise its read-back would write into the new document's CurrentImage.
            If _folderWatcher IsNot Nothing Then DisposeFileWatcher(True)
            Dim data As New c_Data
            data.PaperType = AppState.Document.PaperType
            data.PaperOrientation = AppState.Document.PaperOrientation
            AppState.Document = data
            ' With the path cleared, the next Save shows the Save As dialog.
            _currentFilePath = ""
            DesignEditor.RebuildBrush()
            ' A fresh document counts as saved, so ConfirmSave does not ask about it.
            IsSaved = True
            ' SetPaper writes the same values back and also refreshes the paper menu checks and
            ' the size and layout pictures.
            SetPaper(data.PaperType, data.PaperOrientation)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Asks to save changed data. False means the user cancelled or the save did not complete.
    ''' </summary>
    Private Function ConfirmSave() As Boolean
        If IsSaved Then Return True
        Select Case MessageBox.Show("現在のデータを保存しますか？", My.Application.Info.Title, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            ' Yes saves through SaveButtonAction, which may show Save As. Returning IsSaved makes
            ' a cancelled dialog, or a write that threw, count as not saved.
            Case DialogResult.Yes
                SaveButtonAction(Nothing, Nothing)
                Return IsSaved
            Case DialogResult.No
                Return True
        End Select
        ' Cancel, or closing the message box, ends up here, so the caller stops what it was doing.
        Return False
    End Function

    Private Sub NewClear(ByVal sender As Object, ByVal e As EventArgs) Handles FileNewClearMenuItem.Click
        ' If the user cancels the save question, the current document is left untouched.
        If Not ConfirmSave() Then Exit Sub
        InitializeData()
        RefreshAll()
    End Sub

    Private Sub NewFromImageFile(ByVal sender As Object, ByVal e As EventArgs) Handles FileNewOpenMenuItem.Click
        OpenImageDialog.Filter = _fileFilter
        OpenImageDialog.FileName = ""
        OpenImageDialog.InitialDirectory = _pictureFolder
        ' The image is chosen before the save question, so cancelling either dialog leaves the
        ' document as it was.
        If OpenImageDialog.ShowDialog(Me) <> DialogResult.OK OrElse Not ConfirmSave() Then Exit Sub
        _pictureFolder = Path.GetDirectoryName(OpenImageDialog.FileName)
        ' The image loaded from a file keeps that file open for as long as the image is in use.
        NewFromImage(Bitmap.FromFile(OpenImageDialog.FileName))
    End Sub

    Private Sub NewFromClipboard(ByVal sender As Object, ByVal e As EventArgs) Handles FileNewClipboardMenuItem.Click
        Dim picture As Image = Clipboard.GetImage()
        ' GetImage gives Nothing when the clipboard holds no image; the method then ends before
        ' asking anything.
        If picture Is Nothing OrElse Not ConfirmSave() Then Exit Sub
        NewFromImage(picture)
    End Sub

    ''' <summary>
    ''' New data with the image as its background, as a dropped image file does.
    ''' </summary>
    Private Sub NewFromImage(ByVal background As Image)
        ' InitializeData runs first, so the new background lands in an empty document on the
        ' current paper.
        InitializeData()
        AppState.Document.LoadedImage = background
        AppState.Document.UpdateImage()
        ' The brush is rebuilt after the image is set, so the canvas paints the new background.
        DesignEditor.RebuildBrush()
        SetViewScale(1, 0, 0)
        ' The document exists only in memory, so it is marked unsaved and a later close or new
        ' document prompts.
        IsSaved = False
        RefreshAll()
    End Sub

    Private Sub OpenDataFile(ByVal sender As Object, ByVal e As EventArgs) Handles FileOpenMenuItem.Click
        Using dialog As New OpenFileDialog
            dialog.Filter = "Data File (*.fab)|*.fab"
            dialog.InitialDirectory = _dataFolder
            ' Exit Sub inside the Using still disposes the dialog. It also skips RefreshAll, which
            ' is not needed because nothing changed.
            If dialog.ShowDialog(Me) <> DialogResult.OK OrElse Not ConfirmSave() Then Exit Sub
            If LoadDataFile(dialog.FileName) Then
                ' The view returns to scale 1 only after a successful load. After a failure the
                ' current document keeps its zoom.
                SetViewScale(1, 0, 0)
            Else
                MessageBox.Show("処理が失敗しました。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Using
        ' RefreshAll runs after both a successful and a failed load, updating the list, menus,
        ' buttons and title.
        RefreshAll()
    End Sub

    ''' <summary>
    ''' Reads a .fab file: the document with its background, then each stamp's picture from
    ''' SourceImageBuf, rendered again. A file that cannot be read leaves the open document.
    ''' </summary>
    Private Function LoadDataFile(ByVal fileName As String) As Boolean
        Try
            Dim data As c_Data
            ' The file is read completely before any state changes, so a missing file or
            ' unreadable data goes straight to Catch.
            Using stream As New FileStream(fileName, FileMode.Open, FileAccess.Read)
                ' CType throws InvalidCastException when the file's root object is not a c_Data,
                ' and that also ends in Catch.
                data = CType(New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(stream), c_Data)
            End Using
            ' InitializeData stops any external edit and clears the path. The document it creates
            ' is replaced on the next line, so the paper comes from the file.
            InitializeData()
            AppState.Document = data
            ' Items is indexed from 1 through Count, here and in every loop over it in this class.
            For i As Integer = 1 To AppState.Document.Items.Count
                With AppState.Document.Items(i)
                    ' SourceImageBuf holds the PNG bytes that SaveDataFile wrote. The MemoryStream
                    ' is not disposed, which keeps it available to the image made from it, as GDI+
                    ' requires for images read from a stream.
                    If .BrushInfo.SourceImageBuf IsNot Nothing Then .SourceImage = Image.FromStream(New MemoryStream(.BrushInfo.SourceImageBuf))
                    ' Render runs after the picture is restored, so each stamp is drawn from its
                    ' source image.
                    .Render()
                End With
            Next
            _currentFilePath = fileName
            _dataFolder = Path.GetDirectoryName(fileName)
            DesignEditor.RebuildBrush()
            IsSaved = True
            ' SetPaper brings the menu checks and pictures in line with the paper stored in the
            ' file.
            SetPaper(AppState.Document.PaperType, AppState.Document.PaperOrientation)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Save As.
    ''' </summary>
    Private Sub SaveData(ByVal sender As Object, ByVal e As EventArgs) Handles FileSaveAsMenuItem.Click
        ' Without a background there is nothing to save. Because Save reaches this method when
        ' there is no path, it also does nothing in that case.
        If Not AppState.Document.HasImage Then Exit Sub
        Using dialog As New SaveFileDialog
            dialog.Filter = "Data File (*.fab)|*.fab"
            dialog.InitialDirectory = _dataFolder
            ' The dialog offers the current file name, or an empty name for a document never
            ' saved.
            dialog.FileName = Path.GetFileName(_currentFilePath)
            If dialog.ShowDialog(Me) = DialogResult.OK Then SaveDataFile(dialog.FileName)
        End Using
    End Sub

    ''' <summary>
    ''' Save, asking for a name the first time.
    ''' </summary>
    Private Sub SaveButtonAction(ByVal sender As Object, ByVal e As EventArgs) Handles FileSaveMenuItem.Click
        ' A document that has never been saved has no path, so Save acts as Save As.
        If _currentFilePath = "" Then
            SaveData(sender, e)
        ElseIf AppState.Document.HasImage Then
            SaveDataFile(_currentFilePath)
        End If
    End Sub

    ''' <summary>
    ''' Writes the document with each stamp's picture in SourceImageBuf. IsSaved turns True.
    ''' </summary>
    Private Function SaveDataFile(ByVal fileName As String) As Boolean
        Try
            ' Before serialization, each stamp that has a SourceImage is encoded as PNG into its
            ' BrushInfo.SourceImageBuf. LoadDataFile rebuilds SourceImage from those bytes. A
            ' stamp without a SourceImage keeps whatever buffer it already had.
            For i As Integer = 1 To AppState.Document.Items.Count
                With AppState.Document.Items(i)
                    If .SourceImage IsNot Nothing Then
                        Using stream As New MemoryStream
                            .SourceImage.Save(stream, System.Drawing.Imaging.ImageFormat.Png)
                            .BrushInfo.SourceImageBuf = stream.ToArray()
                        End Using
                    End If
                End With
            Next
            ' FileMode.Create replaces an existing file of the same name.
            Using stream As New FileStream(fileName, FileMode.Create)
                Dim formatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                formatter.Serialize(stream, AppState.Document)
            End Using
            ' The path, folder, saved state and title change only after the write succeeds. A
            ' failure leaves IsSaved as it was, which ConfirmSave relies on.
            _currentFilePath = fileName
            _dataFolder = Path.GetDirectoryName(fileName)
            IsSaved = True
            UpdateFormTitle()
            Return True
        Catch ex As Exception
            ' The error is shown here, so callers only check the result.
            MessageBox.Show("処理が失敗しました。" & vbCrLf & ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The paper area with its stamps, at the paper's pixel size.
    ''' </summary>
    Private Function RenderPaper() As Bitmap
        ' The bitmap covers just the paper area. The caller owns it and must dispose it; both
        ' callers do so with Using.
        Dim result As New Bitmap(AppState.Document.PaperSizePixel.Width, AppState.Document.PaperSizePixel.Height)
        Using g As Graphics = Graphics.FromImage(result)
            ' Shifting by minus the paper's position puts the paper's corner at the bitmap origin.
            ' For example, with the paper at (120, 80), a point the editor draws at (120, 80)
            ' lands at (0, 0), and anything outside the paper falls off the bitmap.
            g.TranslateTransform(-AppState.Document.PaperPosPixel.X, -AppState.Document.PaperPosPixel.Y)
            DesignEditor.DrawDocument(g)
        End Using
        Return result
    End Function

    Private Sub ExportData(ByVal sender As Object, ByVal e As EventArgs) Handles FileExportMenuItem.Click
        If Not AppState.Document.HasImage Then Exit Sub
        SaveImageDialog.Filter = "PNG (*.png)|*.png|JPEG (*.jpg;*.jpeg)|*.jpg;*.jpeg|BMP (*.bmp)|*.bmp"
        SaveImageDialog.InitialDirectory = _exportFolder
        SaveImageDialog.FileName = ""
        If SaveImageDialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' The folder is remembered as soon as a name is accepted, before the file is written.
        _exportFolder = Path.GetDirectoryName(SaveImageDialog.FileName)
        ExportImageFile(SaveImageDialog.FileName)
    End Sub

    Private Sub ExportImageFile(ByVal fileName As String)
        Dim format As System.Drawing.Imaging.ImageFormat = System.Drawing.Imaging.ImageFormat.Png
        ' The extension is compared in upper case, so ".Jpeg" selects JPEG. Any other extension,
        ' or none at all, is written as PNG.
        Select Case Path.GetExtension(fileName).ToUpper
            Case ".JPG", ".JPEG"
                format = System.Drawing.Imaging.ImageFormat.Jpeg
            Case ".BMP"
                format = System.Drawing.Imaging.ImageFormat.Bmp
        End Select
        Try
            Using panel As Bitmap = RenderPaper()
                panel.Save(fileName, format)
            End Using
        Catch ex As Exception
            MessageBox.Show("処理が失敗しました。" & vbCrLf & ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "印刷"

    ''' <summary>
    ''' The progress form is declared WithEvents so PrintProgress_Cancel can handle its CancelButton
    ''' event. It is Nothing outside a print job.
    ''' </summary>
    Private WithEvents _printProgress As PrintProgressForm
    Private _printCancelled As Boolean

    Private Sub PrintData(ByVal sender As Object, ByVal e As EventArgs) Handles FilePrintMenuItem.Click
        If Not AppState.Document.HasImage Then Exit Sub
        ' Using disposes both the print document and the dialog, whether or not the user prints.
        Using document As New System.Drawing.Printing.PrintDocument, dialog As New PrintDialog
            dialog.Document = document
            dialog.UseEXDialog = True
            If dialog.ShowDialog(Me) = DialogResult.OK Then PrintPanel(document)
        End Using
    End Sub

    ''' <summary>
    ''' Prints the paper area at the paper's size in millimetres, with the progress window, whose
    ''' Cancel stops the job.
    ''' </summary>
    Private Sub PrintPanel(ByVal document As System.Drawing.Printing.PrintDocument)
        Dim paper As Size = PaperSizeHelper.GetPaperSize()
        document.DocumentName = My.Application.Info.Title
        ' PaperSize takes hundredths of an inch, so millimetres are divided by 25.4 and multiplied
        ' by 100. For example, 210 × 297 mm gives 827 × 1169.
        document.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("Panel", CInt(paper.Width / 25.4 * 100), CInt(paper.Height / 25.4 * 100))
        ' StandardPrintController shows no built-in status window, so the progress form is the
        ' only one the user sees.
        document.PrintController = New System.Drawing.Printing.StandardPrintController
        AddHandler document.PrintPage, AddressOf PrintPanelPage
        ' The flag is cleared for each job, so a cancel from an earlier job does not carry over.
        _printCancelled = False
        _printProgress = New PrintProgressForm
        ' The panel is printed as a single page, so the progress runs from 0 to 1.
        _printProgress.ProgressMaximum = 1
        _printProgress.Show(Me)
        Try
            ' Print raises PrintPage on this thread and returns when the job ends. The Finally
            ' block closes the progress form even if printing throws.
            document.Print()
        Finally
            _printProgress.Close()
            _printProgress = Nothing
        End Try
    End Sub

    Private Sub PrintProgress_Cancel() Handles _printProgress.CancelButton
        ' The flag is only read at the start of the next PrintPage.
        _printCancelled = True
    End Sub

    Private Sub PrintPanelPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' DoEvents lets the progress form process a pending Cancel click before the flag is
        ' checked.
        Application.DoEvents()
        If _printCancelled Then
            ' Setting e.Cancel stops the whole job, not just this page.
            e.Cancel = True
            Exit Sub
        End If
        Dim paper As Size = PaperSizeHelper.GetPaperSize()
        ' With millimetre units, a rectangle the size of the paper fills the page, and DrawImage
        ' scales the rendered bitmap into it.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        Using panel As Bitmap = RenderPaper()
            e.Graphics.DrawImage(panel, New Rectangle(0, 0, paper.Width, paper.Height))
        End Using
        _printProgress.ProgressValue = 1
    End Sub

#End Region

#Region "元に戻す・やり直し"

    ''' <summary>
    ''' The last undo entry is the current document; undo moves it to the redo list and restores
    ''' the one before.
    ''' </summary>
    Private Sub PerformUndo(ByVal sender As Object, ByVal e As EventArgs) Handles EditUndoMenuItem.Click
        ' The last entry is the current state, so at least two entries are needed to go back. For
        ' example, with undo [A, B, C] and redo empty, one undo leaves undo [A, B], redo [C], and
        ' restores B. Redo then moves C back and restores it.
        If _undoHistory.Count < 2 Then Exit Sub
        _redoHistory.Add(_undoHistory(_undoHistory.Count - 1))
        _undoHistory.RemoveAt(_undoHistory.Count - 1)
        RestoreSnapshot(_undoHistory(_undoHistory.Count - 1))
    End Sub

    Private Sub PerformRedo(ByVal sender As Object, ByVal e As EventArgs) Handles EditRedoMenuItem.Click
        If _redoHistory.Count = 0 Then Exit Sub
        _undoHistory.Add(_redoHistory(_redoHistory.Count - 1))
        _redoHistory.RemoveAt(_redoHistory.Count - 1)
        RestoreSnapshot(_undoHistory(_undoHistory.Count - 1))
    End Sub

    ''' <summary>
    ''' Each restore deserializes a new document from the bytes, so the stored entry stays unchanged
    ''' and can be restored again.
    ''' </summary>
    Private Sub RestoreSnapshot(ByVal snapshot As Byte())
        Using stream As New MemoryStream(snapshot)
            AppState.Document = CType(New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(stream), c_Data)
        End Using
        _isSaved = False
        AppState.IsModified = True
        DesignEditor.RebuildBrush()
        ' SetPaper brings the paper menu and pictures in line with the restored document.
        SetPaper(AppState.Document.PaperType, AppState.Document.PaperOrientation)
        ' The buttons are updated before RefreshAll so the menu and pictures reflect the new list
        ' counts.
        UpdateHistoryButtons()
        RefreshAll()
    End Sub

    Private Sub UpdateHistoryButtons()
        EditUndoMenuItem.Enabled = _undoHistory.Count > 1
        EditRedoMenuItem.Enabled = _redoHistory.Count > 0
        ' The undo and redo pictures are redrawn through their own enter or leave handler,
        ' depending on where the pointer is.
        If _isPointerOnUndo Then UndoPictureBox_MouseEnter(Nothing, Nothing) Else UndoPictureBox_MouseLeave(Nothing, Nothing)
        If _isPointerOnRedo Then RedoPictureBox_MouseEnter(Nothing, Nothing) Else RedoPictureBox_MouseLeave(Nothing, Nothing)
    End Sub

#End Region

#Region "表示"

    ''' <summary>
    ''' The canvas is the panel's size times scale, scrolled to (x, y).
    ''' </summary>
    Private Sub SetViewScale(ByVal scale As Single, ByVal x As Integer, ByVal y As Integer)
        _scaleFactor = scale
        ' Only an exact scale of 1 resets the zoom count. Other scales leave _zoomLevel as ZoomIn
        ' set it.
        If scale = 1 Then _zoomLevel = 0
        ' The scroll goes back to the origin before the editor is resized. The requested offset is
        ' applied after the new size exists.
        DesignOwnerPanel.AutoScrollPosition = Point.Empty
        ' For example, a panel of 800 × 600 at scale 1.5 makes the editor 1200 × 900.
        DesignEditor.Size = New Size(CInt(DesignOwnerPanel.Width * _scaleFactor), CInt(DesignOwnerPanel.Height * _scaleFactor))
        DesignOwnerPanel.AutoScrollPosition = New Point(x, y)
        DesignEditor.Refresh()
    End Sub

    ''' <summary>
    ''' 画面のズームをリセットします (the zoom reset picture).
    ''' </summary>
    Private Sub ResetZoom(ByVal sender As Object, ByVal e As EventArgs)
        SetViewScale(1, 0, 0)
    End Sub

    ''' <summary>
    ''' 画面をズームします (the zoom picture): each step is 1.5 times the last, up to four steps,
    ''' keeping the centre of the view.
    ''' </summary>
    Private Sub ZoomIn(ByVal sender As Object, ByVal e As EventArgs)
        ' Four steps give a maximum scale of 1.5 to the fourth power, which is about 5.06.
        If _zoomLevel >= 4 Then Exit Sub
        _zoomLevel += 1
        Dim scale As Single = CSng(1.5 ^ _zoomLevel)
        Dim half As New Size(DesignOwnerPanel.ClientSize.Width \ 2, DesignOwnerPanel.ClientSize.Height \ 2)
        ' AutoScrollPosition reads back as a negative offset, so subtracting it adds the scrolled
        ' distance. The result is the content point under the centre of the view.
        Dim centre As New Point(half.Width - DesignOwnerPanel.AutoScrollPosition.X, half.Height - DesignOwnerPanel.AutoScrollPosition.Y)
        ' The centre point is rescaled from the old scale to the new one, and half the view is
        ' taken off. For example, going from 1 to 1.5 with an 800 × 600 client unscrolled, the
        ' centre (400, 300) becomes (600, 450). The scroll becomes (200, 150), which keeps that
        ' point in the middle.
        SetViewScale(scale, CInt(centre.X * scale / _scaleFactor) - half.Width, CInt(centre.Y * scale / _scaleFactor) - half.Height)
    End Sub

    Private Sub RefreshAll()
        UpdateStampList(Nothing)
        EnableEditMenu()
        EnableToolButtons()
        UpdateFormTitle()
        DesignEditor.Refresh()
    End Sub

    Private Sub EnableEditMenu()
        ' Without a background image, all of these menus are disabled.
        Dim enable As Boolean = AppState.Document.HasImage
        FileSaveAsMenuItem.Enabled = enable
        FileSaveMenuItem.Enabled = enable
        FileExportMenuItem.Enabled = enable
        FilePrintMenuItem.Enabled = enable
        ImageEditMenuItem.Enabled = enable
        StampMenuItem.Enabled = enable
    End Sub

    ''' <summary>
    ''' The leave handlers show the disabled or the normal picture by HasImage.
    ''' </summary>
    Private Sub EnableToolButtons()
        SavePictureBox_MouseLeave(Nothing, Nothing)
        ExportPictureBox_MouseLeave(Nothing, Nothing)
        PrintPictureBox_MouseLeave(Nothing, Nothing)
        ImageEditPictureBox_MouseLeave(Nothing, Nothing)
        InsertTextPictureBox_MouseLeave(Nothing, Nothing)
    End Sub

    Private Sub UpdateFormTitle()
        ' For example, a file "panel.fab" gives the title "panel.fab - " followed by the
        ' application title. Without a file, the title is the application title alone.
        Me.Text = If(_currentFilePath = "", "", Path.GetFileName(_currentFilePath) & " - ") & My.Application.Info.Title
    End Sub

#End Region

#Region "用紙"

    ''' <summary>
    ''' Each paper menu item passes its own paper type and orientation. The C sizes always pass
    ''' Portrait.
    ''' </summary>
    Private Sub SelectA4CLayout(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA4MenuItem.Click
        ChangePaper(c_Data.PaperSize.A4C, c_Data.ge_PaperOrientation.Portrait)
    End Sub

    Private Sub SelectA4LandscapeLayout(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA4LandscapeMenuItem.Click
        ChangePaper(c_Data.PaperSize.A4, c_Data.ge_PaperOrientation.Landscape)
    End Sub

    Private Sub SelectA4PortraitLayout(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA4PortraitMenuItem.Click
        ChangePaper(c_Data.PaperSize.A4, c_Data.ge_PaperOrientation.Portrait)
    End Sub

    Private Sub SelectB4CLayout(ByVal sender As Object, ByVal e As EventArgs) Handles SizeB4MenuItem.Click
        ChangePaper(c_Data.PaperSize.B4C, c_Data.ge_PaperOrientation.Portrait)
    End Sub

    Private Sub SelectB4LandscapeLayout(ByVal sender As Object, ByVal e As EventArgs) Handles SizeB4LandscapeMenuItem.Click
        ChangePaper(c_Data.PaperSize.B4, c_Data.ge_PaperOrientation.Landscape)
    End Sub

    Private Sub SelectB4PortraitLayout(ByVal sender As Object, ByVal e As EventArgs) Handles SizeB4PortraitMenuItem.Click
        ChangePaper(c_Data.PaperSize.B4, c_Data.ge_PaperOrientation.Portrait)
    End Sub

    Private Sub SelectA3CLayout(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA3MenuItem.Click
        ChangePaper(c_Data.PaperSize.A3C, c_Data.ge_PaperOrientation.Portrait)
    End Sub

    Private Sub SelectA3LandscapeLayout(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA3LandscapeMenuItem.Click
        ChangePaper(c_Data.PaperSize.A3, c_Data.ge_PaperOrientation.Landscape)
    End Sub

    Private Sub SelectA3PortraitLayout(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA3PortraitMenuItem.Click
        ChangePaper(c_Data.PaperSize.A3, c_Data.ge_PaperOrientation.Portrait)
    End Sub

    Private Sub SelectA2CLayout(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA2MenuItem.Click
        ChangePaper(c_Data.PaperSize.A2C, c_Data.ge_PaperOrientation.Portrait)
    End Sub

    Private Sub SelectA2LandscapeLayout(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA2LandscapeMenuItem.Click
        ChangePaper(c_Data.PaperSize.A2, c_Data.ge_PaperOrientation.Landscape)
    End Sub

    Private Sub SelectA2PortraitLayout(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA2PortraitMenuItem.Click
        ChangePaper(c_Data.PaperSize.A2, c_Data.ge_PaperOrientation.Portrait)
    End Sub

    Private Sub SelectA2NCLayout(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA2NMenuItem.Click
        ChangePaper(c_Data.PaperSize.A2NC, c_Data.ge_PaperOrientation.Portrait)
    End Sub

    Private Sub SelectA2NLandscapeLayout(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA2NLandscapeMenuItem.Click
        ChangePaper(c_Data.PaperSize.A2N, c_Data.ge_PaperOrientation.Landscape)
    End Sub

    Private Sub SelectA2NPortraitLayout(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA2NPortraitMenuItem.Click
        ChangePaper(c_Data.PaperSize.A2N, c_Data.ge_PaperOrientation.Portrait)
    End Sub

    ''' <summary>
    ''' A new paper refits the frame to the background and is recorded for undo.
    ''' </summary>
    Private Sub ChangePaper(ByVal paperType As c_Data.PaperSize, ByVal orientation As c_Data.ge_PaperOrientation)
        ' The paper is set first, so FitPaperFrame works with the new size.
        SetPaper(paperType, orientation)
        If AppState.Document.HasImage Then
            ' IsReady True puts the document back into frame editing, where SelectedStampIndex
            ' reports that no stamp is selected.
            AppState.Document.IsReady = True
            AppState.Document.FitPaperFrame()
            ' Without an image, only the paper and the menu change, and the saved state is left
            ' alone.
            IsSaved = False
        End If
        DesignEditor.Refresh()
    End Sub

    ''' <summary>
    ''' Sets the paper, its menu check and the size and layout pictures.
    ''' </summary>
    Private Sub SetPaper(ByVal paperType As c_Data.PaperSize, ByVal orientation As c_Data.ge_PaperOrientation)
        AppState.Document.PaperType = paperType
        AppState.Document.PaperOrientation = orientation
        Dim items() As ToolStripMenuItem = {SizeA4MenuItem, SizeA4LandscapeMenuItem, SizeA4PortraitMenuItem, SizeB4MenuItem, SizeB4LandscapeMenuItem, SizeB4PortraitMenuItem, SizeA3MenuItem, SizeA3LandscapeMenuItem, SizeA3PortraitMenuItem, SizeA2MenuItem, SizeA2LandscapeMenuItem, SizeA2PortraitMenuItem, SizeA2NMenuItem, SizeA2NLandscapeMenuItem, SizeA2NPortraitMenuItem}
        ' Three items a paper in PaperSize order: the square C, then the plain size landscape and
        ' portrait.
        Dim index As Integer = (paperType \ 2) * 3
        ' Even types take the C item; odd types add 1 for Landscape or 2 for Portrait. For
        ' example, a type of 3 in Landscape gives 3 + 1 = 4, the fifth item. Every other item is
        ' unchecked by the loop below.
        If paperType Mod 2 = 1 Then index += If(orientation = c_Data.ge_PaperOrientation.Landscape, 1, 2)
        For i As Integer = 0 To items.Length - 1
            items(i).Checked = (i = index)
        Next
        ' Replaying the leave handlers redraws each size and layout picture for the new paper.
        SizeA4PictureBox_MouseLeave(Nothing, Nothing)
        SizeB4PictureBox_MouseLeave(Nothing, Nothing)
        SizeA3PictureBox_MouseLeave(Nothing, Nothing)
        SizeA2PictureBox_MouseLeave(Nothing, Nothing)
        SizeA2NPictureBox_MouseLeave(Nothing, Nothing)
        LayoutCPictureBox_MouseLeave(Nothing, Nothing)
        LayoutPortraitPictureBox_MouseLeave(Nothing, Nothing)
        LayoutLandscapePictureBox_MouseLeave(Nothing, Nothing)
    End Sub

#End Region

#Region "メニュー"

    Private Sub UpdateFileNewMenuState(ByVal sender As Object, ByVal e As EventArgs) Handles FileNewMenuItem.DropDownOpening
        ' The item is checked each time the drop-down opens, so it follows the current clipboard.
        FileNewClipboardMenuItem.Enabled = Clipboard.ContainsImage()
    End Sub

    Private Sub UpdateImageEditMenuState(ByVal sender As Object, ByVal e As EventArgs) Handles ImageEditMenuItem.DropDownOpening
        ' Only one external edit can run at a time, so both entries stay disabled while a watcher
        ' exists.
        ImageEditPaintMenuItem.Enabled = AppState.Document.HasImage AndAlso _folderWatcher Is Nothing
        ImageEditBrowseMenuItem.Enabled = ImageEditPaintMenuItem.Enabled
    End Sub

    ''' <summary>
    ''' Lays the drop-down out again after its items came back from a context menu.
    ''' </summary>
    Private Sub ResetMenuItemDropDown(ByVal item As ToolStripMenuItem, ByVal e As EventArgs)
        item.DropDown.PerformLayout()
    End Sub

#End Region

#Region "ヘルプ"

    Private Sub OpenHelp(ByVal sender As Object, ByVal e As EventArgs) Handles HelpContentsMenuItem.Click
        ' The help file is expected in the application's own folder. It is quoted for hh.exe so a
        ' path with spaces stays one argument.
        Dim helpFile As String = My.Application.Info.DirectoryPath & "\" & "FabricPanelMaker_help.chm"
        If File.Exists(helpFile) Then
            Process.Start("hh.exe", """" & helpFile & """")
        Else
            MessageBox.Show("ヘルプファイルが見つかりません。" & vbCrLf & vbCrLf & helpFile, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        MainMenu.Visible = False
    End Sub

    Private Sub ShowAbout(ByVal sender As Object, ByVal e As EventArgs) Handles HelpAboutMenuItem.Click
        MessageBox.Show(My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ExitApplication(ByVal sender As Object, ByVal e As EventArgs) Handles FileExitMenuItem.Click
        ' Close raises the form's closing events, so leaving by the menu goes through the same
        ' path as closing the window.
        Me.Close()
    End Sub

#End Region

#Region "背景画像の外部編集"

    ''' <summary>
    ''' The program that Browse chose last; Paint until then.
    ''' </summary>
    Private _editorProgram As String = "mspaint"

    Private Sub EditInPaint(ByVal sender As Object, ByVal e As EventArgs) Handles ImageEditPaintMenuItem.Click
        ' The literal "mspaint" is used here, so the program chosen with Browse does not affect
        ' this item.
        StartExternalEdit("mspaint")
    End Sub

    Private Sub EditInChosenProgram(ByVal sender As Object, ByVal e As EventArgs) Handles ImageEditBrowseMenuItem.Click
        Using dialog As New OpenFileDialog
            dialog.Filter = "Program (*.exe)|*.exe|All Files (*.*)|*.*"
            dialog.FileName = _editorProgram
            ' Cancelling keeps the previous program and starts nothing.
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            _editorProgram = dialog.FileName
        End Using
        StartExternalEdit(_editorProgram)
    End Sub

    ''' <summary>
    ''' Writes the background to a file in a temporary folder, starts the program on it and reads
    ''' the file back whenever it changes, until DisposeFileWatcher.
    ''' </summary>
    Private Sub StartExternalEdit(ByVal program As String)
        ' Nothing starts without a background or while another edit is still being watched.
        If Not AppState.Document.HasImage OrElse _folderWatcher IsNot Nothing Then Exit Sub
        ' A new random folder for each edit keeps separate sessions from sharing a file.
        _tempDirectory = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(_tempDirectory)
        Dim fileName As String = Path.Combine(_tempDirectory, "background.png")
        AppState.Document.CurrentImage.Save(fileName, System.Drawing.Imaging.ImageFormat.Png)
        AppState.PendingPaths.Add(fileName)

        ' The watcher's filter is the single file name, so other files in the folder raise no
        ' events.
        _folderWatcher = New FileSystemWatcher(_tempDirectory, Path.GetFileName(fileName))
        ' SynchronizingObject makes the watcher raise Changed on the form's thread, so the handler
        ' can touch the canvas directly.
        _folderWatcher.SynchronizingObject = Me
        AddHandler _folderWatcher.Changed, AddressOf ReadBackBackground
        _folderWatcher.EnableRaisingEvents = True
        _isFileWatching = True
        ImageEditPictureBox_MouseLeave(Nothing, Nothing)
        Try
            Dim startInfo As New ProcessStartInfo(program, """" & fileName & """")
            ' With UseShellExecute off, the program is started directly rather than through a file
            ' association. The quoted argument keeps a path with spaces as one argument.
            startInfo.UseShellExecute = False
            _externalProcess = Process.Start(startInfo)
            _externalProcess.SynchronizingObject = Me
            ' Exited is raised only when EnableRaisingEvents is on, and SynchronizingObject
            ' delivers it on the form's thread.
            _externalProcess.EnableRaisingEvents = True
            AddHandler _externalProcess.Exited, AddressOf ExternalEditorExited
        Catch ex As Exception
            ' If the program fails to start, the watch is removed. False is passed because there
            ' is no program to close.
            DisposeFileWatcher(False)
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A file still being written does not load; the next change notice reads it again.
    ''' </summary>
    Private Sub ReadBackBackground(ByVal sender As Object, ByVal e As FileSystemEventArgs)
        ' The flag check drops notices that were queued before DisposeFileWatcher ran.
        If Not _isFileWatching Then Exit Sub
        Try
            ' The file is read into memory first and copied into a new Bitmap. That way, neither
            ' the file nor the stream is still needed once the Using block ends.
            Using stream As New MemoryStream(File.ReadAllBytes(e.FullPath)), picture As Image = Image.FromStream(stream)
                AppState.Document.CurrentImage = New Bitmap(picture)
            End Using
        Catch ex As Exception
            Exit Sub
        End Try
        ' The brush is rebuilt from the new CurrentImage, and the change marks the document
        ' unsaved.
        DesignEditor.RebuildBrush()
        IsSaved = False
        DesignEditor.Refresh()
    End Sub

    ''' <summary>
    ''' The external program has closed: the background can be edited again.
    ''' </summary>
    Private Sub ExternalEditorExited(ByVal sender As Object, ByVal e As EventArgs)
        ' Only the process being tracked ends the watch. For example, if a new document already
        ' called DisposeFileWatcher(True), _externalProcess is Nothing and the old program's later
        ' exit is ignored.
        If sender Is _externalProcess Then DisposeFileWatcher(False)
    End Sub

    ''' <summary>
    ''' Stops the watch of the edited file. closeEditor also closes the external program.
    ''' </summary>
    Private Sub DisposeFileWatcher(ByVal closeEditor As Boolean)
        ' The flag is cleared first, so any change notice handled from now on is ignored.
        _isFileWatching = False
        If _folderWatcher IsNot Nothing Then
            _folderWatcher.EnableRaisingEvents = False
            _folderWatcher.Dispose()
            _folderWatcher = Nothing
        End If
        ' CloseMainWindow asks the program to close its main window; it does not force it to end.
        If closeEditor AndAlso _externalProcess IsNot Nothing AndAlso Not _externalProcess.HasExited Then _externalProcess.CloseMainWindow()
        _externalProcess = Nothing
        ' The image edit picture is redrawn to match whether a watch is still running.
        ImageEditPictureBox_MouseLeave(Nothing, Nothing)
    End Sub

#End Region

#Region "スタンプ"

    ''' <summary>
    ''' The stamp that Copy took; Paste adds copies of it.
    ''' </summary>
    Private _copiedItem As c_Item
    ''' <summary>
    ''' The list window is created on first use and can be closed by the user. That is why every use
    ''' checks IsDisposed as well as Nothing.
    ''' </summary>
    Private WithEvents _stampList As StampListForm

    ''' <summary>
    ''' The index of the selected stamp, or 0 while the paper frame is edited or nothing is
    ''' selected.
    ''' </summary>
    Private Function SelectedStampIndex() As Integer
        If AppState.Document.IsReady Then Return 0
        ' The search runs from the last item down. If more than one stamp is selected, the one
        ' added last wins.
        For i As Integer = AppState.Document.Items.Count To 1 Step -1
            If AppState.Document.Items(i).Selected Then Return i
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Centre of the paper frame, where the menu's insert and paste put a stamp.
    ''' </summary>
    Private Function PaperCentre() As Point
        ' For example, a paper at (100, 50) with a size of 2000 × 3000 has its centre at (1100,
        ' 1550).
        Return AppState.Document.PaperPosPixel + New Size(AppState.Document.PaperSizePixel.Width \ 2, AppState.Document.PaperSizePixel.Height \ 2)
    End Function

    ''' <summary>
    ''' This also runs on the canvas's PreviewKeyDown, so the enabled states are refreshed for key
    ''' handling as well as when the menu opens.
    ''' </summary>
    Private Sub UpdateStampMenuState(ByVal sender As Object, ByVal e As EventArgs) Handles StampMenuItem.DropDownOpening, DesignEditor.PreviewKeyDown
        Dim selected As Boolean = SelectedStampIndex() > 0
        StampEditTextMenuItem.Enabled = selected
        StampCopyMenuItem.Enabled = selected
        StampOrderMenuItem.Enabled = selected
        StampDeleteMenuItem.Enabled = selected
        StampPasteMenuItem.Enabled = _copiedItem IsNot Nothing
        StampPasteFromContextMenuItem.Enabled = StampPasteMenuItem.Enabled
    End Sub

    Private Sub InsertTextStampAtCentre(ByVal sender As Object, ByVal e As EventArgs) Handles StampInsertTextMenuItem.Click, InsertTextPictureBox.Click
        If AppState.Document.HasImage Then InsertTextStamp(PaperCentre())
    End Sub

    Private Sub InsertTextStampAtPointer(ByVal sender As Object, ByVal e As EventArgs) Handles StampInsertTextFromContextMenuItem.Click
        InsertTextStamp(DesignEditor.EndPoint)
    End Sub

    Private Sub InsertTextStamp(ByVal position As Point)
        Using dialog As New StampTextDialog3
            dialog.Mode = StampTextDialog3.EditMode.Add
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            ' The position is set before Render, so the stamp is drawn where it will be placed.
            ' The item outlives the disposed dialog.
            dialog.Item.CPosPixel = position
            dialog.Item.Render()
            AddStamp(dialog.Item)
        End Using
    End Sub

    ''' <summary>
    ''' Puts the stamp in front, selected alone, and records the change.
    ''' </summary>
    Private Sub AddStamp(ByVal item As c_Item)
        AppState.Document.Items.ClearSelection()
        item.Selected = True
        ' Leaving frame editing lets SelectedStampIndex find the new stamp. Because Add appends
        ' it, the stamp becomes the front-most.
        AppState.Document.IsReady = False
        AppState.Document.Items.Add(item)
        CommitStampChange()
    End Sub

    Private Sub CommitStampChange()
        IsSaved = False
        ' An open list window is refreshed at once; a closed or never-opened one is skipped.
        If _stampList IsNot Nothing AndAlso Not _stampList.IsDisposed Then _stampList.fe_UpdateList()
        DesignEditor.Refresh()
    End Sub

    Private Sub EditStamp(ByVal sender As Object, ByVal e As EventArgs) Handles StampEditTextMenuItem.Click
        EditSelectedStamp(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the editor of the selected stamp: the text dialog for a text stamp, StampImageForm for
    ''' an image stamp.
    ''' </summary>
    Private Sub EditSelectedStamp(ByVal sender As Object, ByVal e As EventArgs)
        Dim index As Integer = SelectedStampIndex()
        If index = 0 Then Exit Sub
        Dim item As c_Item = AppState.Document.Items(index)
        Dim result As DialogResult
        If item.StampInfo.Type = c_Item.gs_Stamp.ge_Stamp_Type.Text Then
            Using dialog As New StampTextDialog3
                dialog.Mode = StampTextDialog3.EditMode.Edit
                dialog.Item = item
                result = dialog.ShowDialog(Me)
            End Using
        Else
            Using dialog As New StampImageForm
                dialog.Item = item
                result = dialog.ShowDialog(Me)
            End Using
        End If
        ' Cancel leaves the stamp without a new Render and the document's saved state unchanged.
        If result <> DialogResult.OK Then Exit Sub
        item.Render()
        CommitStampChange()
    End Sub

    Private Sub CopyStamp(ByVal sender As Object, ByVal e As EventArgs) Handles StampCopyMenuItem.Click
        Dim index As Integer = SelectedStampIndex()
        ' Copying takes a duplicate, so later edits to the original do not change what Paste adds.
        If index > 0 Then _copiedItem = AppState.Document.Items(index).Duplicate()
    End Sub

    Private Sub PasteStamp(ByVal sender As Object, ByVal e As EventArgs) Handles StampPasteMenuItem.Click
        ' Paste offsets the copy by 10 pixels. For example, a copy at (200, 300) pastes at (210,
        ' 310). Repeated pastes land on the same spot because the copied item's position does not
        ' change.
        If _copiedItem IsNot Nothing Then PasteStampAt(_copiedItem.CPosPixel + New Size(10, 10))
    End Sub

    Private Sub PasteStampAtPointer(ByVal sender As Object, ByVal e As EventArgs) Handles StampPasteFromContextMenuItem.Click
        If _copiedItem IsNot Nothing Then PasteStampAt(DesignEditor.EndPoint)
    End Sub

    Private Sub PasteStampAt(ByVal position As Point)
        ' Each paste duplicates the copied item again, so every pasted stamp is a separate object.
        Dim item As c_Item = _copiedItem.Duplicate()
        item.CPosPixel = position
        item.Render()
        AddStamp(item)
    End Sub

    Private Sub OrderStamp(ByVal sender As Object, ByVal e As EventArgs) Handles StampOrderTopMenuItem.Click, StampOrderFrontMenuItem.Click, StampOrderBackMenuItem.Click, StampOrderLastMenuItem.Click
        Dim index As Integer = SelectedStampIndex()
        If index = 0 Then Exit Sub
        ' The sender picks the move. Any sender other than the first three moves the stamp to the
        ' back.
        If sender Is StampOrderTopMenuItem Then
            AppState.Document.Items.MoveToFront(index)
        ElseIf sender Is StampOrderFrontMenuItem Then
            AppState.Document.Items.MoveForward(index)
        ElseIf sender Is StampOrderBackMenuItem Then
            AppState.Document.Items.MoveBackward(index)
        Else
            AppState.Document.Items.MoveToBack(index)
        End If
        CommitStampChange()
    End Sub

    Private Sub DeleteStamp(ByVal sender As Object, ByVal e As EventArgs) Handles StampDeleteMenuItem.Click
        Dim index As Integer = SelectedStampIndex()
        If index = 0 Then Exit Sub
        AppState.Document.Items.RemoveAt(index)
        ' After a removal, the document returns to frame editing, so no stamp counts as selected.
        AppState.Document.IsReady = True
        CommitStampChange()
    End Sub

    Private Sub ShowStampList(ByVal sender As Object, ByVal e As EventArgs) Handles StampListViewMenuItem.Click
        ' A list window the user closed is replaced with a new one, because a disposed form cannot
        ' be shown again.
        If _stampList Is Nothing OrElse _stampList.IsDisposed Then _stampList = New StampListForm
        _stampList.Show(Me)
        ' The list is filled after Show, so it reflects the current stamps whether the window is
        ' new or reused.
        _stampList.fe_UpdateList()
    End Sub

    ''' <summary>
    ''' Changes made in the list window and on the canvas are recorded for undo, and the list
    ''' follows the canvas.
    ''' </summary>
    Private Sub RecordStampListChange(ByVal sender As Object, ByVal e As EventArgs) Handles _stampList.OrderChanged, _stampList.StampChanged
        IsSaved = False
    End Sub

    Private Sub UpdateStampList(ByVal sender As Object) Handles DesignEditor.ContentChanged
        ' This runs whenever the canvas reports a content change, and RefreshAll calls it with
        ' Nothing.
        If _stampList IsNot Nothing AndAlso Not _stampList.IsDisposed Then _stampList.fe_UpdateList()
    End Sub

#End Region

End Class
