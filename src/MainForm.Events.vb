' Handles the main form's events: the close prompt and the saving of window bounds and folders,
' keyboard and click handling that shows or hides the MainMenu panel, drag-and-drop of data files
' or images onto DesignEditor, and the toolbar picture boxes with their hover images and
' paper-size buttons. IsSaved is the shared dirty flag. ClearSaveFlag clears it on every editor
' change, the drop and close paths prompt to save while it is False, and each reads it again after
' SaveData to learn whether the save went through. Most toolbar clicks only forward to other
' handlers with Nothing arguments. Several hover handlers pick a Disable image whenever
' AppState.Document has no image.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Imports System.IO

Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports PanelImages


Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Cancel on the prompt sets e.Cancel and returns before any setting is written, so the form
    ''' stays open with nothing persisted. So does a Yes whose SaveData call still leaves IsSaved
    ''' False. Answering No skips saving and goes on with the close.
    ''' </summary>
    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '------------------------------------------------------------------------------------------------------
        '終了の確認
        '------------------------------------------------------------------------------------------------------
        Dim r As DialogResult
        ' IsSaved is False whenever the content has changed since the last save, because
        ' ClearSaveFlag clears it on every ContentChanged. The save prompt appears only in that
        ' case.
        If IsSaved = False Then
            r = MessageBox.Show("現在のデータを保存しますか？", My.Application.Info.Title, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If r = DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            ElseIf r = DialogResult.Yes Then
                SaveData(Nothing, Nothing)
                ' SaveData reports its outcome here only through IsSaved, so the flag is read
                ' again. Closing without a completed save would drop the unsaved edits.
                If IsSaved = False Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If


        'ウィンドウの大きさを復元するために設定ファイルに値を保存する
        My.Settings.windowstate = Me.WindowState
        ' Minimized or maximized windows report their current bounds in Left, Top, Width and
        ' Height, so RestoreBounds is stored instead. A 1024x768 window that is maximized on a
        ' larger screen still saves 1024x768.
        If Me.WindowState = FormWindowState.Normal Then
            'フォームの状態がNormalならそのままの値を取得
            My.Settings.left = Me.Left
            My.Settings.top = Me.Top
            My.Settings.width = Me.Width
            My.Settings.height = Me.Height
        Else
            'フォームの状態がNormalでないなら、RestoreBoundsを取得
            My.Settings.left = Me.RestoreBounds.Left
            My.Settings.top = Me.RestoreBounds.Top
            My.Settings.width = Me.RestoreBounds.Width
            My.Settings.height = Me.RestoreBounds.Height
        End If

        'OpenFileDialog・SaveFileDialogのカレントディレクトリー（データ・画像・エクスポート）を設定ファイルに保存する
        My.Settings.FolderPath_Data = _dataFolder
        My.Settings.FolderPath_Pic = _pictureFolder
        My.Settings.FolderPath_Export = _exportFolder
        ' The three folder fields are written along with the window values, and this single Save
        ' commits all of them. Values assigned to My.Settings are not kept across runs without
        ' this call.
        My.Settings.Save()

        ' The watcher is torn down only when one exists. The ImageEditPictureBox hover handlers
        ' treat a non-Nothing _folderWatcher as an edit in progress.
        If _folderWatcher IsNot Nothing Then
            DisposeFileWatcher(False)
        End If

        ' The document image reference is dropped before RebuildBrush runs, so the brush is
        ' rebuilt while no current image is set.
        AppState.Document.CurrentImage = Nothing

        DesignEditor.RebuildBrush()
    End Sub

    ''' <summary>
    ''' Runs when the form is disposed, after closing has finished. Each path in
    ''' AppState.PendingPaths is deleted on its own, and an exception from one deletion is swallowed
    ''' so the remaining paths are still tried.
    ''' </summary>
    Private Sub DeleteTempFiles(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        For Each w1 As String In AppState.PendingPaths
            Try
                File.Delete(w1)
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' The editor is sized from its owner panel times _scaleFactor, so it follows the window at the
    ''' current zoom. For example, an 800x600 panel at 1.5 gives 1200x900. A width of 801 gives
    ''' 1201.5, which CInt rounds to the even 1202.
    ''' </summary>
    Private Sub HandleResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        '------------------------------------------------------------------------------------------------------
        'フォームのサイズ変更
        '------------------------------------------------------------------------------------------------------
        DesignEditor.Size = New Size(CInt(DesignOwnerPanel.Width * _scaleFactor), CInt(DesignOwnerPanel.Height * _scaleFactor))
        DesignEditor.Refresh()
    End Sub

    ''' <summary>
    ''' Entry point for the recursive hook-up, starting at the form. Calling it twice would attach
    ''' each handler twice, so HideMenuPanel would run twice per click.
    ''' </summary>
    Private Sub AttachClickHandlers()
        AttachClickHandlersRecursive(Me)
    End Sub

    ''' <summary>
    ''' This walks the control tree and makes a click on almost any surface hide the menu. Types are
    ''' compared exactly, so a subclass of Button, Panel or another listed type is neither hooked
    ''' nor descended into. Children of unlisted container types are skipped as well.
    ''' </summary>
    Private Sub AttachClickHandlersRecursive(ByVal ctrol As Object)
        '------------------------------------------------------------------------------------------------------
        '各コントロールにクリックイベントを設定する（クリックするとメニューを非表示にする）
        '------------------------------------------------------------------------------------------------------
        Dim fEvent As Boolean = False
        Dim wType As Type       'コントロールの種類
        wType = ctrol.GetType()
        ' Only the form's own type matches here, so this branch is taken only for the top-level
        ' call. The branches below hook Click, with two exceptions: FabricImageEditor gets
        ' CanvasMouseDown instead, and MenuStrip gets nothing.
        If wType = Me.GetType() Then
            'フォームの場合
            AddHandler CType(ctrol, Form).Click, AddressOf HideMenuPanel    'HideMenuPanel 追加
            ' Containers recurse into each child. Leaf types such as Button and Label are hooked
            ' without a descent, so any controls nested inside them are not reached.
            For Each cs As Object In CType(ctrol, Form).Controls
                AttachClickHandlersRecursive(cs)
            Next
        ElseIf wType = GetType(Button) Then
            'ボタンの場合
            AddHandler CType(ctrol, Button).Click, AddressOf HideMenuPanel    'HideMenuPanel 追加
        ElseIf wType = GetType(PictureBox) Then
            'PictureBoxの場合(MenuShowPictureBoxにはクリックイベントを付けない)
            If CType(ctrol, PictureBox).Name <> MenuShowPictureBox.Name Then
                ' MenuShowPictureBox is matched by Name and left unhooked. Its own Click in
                ' ShowMenuPanel makes MainMenu visible, and a HideMenuPanel call on the same click
                ' would undo that.
                AddHandler CType(ctrol, PictureBox).Click, AddressOf HideMenuPanel    'HideMenuPanel 追加
            End If
        ElseIf wType = GetType(Panel) Then
            '一般Panelコントロールの場合
            AddHandler CType(ctrol, Panel).Click, AddressOf HideMenuPanel    'HideMenuPanel 追加
            For Each cs As Object In CType(ctrol, Panel).Controls
                AttachClickHandlersRecursive(cs)
            Next
        ElseIf wType = GetType(SplitContainer) Then
            '------------------------------------------------------------------------------------------------------
            'SplitContainerの場合
            AddHandler CType(ctrol, SplitContainer).Click, AddressOf HideMenuPanel    'HideMenuPanel 追加
            ' The children of a SplitContainer are SplitterPanel objects, which the next branch
            ' hooks and descends into, so controls inside either split pane are reached.
            For Each cs As Object In CType(ctrol, SplitContainer).Controls
                AttachClickHandlersRecursive(cs)
            Next
        ElseIf wType = GetType(SplitterPanel) Then
            '------------------------------------------------------------------------------------------------------
            'SplitContainerのパネルの場合
            AddHandler CType(ctrol, SplitterPanel).Click, AddressOf HideMenuPanel    'HideMenuPanel 追加
            For Each cs As Object In CType(ctrol, SplitterPanel).Controls
                AttachClickHandlersRecursive(cs)
            Next
        ElseIf wType = GetType(Label) Then
            'Labelの場合
            AddHandler CType(ctrol, Label).Click, AddressOf HideMenuPanel    'HideMenuPanel 追加
        ElseIf wType = GetType(FabricImageEditor) Then
            '画像エディターの場合
            AddHandler CType(ctrol, FabricImageEditor).CanvasMouseDown, AddressOf HideMenuPanel    'HideMenuPanel 追加
        ElseIf wType = GetType(MenuStrip) Then
            'メニューの場合
            'MenuStrip（アクセスキーが無効になるため無効にする）
        End If

    End Sub

    ''' <summary>
    ''' _isKeyHeld is used here as a key-held latch. The first KeyDown sets it, and auto-repeat
    ''' KeyDowns return early until a KeyUp clears it, so Alt+Shift toggles the menu only once per
    ''' press. Shift is ignored on both down and up. To toggle, Shift must already be held when Alt
    ''' goes down. Alt pressed without Shift hides the menu.
    ''' </summary>
    Private Sub HandleKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.ShiftKey Then
            'シフトキーのみが押された場合は無処理で戻る
            Exit Sub
        End If

        If _isKeyHeld = True Then
            Exit Sub
        End If
        _isKeyHeld = True

        ' The latch is already set when this returns. A key pressed while the editor has an active
        ' handle therefore leaves the menu unchanged until that key is released and pressed again.
        If DesignEditor.HasActiveHandle = True Then
            Exit Sub
        End If

        If e.KeyCode = Keys.Menu Then
            'AltキーとShiftキーが押されている場合、メニューを表示する／しない　を切り換える
            If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                ' Alt with Shift held flips visibility, so a hidden menu is shown on the first
                ' press. The next press after a KeyUp hides it again.
                MainMenu.Visible = Not (MainMenu.Visible)
            Else
                MainMenu.Visible = False
            End If
        Else
            ' Any other key except Shift hides the menu, so typing while the menu is shown closes
            ' it.
            MainMenu.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' On a stamp order change the editor is repainted and _isDrawing is set. A plain StampChanged
    ''' in RefreshCanvas repaints without touching that flag.
    ''' </summary>
    Private Sub MarkNeedsRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles _stampList.OrderChanged
        DesignEditor.Refresh()
        _isDrawing = True
    End Sub

    Private Sub RefreshCanvas(ByVal sender As Object, ByVal e As System.EventArgs) Handles _stampList.StampChanged
        DesignEditor.Refresh()
    End Sub

    ''' <summary>
    ''' Clears the latch that HandleKeyDown sets. Releasing Shift alone leaves the latch set, so
    ''' only the release of the other key, such as Alt, allows the next toggle.
    ''' </summary>
    Private Sub HandleKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.ShiftKey Then
            'シフトキーのみが押された場合は無処理で戻る
            Exit Sub
        End If
        _isKeyHeld = False
    End Sub

    ''' <summary>
    ''' Shared Click target wired by AttachClickHandlersRecursive. The immediate Refresh repaints
    ''' the form so the area the menu covered is redrawn at once.
    ''' </summary>
    Private Sub HideMenuPanel(ByVal sender As Object, ByVal e As EventArgs)
        MainMenu.Visible = False
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Wired to DesignEditor.ContentChanged, so every edit marks the data unsaved. The checks after
    ''' each SaveData call rely on SaveData setting IsSaved back to True.
    ''' </summary>
    Private Sub ClearSaveFlag(ByVal sender As Object) Handles DesignEditor.ContentChanged
        IsSaved = False
    End Sub

    ''' <summary>
    ''' A dropped .fab file opens as data, and any other file is treated as an image. When a
    ''' modified document has a background image, an image drop first offers to add the image as a
    ''' stamp, and that path returns without the save prompt or a reset. Otherwise the current data
    ''' may be saved, InitializeData resets the document and the file is loaded. The closing UI
    ''' updates run even when loading failed.
    ''' </summary>
    Private Sub HandleFileDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DesignEditor.DragDrop
        Dim fEdit As Boolean
        Dim wf_Extension As String

        '配列に取得
        Dim files As String() = CType(e.Data.GetData( _
        DataFormats.FileDrop, False), String())
        ' Two or more files show an error and nothing is loaded. The count is checked on the drop
        ' itself as well as in DragEnter.
        If files.Length <> 1 Then
            MessageBox.Show("複数のファイルを同時にドロップすることはできません。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim filename As String = files(0)
        fEdit = False
        ' The extension includes the dot and is compared upper-cased, so name.fab, name.FAB and
        ' name.Fab all select data-file loading.
        wf_Extension = Path.GetExtension(files(0))
        If wf_Extension.ToUpper = "." & "fab".ToUpper Then
            fEdit = True
        End If

        ' The stamp choice is offered only when all three conditions hold: unsaved modifications,
        ' a background image present and a non-.fab file. Otherwise the drop always replaces the
        ' document.
        If AppState.IsModified AndAlso AppState.Document.HasImage AndAlso Not fEdit Then
            Select Case MessageBox.Show("ドロップした画像の処理方法を選択してください。" & vbCrLf & vbCrLf & "　はい = 画像スタンプとして読み込む" & vbCrLf & "　いいえ = 新規データファイルの背景画像として開く", My.Application.Info.Title, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                ' Yes adds the image as a stamp on the current document, No falls through to the
                ' background path below, and Cancel leaves everything as it was.
                Case Windows.Forms.DialogResult.Yes
                    '------------------------------------------------------------------------------------------------------
                    '画像スタンプとして読み込む
                    '------------------------------------------------------------------------------------------------------
                    Dim fResize As Boolean = False
                    Dim w_bmp As Image
                    Try
                        ' A file that cannot be read as an image throws here, and the drop ends
                        ' with an error before anything is changed.
                        w_bmp = Bitmap.FromFile(filename)
                    Catch ex As Exception
                        MessageBox.Show("処理が失敗しました。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End Try
                    Dim p As Point = Nothing
                    Dim s As Size = Nothing
                    ' Resizing happens when either dimension exceeds the background. For example,
                    ' a 3000x1000 image on a 2000x1500 background is too wide, so it goes to
                    ' ResizeToFit with 2000 and 1500.
                    If w_bmp.Width > AppState.Document.CurrentImage.Width OrElse w_bmp.Height > AppState.Document.CurrentImage.Height Then
                        fResize = True
                        Dim w_bmp_1 As Image = ImageScaler.ResizeToFit(w_bmp, AppState.Document.CurrentImage.Width, AppState.Document.CurrentImage.Height)
                        w_bmp.Dispose()
                        w_bmp = Nothing
                        ' A clone of the resized image becomes the stamp image, and the resized
                        ' original is disposed right after.
                        w_bmp = CType(w_bmp_1.Clone, Image)
                        w_bmp_1.Dispose()
                        w_bmp_1 = Nothing
                    End If

                    ' The point is half the stamp's own width and height, not the background
                    ' centre, and CInt rounds halves to even. A 401x301 image gives (200, 150),
                    ' while 403x303 gives (202, 152).
                    p = New Point(CInt(w_bmp.Width / 2), CInt(w_bmp.Height / 2))         '画像の中央座標
                    s = New Size(w_bmp.Size.Width, w_bmp.Height)                 '画像のサイズ

                    Dim wc_Item As c_Item = AppState.Document.Items.AddItem(p, s, c_Item.gs_Stamp.ge_Stamp_Type.Ellipse, _
                        w_bmp, 0, c_Item.PenStyle.ge_Pen_Type.[null], 1, 0, 0)

                    ' Clearing the selection first leaves the new stamp as the only selected item.
                    AppState.Document.Items.ClearSelection()
                    wc_Item.Selected = True
                    AppState.Document.IsReady = False

                    wc_Item = Nothing

                    'Refresh
                    DesignEditor.Refresh()
                    ' This path returns early, so the flag, menus, toolbar and title are updated
                    ' here rather than by the shared block at the end of the method.
                    IsSaved = False
                    EnableEditMenu()
                    EnableToolButtons()
                    UpdateFormTitle()
                    MainMenu.Visible = False
                    ' The size notice appears after the repaint, so the adjusted stamp is already
                    ' drawn behind the message.
                    If fResize = True Then
                        MessageBox.Show("この画像は、背景画像よりも大きいため、背景画像の中に納まるようにスタンプのサイズを調整しました。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Return
                ' No does nothing here, so control leaves the Select and continues to the save
                ' prompt and background loading.
                Case Windows.Forms.DialogResult.No

                Case Windows.Forms.DialogResult.Cancel
                    Return
            End Select
        End If

        ' Reached for .fab files, for image drops that got no stamp choice, and after No. Cancel,
        ' or a Yes that leaves IsSaved False, ends the drop with the current data untouched. No
        ' continues and discards the current data.
        If IsSaved = False Then
            Select Case MessageBox.Show("現在のデータを保存しますか？", My.Application.Info.Title, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.Yes
                    SaveData(Nothing, Nothing)
                    If IsSaved = False Then
                        Exit Sub
                    End If
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
                Case Else

            End Select
        End If

        ' The document is reset before loading. If the reset fails, the drop ends without the
        ' closing UI update block.
        If InitializeData() = False Then
            MessageBox.Show("処理が失敗しました。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Any exception the inner branches do not handle is swallowed here, and the method still
        ' goes on to the UI update block.
        Try
            If fEdit = True Then
                If LoadDataFile(filename) = True Then
                    ' Only after a data file loads is the view set through SetViewScale(1, 0, 0).
                    ' A failed load leaves the freshly reset document in place.
                    SetViewScale(1, 0, 0)
                Else
                    MessageBox.Show("処理が失敗しました。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            Else
                '------------------------------------------------------------------------------------------------------
                '画像データの場合で背景に読み込む
                '------------------------------------------------------------------------------------------------------
                Try
                    ' The image becomes the loaded background, and UpdateImage runs before
                    ' RebuildBrush, so the brush is rebuilt from the updated document. IsSaved is
                    ' set False because the new document exists only in memory.
                    AppState.Document.LoadedImage = Bitmap.FromFile(filename)
                    AppState.Document.UpdateImage()

                    DesignEditor.RebuildBrush()
                    SetViewScale(1, 0, 0)
                    IsSaved = False
                Catch ex As Exception
                    MessageBox.Show("処理が失敗しました。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try


            End If
        Catch ex As Exception

        End Try



        ' Runs for every path that gets past InitializeData, whether loading succeeded or not, so
        ' the stamp list, menus, buttons and title match the current document.
        UpdateStampList(Nothing)
        EnableEditMenu()
        EnableToolButtons()
        UpdateFormTitle()
        MainMenu.Visible = False

    End Sub

    ''' <summary>
    ''' Sets only the cursor effect. It is Copy when exactly one existing file is dragged and it is
    ''' a .fab file or matches a pattern in _fileFilter, and None otherwise. Any exception while
    ''' reading the data also yields None.
    ''' </summary>
    Private Sub HandleFileDragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles DesignEditor.DragEnter
        'ドラッグされているデータがファイルだけ受け付ける
        Try
            Dim fEdit = False
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                '配列に取得
                Dim files As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
                Dim wf_Extension As String
                If 1 = files.Length AndAlso System.IO.File.Exists(files(0)) Then
                    wf_Extension = System.IO.Path.GetExtension(files(0))
                    fEdit = (wf_Extension.ToUpper = "." & "fab".ToUpper)
                    If Not fEdit Then
                        ' _fileFilter is read as a dialog filter laid out as
                        ' description|patterns|description|patterns, so after splitting on | the
                        ' odd indices hold pattern lists separated by semicolons. For example,
                        ' Images|*.png;*.JPG yields *.png;*.JPG at index 1, and photo.jpg is
                        ' compared as *.JPG against each trimmed, upper-cased pattern.
                        For wi1 As Integer = 1 To (_fileFilter.Split("|".ToCharArray)).Length Step 2
                            For wi2 As Integer = 0 To ((_fileFilter.Split("|".ToCharArray))(wi1)).Split(";".ToCharArray).Length - 1
                                If ("*" & wf_Extension).ToUpper = (((_fileFilter.Split("|".ToCharArray))(wi1)).Split(";".ToCharArray))(wi2).ToUpper.Trim Then
                                    fEdit = True
                                    ' Exit For leaves only the inner loop, so the outer loop keeps
                                    ' going, but fEdit stays True once it is set.
                                    Exit For
                                End If
                            Next
                        Next
                    End If
                End If
            End If
            If fEdit = True Then
                e.Effect = DragDropEffects.Copy
                Return
            End If
            e.Effect = DragDropEffects.None
        Catch ex As Exception
            e.Effect = DragDropEffects.None
        End Try
    End Sub

    Private Sub HandleStampDoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DesignEditor.StampDoubleClick
        EditSelectedStamp(sender, e)
    End Sub

    ''' <summary>
    ''' The menu's top-left is placed at the box's left edge, 10 pixels above its bottom, and the
    ''' menu opens down and right. A 40-pixel-high box at screen (100, 50) puts it at (100, 80).
    ''' </summary>
    Private Sub ShowContextMenuAtPicture(ByVal sender As Object, ByVal e As EventArgs) Handles NewPictureBox.Click
        Dim wP As Point = NewPictureBox.PointToScreen(New Point(0, 0))
        Me.FileNewContextMenu.Show(New Point(wP.X, NewPictureBox.PointToScreen(New Point(0, 0)).Y + (NewPictureBox.Height - 10)), ToolStripDropDownDirection.BelowRight)
    End Sub

    ''' <summary>
    ''' The toolbar relays call the target handlers with Nothing for both sender and args, so those
    ''' handlers must not depend on either.
    ''' </summary>
    Private Sub RelayFileOpen(ByVal sender As Object, ByVal e As EventArgs) Handles OpenPictureBox.Click
        Me.OpenDataFile(Nothing, Nothing)
    End Sub

    Private Sub RelaySaveAction(ByVal sender As Object, ByVal e As EventArgs) Handles SavePictureBox.Click
        SaveButtonAction(Nothing, Nothing)
    End Sub

    Private Sub RelayExportClick(ByVal sender As Object, ByVal e As EventArgs) Handles ExportPictureBox.Click
        ExportData(Nothing, Nothing)
    End Sub

    Private Sub RelayHelpButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles HelpPictureBox.Click
        OpenHelp(Nothing, Nothing)
    End Sub

    Private Sub RelayPrintClick(ByVal sender As Object, ByVal e As EventArgs) Handles PrintPictureBox.Click
        PrintData(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' This is the only click handler here that turns the menu on. AttachClickHandlersRecursive
    ''' leaves this box without HideMenuPanel.
    ''' </summary>
    Private Sub ShowMenuPanel(ByVal sender As Object, ByVal e As EventArgs) Handles MenuShowPictureBox.Click
        MainMenu.Visible = True
    End Sub

    ''' <summary>
    ''' Shared by three controls. The help file is looked up beside the executable, and hh.exe, the
    ''' Windows HTML Help viewer, gets the quoted file path with ::/08.html appended so it opens
    ''' that page inside the file. A launch error is shown with its message, and the menu is hidden
    ''' in every case.
    ''' </summary>
    Private Sub ShowHelpFile(ByVal sender As Object, ByVal e As EventArgs) Handles OnePointPictureBox.Click, HintPictureBox.Click, HelpOnePointMenuItem.Click
        Dim W_ProcessStartInfo As ProcessStartInfo
        Dim w_helpFilePath = My.Application.Info.DirectoryPath & "\" & "FabricPanelMaker_help.chm"
        If File.Exists(w_helpFilePath) Then
            Try
                Dim w_htmlFile = "::/08.html"
                W_ProcessStartInfo = New System.Diagnostics.ProcessStartInfo()
                W_ProcessStartInfo.FileName = "hh.exe"
                W_ProcessStartInfo.Arguments = """" & w_helpFilePath & w_htmlFile & """"
                Process.Start(W_ProcessStartInfo)
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("ヘルプファイルが見つかりません。" & vbCrLf & vbCrLf & w_helpFilePath, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        MainMenu.Visible = False
    End Sub

    Private Sub RelayZoomReset(ByVal sender As Object, ByVal e As EventArgs) Handles ZoomResetPictureBox.Click
        ResetZoom(Nothing, Nothing)
    End Sub

    Private Sub RelayZoomIn(ByVal sender As Object, ByVal e As EventArgs) Handles ZoomPlusPictureBox.Click
        ZoomIn(Nothing, Nothing)
    End Sub

    Private Sub ShowSubMenuBelowLeft(ByVal sender As Object, ByVal e As EventArgs) Handles ImageEditPictureBox.Click
        Dim wP As Point = ImageEditPictureBox.PointToScreen(New Point(0, 0))
        ' The menu is anchored at the box's right edge and opened BelowLeft, so it extends
        ' leftwards from there. A 40x40 box at screen (300, 50) anchors it at (340, 80).
        Me.ImageEditContextMenu.Show(New Point(wP.X + ImageEditPictureBox.Width, ImageEditPictureBox.PointToScreen(New Point(0, 0)).Y + (ImageEditPictureBox.Height - 10)), ToolStripDropDownDirection.BelowLeft)
    End Sub

    Private Sub RelayUndoAction(ByVal sender As Object, ByVal e As EventArgs) Handles UndoPictureBox.Click
        Me.PerformUndo(Nothing, Nothing)
    End Sub

    Private Sub RelayRedoAction(ByVal sender As Object, ByVal e As EventArgs) Handles RedoPictureBox.Click
        Me.PerformRedo(Nothing, Nothing)
    End Sub

    Private Sub NewPictureBox_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles NewPictureBox.MouseEnter
        NewPictureBox.Image = ImageResources.SousaNewHover
    End Sub

    Private Sub NewPictureBox_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles NewPictureBox.MouseLeave
        NewPictureBox.Image = ImageResources.SousaNewNormal
    End Sub

    Private Sub OpenPictureBox_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles OpenPictureBox.MouseEnter
        OpenPictureBox.Image = ImageResources.SousaOpenHover
    End Sub

    Private Sub OpenPictureBox_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles OpenPictureBox.MouseLeave
        OpenPictureBox.Image = ImageResources.SousaOpenNormal
    End Sub

    ''' <summary>
    ''' Save, Export and Print show their Disable image on both enter and leave whenever the
    ''' document has no image, so hovering never highlights them in that state.
    ''' </summary>
    Private Sub SavePictureBox_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles SavePictureBox.MouseEnter
        If AppState.Document.HasImage = False Then
            SavePictureBox.Image = ImageResources.SousaSaveDisable
        Else
            SavePictureBox.Image = ImageResources.SousaSaveHover
        End If
    End Sub

    Private Sub SavePictureBox_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles SavePictureBox.MouseLeave
        If AppState.Document.HasImage = False Then
            SavePictureBox.Image = ImageResources.SousaSaveDisable
        Else
            SavePictureBox.Image = ImageResources.SousaSaveNormal
        End If
    End Sub

    Private Sub ExportPictureBox_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ExportPictureBox.MouseEnter
        If AppState.Document.HasImage = False Then
            ExportPictureBox.Image = ImageResources.SousaExportDisable
        Else
            ExportPictureBox.Image = ImageResources.SousaExportHover
        End If
    End Sub

    Private Sub ExportPictureBox_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ExportPictureBox.MouseLeave
        If AppState.Document.HasImage = False Then
            ExportPictureBox.Image = ImageResources.SousaExportDisable
        Else
            ExportPictureBox.Image = ImageResources.SousaExportNormal
        End If
    End Sub

    Private Sub HelpPictureBox_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles HelpPictureBox.MouseEnter
        HelpPictureBox.Image = ImageResources.SousaHelpHover
    End Sub

    Private Sub HelpPictureBox_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles HelpPictureBox.MouseLeave
        HelpPictureBox.Image = ImageResources.SousaHelpNormal
    End Sub

    Private Sub PrintPictureBox_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles PrintPictureBox.MouseEnter
        If AppState.Document.HasImage = False Then
            PrintPictureBox.Image = ImageResources.SousaPrintDisable
        Else
            PrintPictureBox.Image = ImageResources.SousaPrintHover
        End If
    End Sub

    Private Sub PrintPictureBox_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles PrintPictureBox.MouseLeave
        If AppState.Document.HasImage = False Then
            PrintPictureBox.Image = ImageResources.SousaPrintDisable
        Else
            PrintPictureBox.Image = ImageResources.SousaPrintNormal
        End If
    End Sub

    ''' <summary>
    ''' The edit icon has three states: Disable when there is no image, Editing while _folderWatcher
    ''' exists, and Hover or Normal otherwise. Editing is kept on both enter and leave.
    ''' </summary>
    Private Sub ImageEditPictureBox_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ImageEditPictureBox.MouseEnter
        If AppState.Document.HasImage = False Then
            ImageEditPictureBox.Image = ImageResources.SousaEditDisable
        ElseIf _folderWatcher Is Nothing Then
            ImageEditPictureBox.Image = ImageResources.SousaEditHover
        Else
            ImageEditPictureBox.Image = ImageResources.SousaEditEditing
        End If
    End Sub

    Private Sub ImageEditPictureBox_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ImageEditPictureBox.MouseLeave
        If AppState.Document.HasImage = False Then
            ImageEditPictureBox.Image = ImageResources.SousaEditDisable
        ElseIf _folderWatcher Is Nothing Then
            ImageEditPictureBox.Image = ImageResources.SousaEditNormal
        Else
            ImageEditPictureBox.Image = ImageResources.SousaEditEditing
        End If
    End Sub

    Private Sub MenuShowPictureBox_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles MenuShowPictureBox.MouseEnter
        MenuShowPictureBox.Image = ImageResources.SousaMenushowHover
    End Sub

    Private Sub MenuShowPictureBox_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles MenuShowPictureBox.MouseLeave
        MenuShowPictureBox.Image = ImageResources.SousaMenushowNormal
    End Sub

    Private Sub UndoPictureBox_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles UndoPictureBox.MouseEnter
        ' The pointer-over flag is set before the image is chosen and cleared on leave, so it
        ' tracks hovering whether or not Undo is enabled.
        _isPointerOnUndo = True

        ' The Undo icon follows EditUndoMenuItem.Enabled, and Redo follows
        ' EditRedoMenuItem.Enabled.
        If EditUndoMenuItem.Enabled = True Then
            UndoPictureBox.Image = ImageResources.SousaUndoHover
        Else
            UndoPictureBox.Image = ImageResources.SousaUndoDisable
        End If
    End Sub

    Private Sub UndoPictureBox_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles UndoPictureBox.MouseLeave
        _isPointerOnUndo = False

        If EditUndoMenuItem.Enabled = True Then
            UndoPictureBox.Image = ImageResources.SousaUndoNormal
        Else
            UndoPictureBox.Image = ImageResources.SousaUndoDisable
        End If
    End Sub

    Private Sub RedoPictureBox_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles RedoPictureBox.MouseEnter
        _isPointerOnRedo = True

        If EditRedoMenuItem.Enabled = True Then
            RedoPictureBox.Image = ImageResources.SousaRedoHover
        Else
            RedoPictureBox.Image = ImageResources.SousaRedoDisable
        End If
    End Sub

    Private Sub RedoPictureBox_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles RedoPictureBox.MouseLeave
        _isPointerOnRedo = False

        If EditRedoMenuItem.Enabled = True Then
            RedoPictureBox.Image = ImageResources.SousaRedoNormal
        Else
            RedoPictureBox.Image = ImageResources.SousaRedoDisable
        End If
    End Sub

    ''' <summary>
    ''' The button fixes the target size, and the current PaperType only picks the family. The C
    ''' types map to the C layout with no orientation check, the plain types keep the current
    ''' orientation, and any other PaperType leaves the layout unchanged. For example, A3 landscape
    ''' calls SelectA4LandscapeLayout, and B4C calls SelectA4CLayout.
    ''' </summary>
    Private Sub SizeA4PictureBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA4PictureBox.Click
        Select Case AppState.Document.PaperType
            Case c_Data.PaperSize.A4C, _
                c_Data.PaperSize.B4C, _
                c_Data.PaperSize.A3C, _
                c_Data.PaperSize.A2C, _
                c_Data.PaperSize.A2NC
                SelectA4CLayout(Nothing, Nothing)
            Case c_Data.PaperSize.A4, _
                c_Data.PaperSize.B4, _
                c_Data.PaperSize.A3, _
                c_Data.PaperSize.A2, _
                c_Data.PaperSize.A2N

                ' Any orientation other than Landscape takes the portrait layout.
                If AppState.Document.PaperOrientation = c_Data.ge_PaperOrientation.Landscape Then
                    SelectA4LandscapeLayout(Nothing, Nothing)
                Else
                    SelectA4PortraitLayout(Nothing, Nothing)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same mapping as the A4 button, targeting B4. A2NC goes to SelectB4CLayout, and A4 portrait
    ''' goes to SelectB4PortraitLayout.
    ''' </summary>
    Private Sub SizeB4PictureBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SizeB4PictureBox.Click
        Select Case AppState.Document.PaperType
            Case c_Data.PaperSize.A4C, _
                c_Data.PaperSize.B4C, _
                c_Data.PaperSize.A3C, _
                c_Data.PaperSize.A2C, _
                c_Data.PaperSize.A2NC
                SelectB4CLayout(Nothing, Nothing)
            Case c_Data.PaperSize.A4, _
                c_Data.PaperSize.B4, _
                c_Data.PaperSize.A3, _
                c_Data.PaperSize.A2, _
                c_Data.PaperSize.A2N

                If AppState.Document.PaperOrientation = c_Data.ge_PaperOrientation.Landscape Then
                    SelectB4LandscapeLayout(Nothing, Nothing)
                Else
                    SelectB4PortraitLayout(Nothing, Nothing)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same mapping, targeting A3. A4C goes to SelectA3CLayout, and B4 landscape goes to
    ''' SelectA3LandscapeLayout.
    ''' </summary>
    Private Sub SizeA3PictureBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA3PictureBox.Click
        Select Case AppState.Document.PaperType
            Case c_Data.PaperSize.A4C, _
                c_Data.PaperSize.B4C, _
                c_Data.PaperSize.A3C, _
                c_Data.PaperSize.A2C, _
                c_Data.PaperSize.A2NC
                SelectA3CLayout(Nothing, Nothing)
            Case c_Data.PaperSize.A4, _
                c_Data.PaperSize.B4, _
                c_Data.PaperSize.A3, _
                c_Data.PaperSize.A2, _
                c_Data.PaperSize.A2N

                If AppState.Document.PaperOrientation = c_Data.ge_PaperOrientation.Landscape Then
                    SelectA3LandscapeLayout(Nothing, Nothing)
                Else
                    SelectA3PortraitLayout(Nothing, Nothing)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same mapping, targeting A2. A3C goes to SelectA2CLayout, and A2N portrait goes to
    ''' SelectA2PortraitLayout.
    ''' </summary>
    Private Sub SizeA2PictureBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA2PictureBox.Click
        Select Case AppState.Document.PaperType
            Case c_Data.PaperSize.A4C, _
                c_Data.PaperSize.B4C, _
                c_Data.PaperSize.A3C, _
                c_Data.PaperSize.A2C, _
                c_Data.PaperSize.A2NC
                SelectA2CLayout(Nothing, Nothing)
            Case c_Data.PaperSize.A4, _
                c_Data.PaperSize.B4, _
                c_Data.PaperSize.A3, _
                c_Data.PaperSize.A2, _
                c_Data.PaperSize.A2N

                If AppState.Document.PaperOrientation = c_Data.ge_PaperOrientation.Landscape Then
                    SelectA2LandscapeLayout(Nothing, Nothing)
                Else
                    SelectA2PortraitLayout(Nothing, Nothing)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same mapping, targeting A2N. A2C goes to SelectA2NCLayout, and A4 landscape goes to
    ''' SelectA2NLandscapeLayout.
    ''' </summary>
    Private Sub SizeA2NPictureBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SizeA2NPictureBox.Click
        Select Case AppState.Document.PaperType
            Case c_Data.PaperSize.A4C, _
                c_Data.PaperSize.B4C, _
                c_Data.PaperSize.A3C, _
                c_Data.PaperSize.A2C, _
                c_Data.PaperSize.A2NC
                SelectA2NCLayout(Nothing, Nothing)
            Case c_Data.PaperSize.A4, _
                c_Data.PaperSize.B4, _
                c_Data.PaperSize.A3, _
                c_Data.PaperSize.A2, _
                c_Data.PaperSize.A2N

                If AppState.Document.PaperOrientation = c_Data.ge_PaperOrientation.Landscape Then
                    SelectA2NLandscapeLayout(Nothing, Nothing)
                Else
                    SelectA2NPortraitLayout(Nothing, Nothing)
                End If
        End Select
    End Sub
End Class
