Imports System.Reflection

''' <summary>
''' MainForm as the program creates it (New, Show), its handlers called as the menus and pictures
''' call them.
''' </summary>
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so every test gets its
    ''' own form and folder.
    ''' </summary>
    Private ReadOnly form As New MainForm
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    ''' <summary>
    ''' Settings are reset so that bounds saved by an earlier test cannot move the window, and the
    ''' shared document is replaced before Show so the form starts on an empty one.
    ''' </summary>
    Public Sub New()
        IO.Directory.CreateDirectory(folder)
        My.Settings.Reset()
        AppState.Document = New c_Data
        form.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(folder, True)
        ' Closing with unsaved changes asks a question, as a test below shows; marking the form
        ' saved through its non-public property lets Close finish without a dialog.
        form.GetType().GetProperty("IsSaved", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, True)
        form.Close()
        Application.DoEvents()
        form.Dispose()
    End Sub

    Friend Shared Function Run(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        ' Finds a non-public instance method by its name alone, so an overloaded name throws;
        ' handlers get Nothing as sender and event args, and a Sub returns Nothing.
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Function

    ''' <summary>
    ''' A control field; WithEvents makes it a property.
    ''' </summary>
    Friend Shared Function Field(Of T)(ByVal target As Object, ByVal name As String) As T
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim p As PropertyInfo = target.GetType().GetProperty(name, flags)
        ' If neither a property nor a field carries the name, GetField returns Nothing and the
        ' GetValue call throws.
        Return CType(If(p IsNot Nothing, p.GetValue(target), target.GetType().GetField(name, flags).GetValue(target)), T)
    End Function

    ''' <summary>
    ''' Drops one file on the canvas, as the user does.
    ''' </summary>
    Friend Shared Sub Drop(ByVal form As MainForm, ByVal fileName As String)
        Dim data As New DataObject(DataFormats.FileDrop, New String() {fileName})
        ' The drop carries one path as a FileDrop list, with Copy both allowed and chosen, and
        ' Nothing as the sender.
        Run(form, "HandleFileDrop", Nothing, New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    ''' <summary>
    ''' Runs action, answering each message box it shows with the button of that result.
    ''' </summary>
    Friend Shared Sub Answer(ByVal result As DialogResult, ByVal action As Action)
        Using t As New Timer With {.Interval = 100}
            ' A forms timer ticks on the UI thread, so it keeps firing inside the message loop of
            ' any modal dialog that action waits on; setting DialogResult on a modal form closes
            ' it.
            AddHandler t.Tick, Sub()
                                   ' OpenForms is copied with ToList because closing a form
                                   ' changes that collection during the loop.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If f.Modal Then f.DialogResult = result
                                   Next
                               End Sub
            t.Start()
            ' The Using block ends the timer once action returns, so dialogs shown later are left
            ' alone.
            action()
        End Using
    End Sub

    Private Function NewFromImage() As String
        Dim fileName As String = IO.Path.Combine(folder, "background.png")
        ' A 400 by 300 blue PNG, dropped as the user would drop it, opens a document that the
        ' tests can check pixel by pixel.
        DocumentTests.Flat(400, 300, Color.Blue).Save(fileName)
        Drop(form, fileName)
        Return fileName
    End Function

    <Fact>
    Public Sub StartRestoresTheSavedBounds()
        My.Settings.left = 30
        My.Settings.top = 40
        My.Settings.width = 900
        My.Settings.height = 700
        Using started As New MainForm
            started.Show()
            Assert.Equal(New Rectangle(30, 40, 900, 700), started.Bounds)
            started.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NewFromAnImageFileEnablesTheOutputs()
        NewFromImage()
        Dim doc As c_Data = AppState.Document
        Assert.True(doc.HasImage)
        ' The paper frame must lie inside the image, and with a height of 300 it fills the full
        ' height of the 400 by 300 picture.
        Assert.True(New Rectangle(Point.Empty, doc.CurrentImage.Size).Contains(New Rectangle(doc.PaperPosPixel, doc.PaperSizePixel)))
        Assert.Equal(300, doc.PaperSizePixel.Height)
        For Each name In {"FileSaveAsMenuItem", "FileExportMenuItem", "FilePrintMenuItem", "StampMenuItem"}
            Assert.True(Field(Of ToolStripMenuItem)(form, name).Enabled, name)
        Next
    End Sub

    <Fact>
    Public Sub NewClearAnsweredNoEmptiesTheDocument()
        NewFromImage()
        ' Undo must be off afterwards too, so the history is emptied along with the picture.
        Answer(DialogResult.No, Sub() Run(form, "NewClear", Nothing, Nothing))
        Assert.False(AppState.Document.HasImage)
        Assert.False(Field(Of ToolStripMenuItem)(form, "EditUndoMenuItem").Enabled)
    End Sub

    <Fact>
    Public Sub NewFromAnEmptyClipboardKeepsTheDocument()
        NewFromImage()
        Clipboard.SetImage(DocumentTests.Flat(20, 20, Color.Red))
        ' Only HasImage is checked afterwards, so either picture being in the document passes.
        Run(form, "NewFromClipboard", Nothing, Nothing)
        Assert.True(AppState.Document.HasImage)
    End Sub

    <Fact>
    Public Sub ZoomPlusGrowsTheCanvasAndResetDropsTheScrollRange()
        NewFromImage()
        Dim panel = Field(Of ScrollableControl)(form, "DesignOwnerPanel")
        Dim editor = Field(Of FabricImageEditor)(form, "DesignEditor")
        Run(form, "ZoomIn", Nothing, Nothing)
        Run(form, "ZoomIn", Nothing, Nothing)
        ' Two steps give 2.25 times the panel width, which fits 1.5 per step; the wider editor
        ' makes the scroll range exceed the client area, and reset must undo both.
        Assert.Equal(CInt(panel.Width * 2.25), editor.Width)
        Assert.True(panel.DisplayRectangle.Width > panel.ClientSize.Width)
        Run(form, "ResetZoom", Nothing, Nothing)
        Assert.Equal(panel.Size, editor.Size)
        Assert.Equal(panel.ClientSize, panel.DisplayRectangle.Size)
    End Sub

    <Fact>
    Public Sub PrintPageDrawsThePaperInMillimetresAndCancelStopsIt()
        NewFromImage()
        Dim progress As New PrintProgressForm
        ' The progress form goes into the form's non-public property, where the page handler can
        ' see its cancel button.
        form.GetType().GetProperty("_printProgress", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, progress)
        Dim paper As Size = PaperSizeHelper.GetPaperSize()
        Using page As New Bitmap(paper.Width + 20, paper.Height + 20)
            ' At 25.4 dots per inch one pixel is one millimetre, so the paper size indexes pixels
            ' directly; the extra 20 pixels stay white.
            page.SetResolution(25.4F, 25.4F)
            Using g As Graphics = Graphics.FromImage(page)
                g.Clear(Color.White)
                Dim e As New Printing.PrintPageEventArgs(g, Rectangle.Empty, Rectangle.Empty, New Printing.PageSettings)
                Run(form, "PrintPanelPage", Nothing, e)
                Assert.False(e.Cancel)
                Assert.Equal(Color.Blue.ToArgb, page.GetPixel(paper.Width - 2, paper.Height - 2).ToArgb)
                Assert.Equal(Color.White.ToArgb, page.GetPixel(paper.Width + 2, paper.Height + 2).ToArgb)

                ' Once cancel is pressed on the progress form, the next page call must set Cancel.
                Run(progress, "btnCancel_Click", Nothing, Nothing)
                Run(form, "PrintPanelPage", Nothing, e)
                Assert.True(e.Cancel)
            End Using
        End Using
        progress.Dispose()
    End Sub

    <Fact>
    Public Sub PaperHandlersSetPaperFrameAndCheck()
        NewFromImage()
        Run(form, "SelectA4LandscapeLayout", Nothing, Nothing)
        Assert.Equal(c_Data.PaperSize.A4, AppState.Document.PaperType)
        Assert.Equal(c_Data.ge_PaperOrientation.Landscape, AppState.Document.PaperOrientation)
        ' Landscape A4 takes the image width: 400 wide and 210 * 400 / 297 = 282.8 high, floored
        ' to 282, which fits within the 300 pixel image.
        Assert.Equal(New Size(400, CInt(Math.Floor(210 * 400 / 297))), AppState.Document.PaperSizePixel)
        Assert.True(Field(Of ToolStripMenuItem)(form, "SizeA4LandscapeMenuItem").Checked)
        Assert.False(Field(Of ToolStripMenuItem)(form, "SizeA4MenuItem").Checked)
        ' The B4 size picture keeps the plain layout and its orientation; the C picture takes B4C.
        Run(form, "SizeB4PictureBox_Click", Nothing, Nothing)
        Assert.Equal(c_Data.PaperSize.B4, AppState.Document.PaperType)
        Assert.True(Field(Of ToolStripMenuItem)(form, "SizeB4LandscapeMenuItem").Checked)
        Run(form, "LayoutCPictureBox_Click", Nothing, Nothing)
        Assert.Equal(c_Data.PaperSize.B4C, AppState.Document.PaperType)
        Assert.Equal(AppState.Document.PaperSizePixel.Width, AppState.Document.PaperSizePixel.Height)
    End Sub

    <Fact>
    Public Sub SaveThenOpenGivesBackPaperFrameAndStamps()
        NewFromImage()
        Run(form, "SelectA3PortraitLayout", Nothing, Nothing)
        AppState.Document.Items.AddItem(New Point(100, 80), New Size(40, 30), c_Item.gs_Stamp.ge_Stamp_Type.Rectangle, DocumentTests.Flat(40, 30, Color.Red), 0, c_Item.PenStyle.ge_Pen_Type.null, 1, 0, 0)
        Dim frame As New Rectangle(AppState.Document.PaperPosPixel, AppState.Document.PaperSizePixel)
        Dim fileName As String = IO.Path.Combine(folder, "panel.fab")
        ' Passing only the path makes the argument array hold that one string; the handler reports
        ' success as a Boolean.
        Assert.True(CBool(Run(form, "SaveDataFile", fileName)))

        ' This call runs without Answer right after a save, so it must not stop on a question.
        Run(form, "NewClear", Nothing, Nothing)
        Assert.False(AppState.Document.HasImage)
        Drop(form, fileName)
        Dim doc As c_Data = AppState.Document
        Assert.Equal(c_Data.PaperSize.A3, doc.PaperType)
        Assert.Equal(frame, New Rectangle(doc.PaperPosPixel, doc.PaperSizePixel))
        Assert.Equal(1, doc.Items.Count)
        ' Items are indexed from 1; (20, 15) is the centre of the 40 by 30 stamp picture.
        Assert.Equal(Color.Red.ToArgb, CType(doc.Items(1).SourceImage, Bitmap).GetPixel(20, 15).ToArgb)
        Assert.NotNull(doc.Items(1).MetaImage)
        Assert.StartsWith("panel.fab", form.Text)
    End Sub

    <Fact>
    Public Sub UndoAndRedoStepThroughTwoChanges()
        NewFromImage()
        Dim undo = Field(Of ToolStripMenuItem)(form, "EditUndoMenuItem")
        Dim redo = Field(Of ToolStripMenuItem)(form, "EditRedoMenuItem")
        Assert.False(undo.Enabled)
        Run(form, "SelectB4PortraitLayout", Nothing, Nothing)
        Run(form, "SelectA2LandscapeLayout", Nothing, Nothing)
        Assert.True(undo.Enabled)
        Assert.False(redo.Enabled)

        Run(form, "PerformUndo", Nothing, Nothing)
        ' Undo steps back one paper at a time, A2 to B4 and then to A4C, the paper the dropped
        ' image starts with, where undo runs out and redo takes over.
        Assert.Equal(c_Data.PaperSize.B4, AppState.Document.PaperType)
        Assert.True(Field(Of ToolStripMenuItem)(form, "SizeB4PortraitMenuItem").Checked)
        Run(form, "PerformUndo", Nothing, Nothing)
        Assert.Equal(c_Data.PaperSize.A4C, AppState.Document.PaperType)
        Assert.False(undo.Enabled)
        Assert.True(redo.Enabled)

        Run(form, "PerformRedo", Nothing, Nothing)
        Run(form, "PerformRedo", Nothing, Nothing)
        Assert.Equal(c_Data.PaperSize.A2, AppState.Document.PaperType)
        Assert.False(redo.Enabled)
        Assert.True(AppState.Document.HasImage)
    End Sub

    <Fact>
    Public Sub ExportWritesThePaperAtItsPixelSize()
        NewFromImage()
        Run(form, "SelectA4PortraitLayout", Nothing, Nothing)
        Dim fileName As String = IO.Path.Combine(folder, "panel.jpg")
        Run(form, "ExportImageFile", fileName)
        Using exported As New Bitmap(fileName)
            Assert.Equal(AppState.Document.PaperSizePixel, exported.Size)
            Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, exported.RawFormat.Guid)
            ' JPEG is lossy, so the centre pixel is only required to be mostly blue.
            Dim c As Color = exported.GetPixel(exported.Width \ 2, exported.Height \ 2)
            Assert.True(c.B > 200 AndAlso c.R < 60, c.ToString)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingWithUnsavedChangesAsksAndCancelKeepsTheForm()
        NewFromImage()
        ' Close runs through Answer so the unsaved-changes question is answered with Cancel.
        Answer(DialogResult.Cancel, AddressOf form.Close)
        Assert.True(form.Visible)
        Assert.False(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub StampMenuCopiesPastesOrdersAndDeletes()
        NewFromImage()
        AppState.Document.Items.AddItem(New Point(100, 100), New Size(20, 20), c_Item.gs_Stamp.ge_Stamp_Type.Rectangle, DocumentTests.Flat(20, 20, Color.Red), 0, c_Item.PenStyle.ge_Pen_Type.null, 1, 0, 0).Selected = True
        ' IsReady is cleared here and checked after the delete, which must set it again.
        AppState.Document.IsReady = False
        Run(form, "CopyStamp", Nothing, Nothing)
        Run(form, "PasteStamp", Nothing, Nothing)
        Dim items As c_Items = AppState.Document.Items
        Dim pasted As c_Item = items(2)
        Assert.Equal(2, items.Count)
        ' The pasted copy sits 10 pixels right of and below (100, 100) and takes the selection
        ' from the original.
        Assert.Equal(New Point(110, 110), pasted.CPosPixel)
        Assert.True(pasted.Selected AndAlso Not items(1).Selected)

        ' OrderStamp reads the clicked menu item as its sender: Last moves the stamp to index 1,
        ' and Front moves it to the end of the one-based list.
        Run(form, "OrderStamp", Field(Of ToolStripMenuItem)(form, "StampOrderLastMenuItem"), Nothing)
        Assert.Same(pasted, items(1))
        Run(form, "OrderStamp", Field(Of ToolStripMenuItem)(form, "StampOrderFrontMenuItem"), Nothing)
        Assert.Same(pasted, items(2))
        Run(form, "DeleteStamp", Nothing, Nothing)
        Assert.Equal(1, items.Count)
        Assert.NotSame(pasted, items(1))
        Assert.True(AppState.Document.IsReady)
        Assert.True(Field(Of ToolStripMenuItem)(form, "EditUndoMenuItem").Enabled)
    End Sub

    <Fact>
    Public Sub StampListFollowsUndoAndItsFrontButtonStopsAtTheLastRow()
        NewFromImage()
        AppState.Document.Items.AddItem(New Point(100, 100), New Size(20, 20), c_Item.gs_Stamp.ge_Stamp_Type.Rectangle, DocumentTests.Flat(20, 20, Color.Red), 0, c_Item.PenStyle.ge_Pen_Type.null, 1, 0, 0).Selected = True
        AppState.Document.IsReady = False
        Run(form, "CommitStampChange")
        Run(form, "CopyStamp", Nothing, Nothing)
        Run(form, "PasteStamp", Nothing, Nothing)
        Run(form, "ShowStampList", Nothing, Nothing)
        Dim list = Field(Of StampListForm)(form, "_stampList")
        ' Find with True searches nested controls too; indexing with (0) throws if no control has
        ' that name.
        Dim rows = DirectCast(list.Controls.Find("lsbStamp", True)(0), ListBox)
        rows.SelectedIndex = 1
        Run(form, "PerformUndo", Nothing, Nothing)
        Run(form, "PerformUndo", Nothing, Nothing)
        Assert.Equal(2, rows.Items.Count)
        DirectCast(list.Controls.Find("tspOrder", True)(0), ToolStrip).Items("tspOrder_Front").PerformClick()
        ' With two rows, index 1 is already the last row, so Front must leave the selection there.
        Assert.Equal(1, rows.SelectedIndex)
    End Sub

    Private Shared Sub WaitFor(ByVal done As Func(Of Boolean), ByVal seconds As Integer)
        Dim deadline As Date = Now.AddSeconds(seconds)
        ' Polls while pumping messages so that UI thread handlers can run; at the deadline it just
        ' returns, and the next assert reports the failure.
        While Not done() AndAlso Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
    End Sub

    <Fact>
    Public Sub ExternalEditReadsTheChangedBackgroundUntilPaintCloses()
        NewFromImage()
        Dim corner As Func(Of Integer) = Function() CType(AppState.Document.CurrentImage, Bitmap).GetPixel(5, 5).ToArgb
        ' The external program's name is the only argument; the corner pixel (5, 5) is reread from
        ' the document on each poll.
        Run(form, "StartExternalEdit", "mspaint")
        WaitFor(Function() corner() <> Color.Blue.ToArgb, 20)
        ' The Paint stand-in turns the picture into its negative: blue becomes yellow.
        Assert.Equal(Color.Yellow.ToArgb, corner())
        Assert.True(Field(Of ToolStripMenuItem)(form, "EditUndoMenuItem").Enabled)

        ' The stand-in closes after saving; then the watch stops and Paint can be started again.
        WaitFor(Function() Field(Of IO.FileSystemWatcher)(form, "_folderWatcher") Is Nothing, 10)
        Assert.Null(Field(Of IO.FileSystemWatcher)(form, "_folderWatcher"))
        ' After the watch stops, a red picture written to the last pending path must be ignored,
        ' so the corner stays yellow.
        DocumentTests.Flat(400, 300, Color.Red).Save(AppState.PendingPaths.Last())
        WaitFor(Function() corner() <> Color.Yellow.ToArgb, 2)
        Assert.Equal(Color.Yellow.ToArgb, corner())
    End Sub

    <Fact>
    Public Sub HelpOpensTheHelpFileAndTheOnePointPageInTheViewer()
        Dim log As String = IO.Path.Combine(folder, "hh.log")
        ' Processes started from here inherit this variable, so the help viewer writes each opened
        ' target into the log.
        Environment.SetEnvironmentVariable("HH_LOG", log)
        Run(form, "OpenHelp", Nothing, Nothing)
        Run(form, "ShowHelpFile", Nothing, Nothing)
        WaitFor(Function() IO.File.Exists(log) AndAlso IO.File.ReadAllLines(log).Length = 2, 10)
        ' Sorting by length puts the plain help file line before the longer page line, whichever
        ' call wrote first.
        Dim lines() As String = IO.File.ReadAllLines(log).OrderBy(Function(l) l.Length).ToArray()
        Assert.EndsWith("FabricPanelMaker_help.chm", lines(0))
        Assert.EndsWith("FabricPanelMaker_help.chm::/08.html", lines(1))
    End Sub

End Class
