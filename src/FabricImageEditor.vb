' Lets the user place, move, resize, rotate and copy stamps on a picture, move or resize a paper
' frame over it, and draws the result fitted into pic1. A left-button drag runs through three
' handlers. MouseDown picks a handle, the top-most stamp under the pointer, or the paper frame,
' copies it into mo_DragOriginal and sets the stage to Pressed. Each MouseMove rebuilds the target
' from that copy plus the total pointer offset and writes it back. MouseUp ends the drag, adds any
' Ctrl copy and raises ContentChanged. AppState.Document.IsReady decides whether the paper frame
' or the selected stamp is the edit target. Positions are kept in picture pixels and converted to
' and from view coordinates through mss_ViewScale and a centring offset, which UpdateScale must
' refresh first; it does nothing until RebuildBrush has made the preview brush that the picture
' menu adjusts and all drawing paints from.
Option Explicit On
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.IO
Partial Class FabricImageEditor
#Region " 変数 "
    ''' <summary>
    ''' Kept in a Structure field, so statements such as ms_State.ActiveSelection.Handle = ...
    ''' change this field in place. Copying ms_State, or one of its nested structures, into a local
    ''' variable and editing that would leave the control's state unchanged.
    ''' </summary>
    Private ms_State As EditorState ' 現在のコントロールの状態

#Region " 定数 "
    Private Const _bAsTableMode As Boolean = True
    ''' <summary>
    ''' Side of the square handle markers in view pixels, not picture pixels, so handles keep the
    ''' same size on screen at any zoom.
    ''' </summary>
    Private Const _iHandleLengthPixel As Integer = 10
    ''' <summary>
    ''' Distances of the rotate handle to the right of and above the top-right corner, in view
    ''' pixels; GetHandlePoints divides them by the view scale to place the handle in picture
    ''' pixels.
    ''' </summary>
    Private Const _iHandleOffsetX As Integer = 10
    Private Const _iHandleOffsetY As Integer = 10
    ''' <summary>
    ''' Smallest width and height, in picture pixels, that a resize drag gives a stamp or the paper
    ''' frame. For the frame, the other side is then derived from the paper's aspect ratio and can
    ''' end up below this.
    ''' </summary>
    Private Const _iLimitDestBlockPixelMin As Integer = 50

    Private Const wPANEL_SPACER_THICKNESS As Integer = 3
    Private Const cPANEL_SPACER_GRID_SPACING As Single = 50.0F

    ''' <summary>
    ''' Alpha of the black fill over the picture outside the paper frame: the lower value while the
    ''' frame itself is the edit target, the higher one otherwise.
    ''' </summary>
    Private Const iFOREGROUND_BRUSH_MAX_ALPHA As Integer = 128
    Private Const iFOREGROUND_BRUSH_MIN_ALPHA As Integer = 64
#End Region

    ''' <summary>
    ''' Display pixels per picture pixel, set by UpdateScale and used by every conversion between
    ''' mouse coordinates and picture pixels.
    ''' </summary>
    Private mss_ViewScale As Single = 0.0F  ' 画面表示倍率（サイズ調整するたびに変わる）
    ''' <summary>
    ''' Paper pixels per millimetre, the smaller of the horizontal and vertical ratios that
    ''' UpdateScale computes.
    ''' </summary>
    Private mss_GraphMagnificationPerMM As Single = 0.0F      ' 用紙のmmあたりのピクセル数（サイズ調整するたびに変わる）

#Region " [I/F]イベント用デリゲート定義 "
    Friend Delegate Sub ActionEventHandler(ByVal sender As Object)

#End Region

    ''' <summary>
    ''' Set by the first KeyDown and cleared by KeyUp, so key auto-repeat does not replay the mouse
    ''' move over and over.
    ''' </summary>
    Private mb_KeyHeld As Boolean = False
    Private mb_KeyRedraw As Boolean

    ' ドラッグの開始点・終了点（画像ピクセル）
    Private mp_DragStart As Point
    Private mp_DragEnd As Point
    ' ドラッグ開始時の編集対象の複製（用紙枠は角度 0 の仮のスタンプ）
    Private mo_DragOriginal As c_Item = Nothing
    ' Ctrl+移動で落とされるコピー（ドラッグ中のみ）
    Private mo_CopyItem As c_Item = Nothing

    ''' <summary>
    ''' Snapshot objects that ReleaseSnapshots disposes together; SnapshotStream hands the stream to
    ''' callers.
    ''' </summary>
    Private mo_SnapshotImage As Image = Nothing
    Private mo_SnapshotPreview As Image = Nothing
    Private mo_SnapshotStream As MemoryStream = Nothing

    ' テンキー配置の番号（7 8 9 / 4 5 6 / 1 2 3、0 = 回転）ごとのハンドル
    Private Shared ReadOnly ma_HandleKinds() As EditorState.Selection.HandleKind = {EditorState.Selection.HandleKind.Rotate, EditorState.Selection.HandleKind.BottomLeft, EditorState.Selection.HandleKind.Bottom, EditorState.Selection.HandleKind.BottomRight, EditorState.Selection.HandleKind.Left, EditorState.Selection.HandleKind.Center2, EditorState.Selection.HandleKind.Right, EditorState.Selection.HandleKind.TopLeft, EditorState.Selection.HandleKind.Top, EditorState.Selection.HandleKind.TopRight}
#End Region

    ' ContentChanged: once per committed change (move, resize, rotate, copy) of a stamp or the frame.
    ' CanvasMouseDown: on every mouse button press on the canvas.
    ' StampDoubleClick: a double-click on a selected stamp.
    Friend Event ContentChanged As ActionEventHandler
    Friend Event CanvasMouseDown As MouseEventHandler
    Friend Event StampDoubleClick As EventHandler

#Region " Friend Properties "
    ''' <summary>
    ''' Pointer position at the last mouse press, in picture pixels.
    ''' </summary>
    Friend ReadOnly Property StartPoint() As Point
        Get
            Return GetDragPoint(False)
        End Get
    End Property

    ''' <summary>
    ''' Latest pointer position in picture pixels; MouseMove updates it even when no drag is
    ''' running, and MouseUp sets it to the release point.
    ''' </summary>
    Friend ReadOnly Property EndPoint() As Point
        Get
            Return GetDragPoint(True)
        End Get
    End Property

    ''' <summary>
    ''' True during a left-button drag that began on a handle or on a stamp body; false for a
    ''' selection-rectangle drag and after release.
    ''' </summary>
    Friend ReadOnly Property HasActiveHandle() As Boolean
        Get
            Return Not (ms_State.ActiveSelection.Handle = EditorState.Selection.HandleKind.None)
        End Get
    End Property

    ''' <summary>
    ''' The preview brush, whose image carries the picture menu's adjustments; Nothing until
    ''' RebuildBrush runs with an image loaded.
    ''' </summary>
    Friend ReadOnly Property ImageBrush() As TextureBrush
        Get
            Return ms_State.PreviewBrush
        End Get
    End Property

    ' 用紙の解像度（dpi）
    Friend ReadOnly Property PaperDpi() As Single
        Get
            ' Without an image there is no paper width in pixels to measure, so 0 is returned.
            If Not AppState.Document.HasImage Then
                Return 0.0F
            End If
            Dim pixelWidth As Single = AppState.Document.PaperSizePixel.Width
            Dim inchWidth As Single = CSng(PaperSizeHelper.GetPaperSize().Width / 25.4)
            ' Example: PaperSizePixel width 2480 and a paper 210 mm wide give 210 / 25.4 ≈ 8.27
            ' inches, so about 300 dpi.
            Return pixelWidth / inchWidth
        End Get
    End Property

    ''' <summary>
    ''' ReleaseSnapshots closes this stream and sets the field to Nothing, so a caller must not keep
    ''' the returned stream past that call.
    ''' </summary>
    Friend ReadOnly Property SnapshotStream() As MemoryStream
        Get
            Return mo_SnapshotStream
        End Get
    End Property
#End Region

#Region " Friend Methods（Sub & Function) "
    ''' <summary>
    ''' The pic1 mouse handlers and PreviewKeyDown are attached here with AddHandler instead of a
    ''' Handles clause. Each must be attached once only, or every press, move or release would run
    ''' twice.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        AddHandler Me.PreviewKeyDown, AddressOf FabricImageEditor_PreviewKeyDown
        AddHandler pic1.MouseUp, AddressOf Pic1_MouseUp
        AddHandler pic1.MouseMove, AddressOf Pic1_MouseMove
        AddHandler pic1.MouseDown, AddressOf Pic1_MouseDown
    End Sub

    ''' <summary>
    ''' Replaces the preview brush with one that paints CurrentImage unadjusted, which drops any
    ''' picture-menu adjustments. Without an image, it leaves no brush, clears the active handle and
    ''' restores the arrow cursor. A failure while creating the brush is shown in a message box and
    ''' then rethrown to the caller.
    ''' </summary>
    Friend Sub RebuildBrush()
        If ms_State.PreviewBrush IsNot Nothing Then
            ms_State.PreviewBrush.Dispose()
            ms_State.PreviewBrush = Nothing
            GC.Collect()
        End If

        With AppState.Document
            If Not .HasImage Then
                ms_State.ActiveSelection.Handle = EditorState.Selection.HandleKind.None
                Me.pic1.Cursor = Cursors.Arrow
            Else
                Try
                    ' WrapMode.Clamp stops the texture from repeating, so only the picture's own
                    ' rectangle is painted by it.
                    ms_State.PreviewBrush = New TextureBrush(AppState.Document.CurrentImage, WrapMode.Clamp)
                Catch ex As Exception
                    MsgBox("SourceImage" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                    Throw
                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' Draws the background through the preview brush, so the picture menu's adjustments show, and
    ''' every stamp from the back (1) to the front (Count), in picture pixels: no scale, no dimming
    ''' and no handles. Export and print set their own transform (the paper's offset) first.
    ''' </summary>
    Friend Sub DrawDocument(ByVal g As Graphics)
        g.FillRectangle(ms_State.PreviewBrush, New Rectangle(Point.Empty, AppState.Document.CurrentImage.Size))
        ' Items is indexed from 1. Drawing in index order lets later stamps cover earlier ones,
        ' which matches the top-most-first hit test in Pic1_MouseDown.
        For i As Integer = 1 To AppState.Document.Items.Count
            Call DrawItem(g, AppState.Document.Items(i))
        Next
    End Sub
#End Region

    ' ドラッグの開始点（False）・終了点（True）、画像ピクセル。終了点はマウスを最後に離した位置か今のポインタ位置
    Private Function GetDragPoint(ByVal isEnd As Boolean) As Point
        Return If(isEnd, mp_DragEnd, mp_DragStart)
    End Function

#Region " Private Methods（Sub) "
    ''' <summary>
    ''' Disposes the snapshot image, preview and stream and sets each field to Nothing, so a
    ''' repeated call skips whatever is already released. An exception stops the remaining releases
    ''' and is swallowed.
    ''' </summary>
    Private Sub ReleaseSnapshots()
        Try
            If mo_SnapshotImage IsNot Nothing Then
                mo_SnapshotImage.Dispose()
                mo_SnapshotImage = Nothing
            End If
            If mo_SnapshotPreview IsNot Nothing Then
                mo_SnapshotPreview.Dispose()
                mo_SnapshotPreview = Nothing
            End If
            If mo_SnapshotStream IsNot Nothing Then
                mo_SnapshotStream.Close()
                mo_SnapshotStream.Dispose()
                mo_SnapshotStream = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub

#Region " キー操作 "
    ''' <summary>
    ''' Pressing Shift, Ctrl or Alt replays the last mouse move. A running drag then switches at
    ''' once to its constrained, copy, centre-fixed or unbounded mode without the pointer moving.
    ''' </summary>
    Private Sub FabricImageEditor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Auto-repeat raises KeyDown again while a key stays down; only the first press is handled
        ' until a KeyUp clears the flag. The flag is set even when no image is loaded.
        If mb_KeyHeld Then Exit Sub
        mb_KeyHeld = True

        If Not AppState.Document.HasImage Then Exit Sub

        If ms_State.LastMouse IsNot Nothing Then
            Select Case e.KeyCode
                Case Keys.ShiftKey, Keys.ControlKey, Keys.Menu
                    mb_KeyRedraw = True
                    Me.Pic1_MouseMove(Me.pic1, ms_State.LastMouse)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Releasing a modifier also replays the last move, so the drag drops back to its plain
    ''' behaviour at once.
    ''' </summary>
    Private Sub FabricImageEditor_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        mb_KeyHeld = False

        If Not AppState.Document.HasImage Then Exit Sub

        If ms_State.LastMouse IsNot Nothing Then
            Select Case e.KeyCode
                Case Keys.ShiftKey, Keys.ControlKey, Keys.Menu
                    mb_KeyRedraw = True
                    Me.Pic1_MouseMove(Me.pic1, ms_State.LastMouse)
            End Select
        End If
    End Sub

    Private Sub FabricImageEditor_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs)
        ' Shift, Ctrl and Alt go on to KeyDown as input keys, not as dialog or menu keys.
        Select Case e.KeyCode
            Case Keys.ShiftKey, Keys.ControlKey, Keys.Menu
                e.IsInputKey = True
        End Select
    End Sub
#End Region

#Region " マウス操作 "
    Private Sub Pic1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' CanvasMouseDown is raised before the image check, so listeners see every press, with or
        ' without a picture.
        RaiseEvent CanvasMouseDown(sender, e)
        If Not AppState.Document.HasImage Then Exit Sub

        ' キーによる再描画（KeyDown/KeyUp）がこのコントロールに届くように
        Me.Focus()
        ' UpdateScale runs before ToPicturePoint because the control may have been resized since
        ' the last paint.
        Call Me.UpdateScale()
        ms_State.LastMouse = e
        ' Origin and Pointer hold view coordinates for the selection rectangle; mp_DragStart and
        ' mp_DragEnd hold picture pixels for editing.
        ms_State.ActiveSelection.Origin = e.Location
        ms_State.Pointer.Location = e.Location
        mp_DragStart = ToPicturePoint(e.Location)
        ' Start and end are made equal here, so a press released without movement raises no
        ' ContentChanged.
        mp_DragEnd = mp_DragStart
        ' 右クリックのメニュー：用紙枠の外は画像メニュー、内はスタンプメニュー（MainForm が設定する ContextMenuStrip）
        Me.pic1.ContextMenuStrip = If(New Rectangle(AppState.Document.PaperPosPixel, AppState.Document.PaperSizePixel).Contains(mp_DragStart), Me.ContextMenuStrip, cmnImage)

        ' 選択中（用紙枠またはスタンプ）のハンドル
        Dim handle As EditorState.Selection.HandleKind = EditorState.Selection.HandleKind.None
        Dim target As c_Item = GetEditTarget()
        If target IsNot Nothing Then
            Dim points() As Point = GetHandlePoints(target)
            ' Handles are tested in view coordinates against 10-pixel squares. Index 0, the rotate
            ' handle, is skipped for the paper frame. The first hit in index order wins where
            ' squares overlap, as on a very small stamp.
            For i As Integer = If(AppState.Document.IsReady, 1, 0) To 9
                If GetHandleRect(points(i)).Contains(e.Location) Then handle = ma_HandleKinds(i) : Exit For
            Next
        End If
        ' ハンドルでなければ、ポインタの下の最前面のスタンプを選んで移動、なければ用紙枠を選んで選択枠
        If handle = EditorState.Selection.HandleKind.None Then
            ' A press off the handles starts a fresh selection. IsReady is set first so the paper
            ' frame becomes the fallback target, and it is cleared again if a stamp is hit.
            AppState.Document.Items.ClearSelection()
            AppState.Document.IsReady = True
            For i As Integer = AppState.Document.Items.Count To 1 Step -1
                Dim item As c_Item = AppState.Document.Items(i)
                Dim local As Point
                ' The pointer is rotated by -Angle about the stamp's centre into the stamp's
                ' unrotated frame. Example: a 200x100 stamp centred at (500, 300) at angle 0 is
                ' hit at (590, 340), since 90*2 ≤ 200 and 40*2 ≤ 100.
                GeometryHelper.TryRotatePoint(item.CPosPixel, mp_DragStart, -item.Angle, local)
                If Math.Abs(local.X - item.CPosPixel.X) * 2 <= item.SizePixel.Width AndAlso Math.Abs(local.Y - item.CPosPixel.Y) * 2 <= item.SizePixel.Height Then
                    item.Selected = True
                    AppState.Document.IsReady = False
                    handle = EditorState.Selection.HandleKind.Center2
                    Exit For
                End If
            Next
            ' After this call, target is never Nothing: it is either the stamp just hit or, with
            ' IsReady set, the paper frame.
            target = GetEditTarget()
        End If

        ' Only the left button starts a drag; other buttons only change the selection and the
        ' context menu.
        If e.Button = MouseButtons.Left Then
            ms_State.Stage = EditorState.DragStage.Pressed
            ms_State.ActiveSelection.Handle = handle
            ' The drag works from this copy taken at the press. Each MouseMove therefore applies
            ' the total offset from the start to the original values instead of adding up small
            ' steps.
            mo_DragOriginal = target.Duplicate()
            If handle = EditorState.Selection.HandleKind.None Then
                ' 選択枠は今の表示の上に描く
                Using view As New Bitmap(Me.pic1.Width, Me.pic1.Height)
                    Using g As Graphics = Graphics.FromImage(view)
                        Call DrawEditView(g)
                    End Using
                    ms_State.ActiveSelection.ViewBrush = New TextureBrush(view)
                End Using
            End If
            Call UpdateToolTip()
        End If
        Me.pic1.Refresh()
    End Sub

    ''' <summary>
    ''' Every move records the pointer and mp_DragEnd, pressed or not, so KeyDown and KeyUp can
    ''' replay it and EndPoint stays current. Editing below runs only during a left-button drag.
    ''' </summary>
    Private Sub Pic1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Not AppState.Document.HasImage Then Exit Sub
        Call Me.UpdateScale()
        ms_State.LastMouse = e
        ms_State.Pointer.Location = e.Location
        mp_DragEnd = ToPicturePoint(e.Location)
        If ms_State.Stage <> EditorState.DragStage.Pressed Then Exit Sub

        Dim handle As EditorState.Selection.HandleKind = ms_State.ActiveSelection.Handle
        Dim isShift As Boolean = (Control.ModifierKeys And Keys.Shift) = Keys.Shift
        Dim isCtrl As Boolean = (Control.ModifierKeys And Keys.Control) = Keys.Control
        Dim isAlt As Boolean = (Control.ModifierKeys And Keys.Alt) = Keys.Alt
        ' d is the total pointer offset since the press, in picture pixels.
        Dim d As New Point(mp_DragEnd.X - mp_DragStart.X, mp_DragEnd.Y - mp_DragStart.Y)
        ' A fresh copy of the original on every move, so a constraint switched on or off mid-drag
        ' is applied to the whole offset.
        Dim c As c_Item = mo_DragOriginal.Duplicate()
        ' 用紙枠は画像の中、スタンプは用紙枠の中に留める（Alt で解除）
        Dim area As Rectangle = New Rectangle(AppState.Document.PaperPosPixel, AppState.Document.PaperSizePixel)
        ' The paper frame is kept inside the picture, and stamps inside the paper frame.
        If AppState.Document.IsReady Then area = New Rectangle(Point.Empty, AppState.Document.CurrentImage.Size)
        ' Cleared on every move, so releasing Ctrl mid-drag drops the copy at the next move and
        ' the stamp itself moves again.
        mo_CopyItem = Nothing

        Select Case handle
            Case EditorState.Selection.HandleKind.None
                ' 選択枠を描くだけ

            Case EditorState.Selection.HandleKind.Center2
                If isShift Then
                    ' 水平・垂直移動：動きの大きい方だけ残す
                    If Math.Abs(d.X) > Math.Abs(d.Y) Then d.Y = 0 Else d.X = 0
                End If
                If Not isAlt Then
                    Dim r As Rectangle = GetItemBounds(c)
                    If AppState.Document.IsReady Then
                        Call CalculateBounds(area.Width, area.Height, r.Left, r.Top, r.Right, r.Bottom)
                    Else
                        ' CalculateBounds と同じ決まり（はみ出している分はそのまま）を用紙枠に対して
                        ms_State.Shape.Main.MinDX = Math.Min(0, area.Left - r.Left)
                        ms_State.Shape.Main.MinDY = Math.Min(0, area.Top - r.Top)
                        ms_State.Shape.Main.MaxDX = Math.Max(0, area.Right - r.Right)
                        ms_State.Shape.Main.MaxDY = Math.Max(0, area.Bottom - r.Bottom)
                    End If
                    ' Clips each component of d into its [Min, Max] range; both ranges always
                    ' contain 0, so a clipped move never reverses direction.
                    d = New Point(Math.Max(ms_State.Shape.Main.MinDX, Math.Min(ms_State.Shape.Main.MaxDX, d.X)), Math.Max(ms_State.Shape.Main.MinDY, Math.Min(ms_State.Shape.Main.MaxDY, d.Y)))
                End If
                c.CPosPixel = New Point(c.CPosPixel.X + d.X, c.CPosPixel.Y + d.Y)
                ' Ctrl+移動：スタンプは元の位置に残り、コピーがポインタについてくる（用紙枠は除く）
                If isCtrl AndAlso Not AppState.Document.IsReady Then
                    ' The stamp keeps its original values through SetEditTarget, while the moved
                    ' copy waits in mo_CopyItem for DrawCopyPreview and MouseUp.
                    mo_CopyItem = c
                    c = mo_DragOriginal
                End If

            Case EditorState.Selection.HandleKind.Rotate
                Dim angle As Double
                ' The helper gives the angle at the centre from the press point to the current
                ' pointer. It is added to the angle the stamp had at the press, Shift rounds it
                ' with a 15-degree step, and Mod 360 keeps the sign while holding the value
                ' strictly between -360 and 360.
                GeometryHelper.TryGetSignedAngle(c.CPosPixel, mp_DragStart, mp_DragEnd, angle)
                angle = c.Angle + angle
                If isShift Then angle = GeometryHelper.RoundToStep(angle, 15)
                c.Angle = CSng(angle Mod 360)

            Case Else
                ' テンキー配置の番号から、動かす辺の向き（-1, 0, 1）。Ctrl は中心固定で両側が動く
                Dim code As Integer = Array.IndexOf(ma_HandleKinds, handle)
                Dim sx As Integer = (code - 1) Mod 3 - 1
                Dim sy As Integer = 1 - (code - 1) \ 3
                Dim k As Integer = If(isCtrl, 2, 1)
                Dim local As Point
                ' The offset is turned into the stamp's own axes, so on a rotated stamp only
                ' movement along its sides changes its size.
                GeometryHelper.TryRotatePoint(Point.Empty, d, -c.Angle, local)
                ' Example: the Right handle (sx 1, sy 0) dragged 30 pixels along the stamp's width
                ' turns 200 into 230, or into 260 with Ctrl, where k = 2 because both sides move.
                Dim w As Integer = Math.Max(_iLimitDestBlockPixelMin, c.SizePixel.Width + k * sx * local.X)
                Dim h As Integer = Math.Max(_iLimitDestBlockPixelMin, c.SizePixel.Height + k * sy * local.Y)
                If AppState.Document.IsReady Then
                    ' 用紙枠は用紙の縦横比のまま
                    Dim paper As Size = PaperSizeHelper.GetPaperSize()
                    ' The paper frame keeps the paper's aspect ratio. Left and right edge handles
                    ' (and corners) set the width and derive the height; top and bottom handles
                    ' set the height and derive the width.
                    If sx <> 0 Then h = CInt(w * paper.Height / paper.Width) Else w = CInt(h * paper.Width / paper.Height)
                End If
                Dim shift As Point
                ' Without Ctrl, the centre moves half the size change toward the dragged side,
                ' turned to the stamp's angle, so the opposite side stays put. In the example
                ' above, the centre moves 15 pixels and the left edge stays. With Ctrl, shift
                ' stays (0, 0) and the centre is fixed.
                If Not isCtrl Then GeometryHelper.TryRotatePoint(Point.Empty, New Point(sx * (w - c.SizePixel.Width) \ 2, sy * (h - c.SizePixel.Height) \ 2), c.Angle, shift)
                c.CPosPixel = New Point(c.CPosPixel.X + shift.X, c.CPosPixel.Y + shift.Y)
                c.SizePixel = New Size(w, h)
                ' Without Alt, a resize that would push a target that began inside its area out of
                ' it is dropped for this move. The target and view keep the last accepted size; a
                ' target that began outside is not held back.
                If Not isAlt AndAlso Not area.Contains(GetItemBounds(c)) AndAlso area.Contains(GetItemBounds(mo_DragOriginal)) Then Exit Sub
        End Select

        ' A selection-rectangle drag changes nothing and only redraws.
        If handle <> EditorState.Selection.HandleKind.None Then Call SetEditTarget(c)
        Me.pic1.Refresh()
    End Sub

    Private Sub Pic1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' Only drags begun by a left-button press are ended here; other releases are ignored.
        If ms_State.Stage <> EditorState.DragStage.Pressed Then Exit Sub
        mp_DragEnd = ToPicturePoint(e.Location)
        ms_State.Stage = EditorState.DragStage.Idle
        Dim handle As EditorState.Selection.HandleKind = ms_State.ActiveSelection.Handle
        ' Clearing the handle before UpdateToolTip makes it take its empty case, which removes the
        ' tooltip.
        ms_State.ActiveSelection.Handle = EditorState.Selection.HandleKind.None
        Call UpdateToolTip()
        ' Ctrl+移動のコピーを最前面に加えて選択する
        If mo_CopyItem IsNot Nothing Then
            ' The copy becomes the only selected stamp; the stamp it was made from stays in place,
            ' deselected.
            AppState.Document.Items.ClearSelection()
            mo_CopyItem.Selected = True
            AppState.Document.Items.Add(mo_CopyItem)
            mo_CopyItem = Nothing
        End If
        Me.pic1.Refresh()
        ' ContentChanged is raised only for a handle or stamp drag whose release point differs
        ' from its press point. It is raised even if clipping left the target where it was; a
        ' selection rectangle or a plain click raises none.
        If handle <> EditorState.Selection.HandleKind.None AndAlso mp_DragEnd <> mp_DragStart Then RaiseEvent ContentChanged(Me)
    End Sub

    ' 編集対象：用紙枠（IsReady）は角度 0 の仮のスタンプ、そうでなければ選択中のスタンプ（なければ Nothing）
    Private Function GetEditTarget() As c_Item
        If AppState.Document.IsReady Then
            Dim frame As New c_Item
            frame.SizePixel = AppState.Document.PaperSizePixel
            ' The centre uses integer half sizes, and SetEditTarget subtracts the same halves, so
            ' the position survives the round trip. Example: X 40 with width 201 gives centre 140,
            ' and back gives 40.
            frame.CPosPixel = New Point(AppState.Document.PaperPosPixel.X + frame.SizePixel.Width \ 2, AppState.Document.PaperPosPixel.Y + frame.SizePixel.Height \ 2)
            Return frame
        End If
        ' Searched from the top, so if several stamps are selected, the top-most one is edited.
        For i As Integer = AppState.Document.Items.Count To 1 Step -1
            If AppState.Document.Items(i).Selected Then Return AppState.Document.Items(i)
        Next
        Return Nothing
    End Function

    ' ドラッグ中の結果を編集対象に書き戻す
    Private Sub SetEditTarget(ByVal c As c_Item)
        If AppState.Document.IsReady Then
            AppState.Document.PaperSizePixel = c.SizePixel
            ' Turns the centre back into the frame's top-left corner with the same integer halves
            ' used by GetEditTarget.
            AppState.Document.PaperPosPixel = New Point(c.CPosPixel.X - c.SizePixel.Width \ 2, c.CPosPixel.Y - c.SizePixel.Height \ 2)
        Else
            Dim target As c_Item = GetEditTarget()
            target.CPosPixel = c.CPosPixel
            target.SizePixel = c.SizePixel
            target.Angle = c.Angle
        End If
    End Sub

    ' 回転を含めた外接矩形（画像ピクセル）
    Private Function GetItemBounds(ByVal item As c_Item) As Rectangle
        ' A box of the size RotatedBounds returns, centred on CPosPixel, used for both clipping
        ' and the containment test during resize.
        Dim size As Size = item.RotatedBounds()
        Return New Rectangle(item.CPosPixel.X - size.Width \ 2, item.CPosPixel.Y - size.Height \ 2, size.Width, size.Height)
    End Function
#End Region

    Private Sub FabricImageEditor_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' No context menu until a press picks one by where it lands.
        Me.pic1.ContextMenuStrip = Nothing
        Me.BackColor = Color.White
        Me.pic1.BackColor = Me.BackColor
        Me.pic1.Dock = DockStyle.Fill
    End Sub

    Private Sub FabricImageEditor_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
    End Sub

#Region " 画像メニュー "
    Private Sub cmnImage_Opening(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cmnImage.Opening
        ' Picture adjustments need a loaded image, so all of these entries are disabled without
        ' one.
        Dim enable As Boolean = AppState.Document.HasImage
        BrightnessMenu.Enabled = enable
        ContrastMenu.Enabled = enable
        Me.ToneMenu.Enabled = enable
        ResetItem.Enabled = enable
    End Sub

    ''' <summary>
    ''' Each adjustment is applied to the current preview image, so choices stack: brightness up
    ''' twice applies +128 twice. CurrentImage itself is not changed, and ResetItem_Click goes back
    ''' to it.
    ''' </summary>
    Private Sub ImageMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BrightnessUpItem.Click, BrightnessDownItem.Click, ContrastUpItem.Click, ContrastDownItem.Click, ToneSepiaItem.Click, ToneGrayItem.Click, SaturationUpItem.Click, SaturationDownItem.Click, Blur2Item.Click, Blur4Item.Click, Blur8Item.Click
        Dim isCopy As Boolean
        Dim source As Image = Nothing
        isCopy = False
        ' Without a brush, the source is CurrentImage, which is never disposed here. With a brush,
        ' the source is the brush's Image, and isCopy marks it for disposal at the end.
        If ms_State.PreviewBrush Is Nothing Then
            source = AppState.Document.CurrentImage
        Else
            source = ms_State.PreviewBrush.Image
            isCopy = True
        End If
        If source Is Nothing Then Exit Sub

        Dim result As Image = Nothing
        ' The clicked entry is identified by comparing its Name with each menu item's Name; a name
        ' with no match leaves result as Nothing and nothing changes.
        Dim itemName As String = CType(sender, ToolStripMenuItem).Name.ToString()
        If itemName = BrightnessUpItem.Name Then
            result = ImageBrightness.AdjustBrightness(source, 128)
        ElseIf itemName = BrightnessDownItem.Name Then
            result = ImageBrightness.AdjustBrightness(source, -128)
        ElseIf itemName = ContrastUpItem.Name Then
            result = ImageContrast.AdjustContrast(source, 50.0F)
        ElseIf itemName = ContrastDownItem.Name Then
            result = ImageContrast.AdjustContrast(source, -50.0F)
        ElseIf itemName = Me.SaturationUpItem.Name Then
            result = ImageSaturation.AdjustSaturation(source, 2.0F)
        ElseIf itemName = Me.SaturationDownItem.Name Then
            result = ImageSaturation.AdjustSaturation(source, 0.5F)
        ElseIf itemName = Me.ToneGrayItem.Name Then
            result = GrayscaleFilter.ApplyGrayscale(source, 1.0F, 1.0F, 1.0F)
        ElseIf itemName = Me.ToneSepiaItem.Name Then
            result = SepiaFilter.ApplySepia(source)
        ElseIf itemName = Me.Blur2Item.Name Then
            result = ImageScaler.Blur(source, 2)
        ElseIf itemName = Blur4Item.Name Then
            result = ImageScaler.Blur(source, 4)
        ElseIf itemName = Blur8Item.Name Then
            result = ImageScaler.BlurLarge(source, 8)
        End If
        If result Is Nothing Then Exit Sub

        If ms_State.PreviewBrush IsNot Nothing Then ms_State.PreviewBrush.Dispose()
        ' The new brush replaces the old one and the view repaints from it; DrawDocument paints
        ' from the same brush, so the adjustment also reaches export and print.
        ms_State.PreviewBrush = New TextureBrush(result, WrapMode.Clamp)
        Me.pic1.Refresh()
        result.Dispose()
        result = Nothing
        If isCopy Then
            source.Dispose()
            source = Nothing
        End If
        GC.Collect()
    End Sub

    Private Sub ResetItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetItem.Click
        ' Discards every adjustment by rebuilding the brush from the unadjusted CurrentImage;
        ' without an image, no brush is left.
        If ms_State.PreviewBrush IsNot Nothing Then
            ms_State.PreviewBrush.Dispose()
            ms_State.PreviewBrush = Nothing
        End If
        If Not AppState.Document.HasImage Then Exit Sub

        ms_State.PreviewBrush = New TextureBrush(AppState.Document.CurrentImage, WrapMode.Clamp)
        Me.pic1.Refresh()
        GC.Collect()
    End Sub
#End Region

    Private Sub pic1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles pic1.DoubleClick
        ' The first click has already selected the stamp under the pointer, or the paper frame.
        If Not AppState.Document.IsReady Then RaiseEvent StampDoubleClick(sender, e)
    End Sub

    Private Sub pic1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pic1.Click
    End Sub

#Region " 計算 "
    ''' <summary>
    ''' The move limits: minDX and minDY are never above zero, maxDX and maxDY never below zero.
    ''' For example, paperWidth 1000, rectLeft 20 and rectRight 900 give minDX -20 and maxDX 100.
    ''' </summary>
    Private Sub CalculateBounds(ByVal paperWidth As Single, ByVal paperHeight As Single, ByVal rectLeft As Single, ByVal rectTop As Single, ByVal rectRight As Single, ByVal rectBottom As Single)
        ' With IsReady, limits only stop further movement outside the area. A rectangle lying
        ' wholly past the right edge (rectLeft > paperWidth) gets maxDX 0, so it can move back but
        ' no further out; the other three edges work the same way.
        If AppState.Document.IsReady Then
            Dim minDX As Integer = CInt(Math.Min(0.0F, -1.0F * rectLeft))
            Dim minDY As Integer = CInt(Math.Min(0.0F, -1.0F * rectTop))
            Dim maxDX As Integer = CInt(Math.Max(0.0F, paperWidth - rectRight))
            Dim maxDY As Integer = CInt(Math.Max(0.0F, paperHeight - rectBottom))
            If rectLeft > paperWidth Then
                maxDX = 0
            End If
            If rectRight < 0.0F Then
                minDX = 0
            End If
            If rectTop > paperHeight Then
                maxDY = 0
            End If
            If rectBottom < 0.0F Then
                minDY = 0
            End If
            ms_State.Shape.Main.MinDX = minDX
            ms_State.Shape.Main.MinDY = minDY
            ms_State.Shape.Main.MaxDX = maxDX
            ms_State.Shape.Main.MaxDY = maxDY
        Else
            ' Without IsReady, the limits allow twice the area's size in each direction.
            ms_State.Shape.Main.MinDX = CInt(-1.0F * paperWidth * 2.0F)
            ms_State.Shape.Main.MinDY = CInt(-1.0F * paperHeight * 2.0F)
            ms_State.Shape.Main.MaxDX = CInt(paperWidth * 2.0F)
            ms_State.Shape.Main.MaxDY = CInt(paperHeight * 2.0F)
        End If
        ms_State.Shape.Corner.Lift = CInt(-1.0F * paperWidth * 2.0F)
        ms_State.Shape.Corner.Offset = CInt(-1.0F * paperHeight * 2.0F)
        ms_State.Shape.Corner.Shift = CInt(paperWidth * 2.0F)
        ms_State.Shape.Corner.Extent = CInt(paperHeight * 2.0F)
        ms_State.Shape.Inner.StartX = CInt(-1.0F * paperWidth * 2.0F)
        ms_State.Shape.Inner.EndX = CInt(-1.0F * paperHeight * 2.0F)
        ms_State.Shape.Inner.StartY = CInt(paperWidth * 2.0F)
        ms_State.Shape.Inner.EndY = CInt(paperHeight * 2.0F)
    End Sub

    Private Sub CalculateShadowRadius(ByVal corner As Integer, ByVal areaWidth As Single, ByVal areaHeight As Single, ByVal ratioWidth As Single, ByVal ratioHeight As Single, ByVal rectLeft As Single, ByVal rectTop As Single, ByVal rectRight As Single, ByVal rectBottom As Single, ByVal targetDiagonal As Single)
        If AppState.Document.IsReady Then
            Dim isOutside As Boolean
            Dim diagonal As Single, dy As Single
            Dim dx As Single = 0.0F
            dy = 0.0F

            ' Corner numbers follow the keypad: 1 bottom-left, 3 bottom-right, 7 top-left, 9
            ' top-right.
            Select Case corner
                Case 1
                    dx = rectRight
                    dy = areaHeight - rectTop
                Case 3
                    dx = areaWidth - rectLeft
                    dy = areaHeight - rectTop
                Case 7
                    dx = rectRight
                    dy = rectBottom
                Case 9
                    dx = areaWidth - rectLeft
                    dy = rectBottom
            End Select
            ' Shrinks whichever of dx and dy is too long for the ratioWidth:ratioHeight shape.
            ' Example: ratio 4:3 with dx 800 and dy 300 gives dx = 4 / 3 * 300 = 400.
            If dx / dy > ratioWidth / ratioHeight Then
                dx = ratioWidth / ratioHeight * dy
            Else
                dy = ratioHeight / ratioWidth * dx
            End If

            isOutside = False
            Select Case corner
                Case 1
                    isOutside = rectLeft < 0.0F OrElse rectBottom > areaHeight
                Case 3
                    isOutside = rectRight > areaWidth OrElse rectBottom > areaHeight
                Case 7
                    isOutside = rectLeft < 0.0F OrElse rectTop < 0.0F
                Case 9
                    isOutside = rectRight > areaWidth OrElse rectTop < 0.0F
            End Select
            ' A rectangle crossing either edge that meets at the chosen corner gets twice the
            ' area's diagonal instead of the fitted length.
            If isOutside Then
                ms_State.Shape.Main.ShadowRadius = CSng(Math.Sqrt(areaWidth ^ 2 + areaHeight ^ 2) * 2)
            Else
                ms_State.Shape.Main.ShadowRadius = CSng(Math.Sqrt(dx ^ 2 + dy ^ 2))
            End If

            Select Case corner
                Case 1
                    dx = rectRight
                    dy = rectTop
                Case 3
                    dx = rectLeft
                    dy = areaHeight - rectTop
                Case 7
                    dx = areaWidth - rectRight
                    dy = rectTop
                Case 9
                    dx = areaWidth - rectLeft
                    dy = areaHeight - rectTop
            End Select
            ' A zero or negative dy makes the length 0 before the ratio division is reached.
            If dy <= 0.0F Then
                dy = 0.0F
                dx = 0.0F
            ElseIf dx / dy > ratioWidth / ratioHeight Then
                dx = ratioWidth / ratioHeight * dy
            Else
                dy = ratioHeight / ratioWidth * dx
            End If
            ' A fitted shape under 50 on either side counts as length 0.
            If dx < 50.0F OrElse dy < 50.0F Then
                ms_State.Shape.Main.Spread = 0.0F
            Else
                ms_State.Shape.Main.Spread = CSng(Math.Sqrt(dx ^ 2 + dy ^ 2))
            End If

            Select Case corner
                Case 1
                    dx = areaWidth - rectRight
                    dy = rectTop
                Case 3
                    dx = rectLeft
                    dy = rectTop
                Case 7
                    dx = areaWidth - rectRight
                    dy = areaHeight - rectBottom
                Case 9
                    dx = rectLeft
                    dy = areaHeight - rectBottom
            End Select
            If dy <= 0.0F Then
                dy = 0.0F
                dx = 0.0F
            ElseIf dx / dy > ratioWidth / ratioHeight Then
                dx = ratioWidth / ratioHeight * dy
            Else
                dy = ratioHeight / ratioWidth * dx
            End If
            If dx < 50.0F OrElse dy < 50.0F Then
                ms_State.Shape.Main.Opacity = 0.0F
            Else
                ms_State.Shape.Main.Opacity = CSng(Math.Sqrt(dx ^ 2 + dy ^ 2))
            End If

            Select Case corner
                Case 1
                    dx = areaWidth - rectRight
                    dy = areaHeight - rectTop
                Case 3
                    dx = areaWidth - rectLeft
                    dy = rectTop
                Case 7
                    dx = rectRight
                    dy = areaHeight - rectBottom
                Case 9
                    dx = rectLeft
                    dy = rectBottom
            End Select
            If dy <= 0.0F Then
                dy = 0.0F
                dx = 0.0F
            ElseIf dx / dy > ratioWidth / ratioHeight Then
                dx = ratioWidth / ratioHeight * dy
            Else
                dy = ratioHeight / ratioWidth * dx
            End If
            If dx < 50.0F OrElse dy < 50.0F Then
                ms_State.Shape.Main.Depth = 0.0F
            Else
                ms_State.Shape.Main.Depth = CSng(Math.Sqrt(dx ^ 2 + dy ^ 2))
            End If

            ' A rectangle crossing any edge gets twice the area's diagonal. Otherwise each axis
            ' uses twice the centre's distance to the nearer side, fitted to the ratio, and the
            ' radius is the diagonal of that fit.
            If rectLeft < 0.0F OrElse rectTop < 0.0F OrElse rectRight > areaWidth OrElse rectBottom > areaHeight Then
                ms_State.Shape.Corner.Radius = CSng(Math.Sqrt(areaWidth ^ 2 + areaHeight ^ 2) * 2)
            Else
                dx = Math.Min((rectLeft + rectRight) / 2.0F, areaWidth - (rectLeft + rectRight) / 2.0F) * 2.0F
                dy = Math.Min((rectTop + rectBottom) / 2.0F, areaHeight - (rectTop + rectBottom) / 2.0F) * 2.0F
                If dx / dy > ratioWidth / ratioHeight Then
                    ms_State.Shape.Corner.Radius = CSng(Math.Sqrt((ratioWidth * dy / ratioHeight) ^ 2 + dy ^ 2))
                Else
                    ms_State.Shape.Corner.Radius = CSng(Math.Sqrt(dx ^ 2 + (ratioHeight * dx / ratioWidth) ^ 2))
                End If
            End If

            ' All five lengths are scaled by targetDiagonal over the ratio's diagonal. Example:
            ' ratio 3:4 has diagonal 5, so targetDiagonal 10 doubles each length.
            diagonal = CSng(Math.Sqrt(ratioWidth ^ 2 + ratioHeight ^ 2))
            ms_State.Shape.Main.ShadowRadius = ms_State.Shape.Main.ShadowRadius * (targetDiagonal / diagonal)
            ms_State.Shape.Main.Spread = ms_State.Shape.Main.Spread * (targetDiagonal / diagonal)
            ms_State.Shape.Main.Opacity = ms_State.Shape.Main.Opacity * (targetDiagonal / diagonal)
            ms_State.Shape.Main.Depth = ms_State.Shape.Main.Depth * (targetDiagonal / diagonal)
            ms_State.Shape.Corner.Radius = ms_State.Shape.Corner.Radius * (targetDiagonal / diagonal)
        Else
            ' Without IsReady, all five lengths are set to twice the area's diagonal.
            ms_State.Shape.Main.ShadowRadius = CSng(Math.Sqrt(areaWidth ^ 2 + areaHeight ^ 2) * 2)
            ms_State.Shape.Main.Spread = ms_State.Shape.Main.ShadowRadius
            ms_State.Shape.Main.Opacity = ms_State.Shape.Main.ShadowRadius
            ms_State.Shape.Main.Depth = ms_State.Shape.Main.ShadowRadius
            ms_State.Shape.Corner.Radius = ms_State.Shape.Main.ShadowRadius
        End If
    End Sub

    Private Sub UpdateGuidePoints(ByVal handleIndex As Integer, ByVal width As Single, ByVal height As Single, ByVal xValues() As Single, ByVal yValues() As Single, ByVal lefts() As Single, ByVal tops() As Single, ByVal rights() As Single, ByVal bottoms() As Single)
        If AppState.ShowGrid Then
            Exit Sub
        End If
    End Sub
#End Region

#Region " ペインティング関連 "

    Private Sub pic1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pic1.Paint

        Dim isCtrl As Boolean  ' Ctrlキーが押されているかどうか？
        Dim g As Graphics
        g = e.Graphics

        ' 描画品質
        g.SmoothingMode = SmoothingMode.HighSpeed

        ' 合成品質
        g.CompositingQuality = CompositingQuality.HighSpeed

        ' 文字描画品質
        g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault '標準設定

        ' The quality settings above are applied even when the early exit leaves the control
        ' blank.
        If Not AppState.Document.HasImage Then Exit Sub

        ' Refreshes the scale before drawing, so a resized control is fitted again on the next
        ' paint.
        Call Me.UpdateScale()

        ' Ctrlキーが押されたかどうか
        isCtrl = (Control.ModifierKeys And Keys.Control) = Keys.Control

        ' The three modes are: the rubber band over the snapshot during a drag that began off
        ' every handle and stamp; the copy preview while Ctrl is held during a body drag; and
        ' otherwise the full edit view.
        If Me.ms_State.Stage = EditorState.DragStage.Pressed AndAlso Me.ms_State.ActiveSelection.Handle = EditorState.Selection.HandleKind.None Then
            ' ハンドル未選択時は、選択枠だけ表示する
            Call DrawSelectionFrame(g)
        ElseIf Me.ms_State.Stage = EditorState.DragStage.Pressed AndAlso Me.ms_State.ActiveSelection.Handle = EditorState.Selection.HandleKind.Center2 AndAlso isCtrl <> False AndAlso AppState.Document.Items.Count > 0 Then
            ' Ctrlキーが押されていればコピー処理してから表示
            Call Me.DrawCopyPreview(g)
        Else
            Call DrawEditView(g)
        End If
    End Sub

    Private Sub DrawSelectionFrame(ByVal g As Graphics)
        Try
            g.Clear(Color.FromArgb(13, 11, 12))

            ' ViewBrush is the snapshot taken at the press, so the rubber band appears over the
            ' view as it was then.
            g.FillRectangle(Me.ms_State.ActiveSelection.ViewBrush, Me.pic1.ClientRectangle)

            Dim e As Pen, s As Pen
            Dim r As Rectangle

            ' ドラッグ中の枠を描く
            ' お互い逆である可能性がある
            Dim x1 As Integer = Me.ms_State.ActiveSelection.Origin.X
            Dim x2 As Integer
            Dim y1 As Integer = Me.ms_State.ActiveSelection.Origin.Y
            x2 = Me.ms_State.Pointer.Location.X
            Dim y2 As Integer = Me.ms_State.Pointer.Location.Y
            ' Normalised so dragging left or up still gives a positive size. Example: origin (300,
            ' 200) and pointer (100, 250) give the rectangle (100, 200, 200, 50).
            r = New Rectangle(Math.Min(x1, x2), Math.Min(y1, y2), Math.Abs(x1 - x2), Math.Abs(y1 - y2))

            ' A solid white line under black dashes keeps the outline visible on both light and
            ' dark parts of the picture.
            e = New Pen(Brushes.White, 1.0F)
            s = New Pen(Brushes.Black, 1.0F)
            e.DashStyle = Drawing2D.DashStyle.Solid
            s.DashStyle = Drawing2D.DashStyle.Dash

            g.DrawRectangle(e, r)
            g.DrawRectangle(s, r)
            e.Dispose()
            e = Nothing
            s.Dispose()
            s = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The document fitted by UpdateScale and centred in pic1, the area outside the paper frame
    ''' dimmed (lighter while the frame itself is edited), the paper frame, and the handles of the
    ''' selection: the paper frame when IsReady, otherwise the selected stamp, which also has the
    ''' rotate handle.
    ''' </summary>
    Private Sub DrawEditView(ByVal g As Graphics)
        Dim s As Single = Me.mss_ViewScale
        g.Clear(Me.pic1.BackColor)
        ' With this transform, DrawDocument and the dimming region work in picture pixels.
        Call SetViewTransform(g)
        Call DrawDocument(g)
        Using outside As New Region(New Rectangle(Point.Empty, AppState.Document.CurrentImage.Size))
            outside.Exclude(New Rectangle(AppState.Document.PaperPosPixel, AppState.Document.PaperSizePixel))
            Using b As New SolidBrush(Color.FromArgb(If(AppState.Document.IsReady, iFOREGROUND_BRUSH_MIN_ALPHA, iFOREGROUND_BRUSH_MAX_ALPHA), Color.Black))
                g.FillRegion(b, outside)
            End Using
        End Using
        ' Reset so the frame outline and handles are drawn in view coordinates taken from
        ' ToViewPoint.
        g.ResetTransform()
        g.DrawRectangle(Pens.Red, New Rectangle(ToViewPoint(AppState.Document.PaperPosPixel), New Size(CInt(AppState.Document.PaperSizePixel.Width * s), CInt(AppState.Document.PaperSizePixel.Height * s))))

        Dim target As c_Item = GetEditTarget()
        If target Is Nothing Then Exit Sub
        Dim points() As Point = GetHandlePoints(target)
        ' Joins handle points 7, 9, 3 and 1, the corners in top-left, top-right, bottom-right,
        ' bottom-left order, so the outline follows the stamp's rotation.
        g.DrawPolygon(Pens.Black, New Point() {points(7), points(9), points(3), points(1)})
        ' The rotate handle (index 0) is drawn as a filled circle, and only for a stamp; the other
        ' handles are white squares.
        For i As Integer = If(AppState.Document.IsReady, 1, 0) To 9
            Dim r As Rectangle = GetHandleRect(points(i))
            If i = 0 Then g.FillEllipse(Brushes.Black, r) Else g.FillRectangle(Brushes.White, r) : g.DrawRectangle(Pens.Black, r)
        Next
    End Sub

    Private Sub DrawCopyPreview(ByVal g As Graphics)
        Call DrawEditView(g)
        ' The copy exists once the pointer has moved with Ctrl held on a stamp (not the paper frame).
        If mo_CopyItem Is Nothing Then Exit Sub
        ' The copy is drawn over the edit view with the same transform, so both the stamp left in
        ' place and its copy show.
        Call SetViewTransform(g)
        Call DrawItem(g, mo_CopyItem)
        g.ResetTransform()
    End Sub

    ' スタンプの MetaImage を中心 CPosPixel、大きさ SizePixel、角度 Angle で描く（画像ピクセル）
    Private Sub DrawItem(ByVal g As Graphics, ByVal item As c_Item)
        ' Save and Restore keep the caller's transform, whether the view's or an export offset,
        ' unchanged for the next stamp.
        Dim saved As GraphicsState = g.Save()
        g.TranslateTransform(item.CPosPixel.X, item.CPosPixel.Y)
        g.RotateTransform(item.Angle)
        ' Drawing centred on the origin after the translate and rotate turns the stamp about its
        ' own centre.
        g.DrawImage(item.MetaImage, -item.SizePixel.Width \ 2, -item.SizePixel.Height \ 2, item.SizePixel.Width, item.SizePixel.Height)
        g.Restore(saved)
    End Sub

    ' ハンドル位置（表示座標）。添字はテンキー配置の番号（5 = 中央）、0 = 回転ハンドル（右上の角の外側）
    Private Function GetHandlePoints(ByVal target As c_Item) As Point()
        Dim s As Single = Me.mss_ViewScale
        Dim points(9) As Point
        For i As Integer = 1 To 9
            points(i) = ToViewPoint(If(i = 5, target.CPosPixel, target.GetHandlePosition(i)))
        Next
        ' The rotate handle starts at the unrotated top-right corner plus 10 view pixels right and
        ' up. Dividing by the scale converts that offset to picture pixels (25 at scale 0.4), and
        ' the point is then turned with the stamp about its centre.
        GeometryHelper.TryRotatePoint(target.CPosPixel, New Point(CInt(target.CPosPixel.X + target.SizePixel.Width / 2 + _iHandleOffsetX / s), CInt(target.CPosPixel.Y - target.SizePixel.Height / 2 - _iHandleOffsetY / s)), target.Angle, points(0))
        points(0) = ToViewPoint(points(0))
        Return points
    End Function

    Private Function GetHandleRect(ByVal p As Point) As Rectangle
        ' A 10x10 square centred on p. Example: p (100, 80) gives (95, 75, 10, 10).
        Return New Rectangle(p.X - _iHandleLengthPixel \ 2, p.Y - _iHandleLengthPixel \ 2, _iHandleLengthPixel, _iHandleLengthPixel)
    End Function

#Region " キー押し＝ツールチップ表示 "

    Private Sub UpdateToolTip()

        Dim st As String = ""         ' 見出し
        Dim sh As String = ""         ' ヒント

        ' The paper's position, size and rounded dpi are shown as a heading only while there are
        ' no stamps.
        If AppState.Document.Items.Count = 0 Then
            st = "位置 X=" & AppState.Document.PaperPosPixel.X & "px, Y=" & AppState.Document.PaperPosPixel.Y & "px" & vbNewLine & _
                "サイズ B=" & AppState.Document.PaperSizePixel.Width & "px, H=" & AppState.Document.PaperSizePixel.Height & "px" & vbNewLine & _
                "解像度=" & (GeometryHelper.RoundHalfAway(Me.PaperDpi, 0)).ToString & "dpi" & vbNewLine & vbNewLine
        End If

        ' The hint depends on the active handle. With no handle, both texts are cleared, so the
        ' tooltip disappears at every release and during a selection-rectangle drag.
        Select Case Me.ms_State.ActiveSelection.Handle
            Case EditorState.Selection.HandleKind.Center2    ' 移動・コピー操作時
                If AppState.Document.Items.Count > 0 Then
                    If AppState.Document.IsReady Then
                        sh = "Ctrlキー = コピー（用紙選択枠を除く）" & vbNewLine & "Shiftキー = 水平・垂直移動" & vbNewLine & "Altキー = 枠外へのはみ出しを許可"
                    Else
                        sh = "Ctrlキー = コピー" & vbNewLine & "Shiftキー = 水平・垂直移動" & vbNewLine & "Altキー = 枠外へのはみ出しを許可"
                    End If
                Else
                    sh = "Shiftキー = 水平・垂直移動" & vbNewLine & "Altキー = 枠外へのはみ出しを許可"
                End If

            Case EditorState.Selection.HandleKind.Left, EditorState.Selection.HandleKind.Right, EditorState.Selection.HandleKind.TopRight, EditorState.Selection.HandleKind.BottomRight
                sh = "Ctrlキー = 中心固定" & vbNewLine & "Altキー = 枠外へのはみ出しを許可"

            Case EditorState.Selection.HandleKind.Top, EditorState.Selection.HandleKind.Bottom, EditorState.Selection.HandleKind.TopLeft, EditorState.Selection.HandleKind.BottomLeft
                sh = "Altキー = 枠外へのはみ出しを許可"

            Case EditorState.Selection.HandleKind.Rotate
                sh = "Shiftキー = 15度刻みで回転"

            Case Else
                st = ""
                sh = ""
        End Select

        If st = "" And sh = "" Then
            Me.ToolTip1.SetToolTip(Me.pic1, "")       ' クリア
        Else
            Me.ToolTip1.SetToolTip(Me.pic1, st & sh)
        End If
    End Sub
#End Region
#End Region

#Region " 表示 "

    ' **************************************************************************************
    '  名称... 表示倍率を計算する。
    '
    '  機能... コントロールの大きさと画像の大きさから画面表示倍率を、
    '          用紙のピクセル数と用紙サイズから用紙倍率を求める。
    ' **************************************************************************************
    Private Sub UpdateScale()

        Dim size1 As Single
        Dim size2 As Single

        Try
            ' Without a preview brush, reading Image throws, the exception is caught, and the
            ' previous scale values stay.
            If Me.ms_State.PreviewBrush.Image Is Nothing Then Exit Sub
        Catch ex As Exception
            Exit Sub
        End Try

        size2 = (Me.pic1.Width - 100.0F) / AppState.Document.CurrentImage.Width
        size1 = (Me.pic1.Height - 100.0F) / AppState.Document.CurrentImage.Height
        ' 100 pixels are kept free on each axis. Example: pic1 900x700 and a 2000x1200 image give
        ' 800/2000 = 0.4 and 600/1200 = 0.5, so the scale is 0.4.
        Me.mss_ViewScale = Math.Min(size2, size1)

        size2 = AppState.Document.PaperSizePixel.Width / PaperSizeHelper.GetPaperSize().Width
        size1 = AppState.Document.PaperSizePixel.Height / PaperSizeHelper.GetPaperSize().Height
        ' The smaller of the two per-axis ratios of paper pixels to paper millimetres.
        Me.mss_GraphMagnificationPerMM = Math.Min(size2, size1)
    End Sub

    ' 画像を pic1 の中央に置いたときの左上（表示座標）
    Private Function GetViewOffset() As PointF
        Dim s As Single = Me.mss_ViewScale
        ' Example, continuing UpdateScale's: ((900 - 2000*0.4) / 2, (700 - 1200*0.4) / 2) = (50,
        ' 110).
        Return New PointF((Me.pic1.Width - AppState.Document.CurrentImage.Width * s) / 2.0F, (Me.pic1.Height - AppState.Document.CurrentImage.Height * s) / 2.0F)
    End Function

    ' 画像ピクセルから表示座標へ
    Private Sub SetViewTransform(ByVal g As Graphics)
        Dim o As PointF = GetViewOffset()
        g.TranslateTransform(o.X, o.Y)
        g.ScaleTransform(Me.mss_ViewScale, Me.mss_ViewScale)
    End Sub

    Private Function ToViewPoint(ByVal p As Point) As Point
        Dim o As PointF = GetViewOffset()
        ' The inverse of ToPicturePoint. Both round with CInt, so a picture-to-view-to-picture
        ' round trip at a scale below 1 can land a pixel or so away.
        Return New Point(CInt(o.X + p.X * Me.mss_ViewScale), CInt(o.Y + p.Y * Me.mss_ViewScale))
    End Function

    ' 表示座標から画像ピクセルへ
    Private Function ToPicturePoint(ByVal p As Point) As Point
        Dim o As PointF = GetViewOffset()
        ' Example with scale 0.4 and offset (50, 110): view point (450, 350) becomes ((450 - 50) /
        ' 0.4, (350 - 110) / 0.4) = (1000, 600).
        Return New Point(CInt((p.X - o.X) / Me.mss_ViewScale), CInt((p.Y - o.Y) / Me.mss_ViewScale))
    End Function

#End Region

#End Region

#Region " 構造 "

    ''' <summary>
    ''' Holds all of the control's editing state in one value: drag stage, active handle and its
    ''' view-space origin, pointer location, move limits and lengths from the calculation routines,
    ''' the last mouse event for key replays, and the preview brush.
    ''' </summary>
    Private Structure EditorState
        Friend Stage As EditorState.DragStage
        Friend ActiveSelection As EditorState.Selection
        Friend Pointer As EditorState.PointerState
        Friend Shape As EditorState.Geometry
        ''' <summary>
        ''' The last mouse event from a press or move, replayed by KeyDown and KeyUp; Nothing until
        ''' the first press or move with an image loaded.
        ''' </summary>
        Friend LastMouse As System.Windows.Forms.MouseEventArgs
        Friend PreviewBrush As System.Drawing.TextureBrush
        Friend SourceBitmap As System.Drawing.Bitmap

        Friend Enum DragStage
            Idle
            Pressed
            Moving
            Released
        End Enum

        Friend Structure Selection
            Friend Origin As Point
            ''' <summary>
            ''' Set at a left-button press and reset to None at release.
            ''' </summary>
            Friend Handle As HandleKind
            Friend Index As Integer

            Friend HandleSizes() As Size
            Friend AnchorPoints() As Point
            Friend HandlePoints() As Point
            Friend EdgePoints() As Point
            Friend CornerPoints() As Point

            Friend MidPoints() As Point
            Friend RotatePoints() As Point
            Friend LinePoints() As Point
            Friend OutlinePoints() As Point
            Friend GuidePoints() As Point

            Friend Angles() As Single

            ''' <summary>
            ''' Snapshot of the edit view made at a selection-rectangle press.
            ''' </summary>
            Friend ViewBrush As TextureBrush

            Friend Enum HandleKind
                None
                Left
                Top
                Right
                Bottom
                Center2
                TopLeft
                TopRight
                BottomLeft
                BottomRight
                Rotate
            End Enum
        End Structure

        Friend Structure PointerState
            Friend Location As System.Drawing.Point
            Friend IsInside As Boolean
        End Structure

        Friend Structure Geometry
            Friend Main As EditorState.Geometry.MainRect
            Friend Corner As EditorState.Geometry.CornerRect
            Friend Inner As EditorState.Geometry.InnerRect

            Friend Structure MainRect
                ''' <summary>
                ''' Offset limits for a move, in picture pixels; the minimums are at most 0 and the
                ''' maximums at least 0 when set for a move.
                ''' </summary>
                Friend MinDX As Integer
                Friend MaxDX As Integer
                Friend MinDY As Integer
                Friend MaxDY As Integer
                Friend ShadowRadius As Single
                Friend Spread As Single
                Friend Opacity As Single
                Friend Depth As Single
                Friend Scale As Single
                Friend Alpha As Single
            End Structure

            Friend Structure CornerRect
                Friend Lift As Integer
                Friend Shift As Integer
                Friend Offset As Integer
                Friend Extent As Integer
                Friend Radius As Single
                Friend Intensity As Single
            End Structure

            Friend Structure InnerRect
                Friend StartX As Integer
                Friend StartY As Integer
                Friend EndX As Integer
                Friend EndY As Integer
            End Structure

        End Structure

    End Structure

#End Region

End Class
