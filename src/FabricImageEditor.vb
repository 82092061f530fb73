Option Explicit On
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.IO
Partial Class FabricImageEditor
#Region " 変数 "
    Private ms_State As EditorState ' 現在のコントロールの状態

#Region " 定数 "
    Private Const _bAsTableMode As Boolean = True
    Private Const _iHandleLengthPixel As Integer = 10
    Private Const _iHandleOffsetX As Integer = 10
    Private Const _iHandleOffsetY As Integer = 10
    Private Const _iLimitDestBlockPixelMin As Integer = 50

    Private Const wPANEL_SPACER_THICKNESS As Integer = 3
    Private Const cPANEL_SPACER_GRID_SPACING As Single = 50.0F

    Private Const iFOREGROUND_BRUSH_MAX_ALPHA As Integer = 128
    Private Const iFOREGROUND_BRUSH_MIN_ALPHA As Integer = 64
#End Region

    Private mss_ImageViewMagnificationPerMM As Single = 0.0F  ' 画面表示倍率（サイズ調整するたびに変わる）
    Private mss_GraphMagnificationPerMM As Single = 0.0F      ' 用紙のmmあたりのピクセル数（サイズ調整するたびに変わる）

#Region " [I/F]イベント用デリゲート定義 "
    Friend Delegate Sub ActionEventHandler(ByVal sender As Object)

    Friend Delegate Sub MouseActionHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    Friend Delegate Sub NotifyEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

#End Region

    Private me_KeyPress As Boolean = False
    Private mb_KeyRedraw As Boolean

    Private mo_SnapshotImage As Image = Nothing
    Private mo_SnapshotPreview As Image = Nothing
    Private mo_SnapshotStream As MemoryStream = Nothing
#End Region

    Friend Event ImageAction As ActionEventHandler
    Friend Event ImageMouseAction As MouseActionHandler
    Friend Event ImageDoubleClick As NotifyEventHandler

#Region " Friend Properties "
    Friend ReadOnly Property StartPoint() As Point
        Get
            Return GetDragPoint(False)
        End Get
    End Property

    Friend ReadOnly Property EndPoint() As Point
        Get
            Return GetDragPoint(True)
        End Get
    End Property

    Friend ReadOnly Property HasActiveHandle() As Boolean
        Get
            ' This is true for any handle other than None.
            Return Not (ms_State.ActiveSelection.Handle = EditorState.Selection.HandleKind.None)
        End Get
    End Property

    Friend ReadOnly Property ImageBrush() As TextureBrush
        Get
            Return ms_State.PreviewBrush
        End Get
    End Property

    ' 用紙の解像度（dpi）
    Friend ReadOnly Property PaperScale() As Single
        Get
            ' Without an image the resolution is reported as 0.
            If Not AppState.Document.HasImage Then
                Return 0.0F
            End If
            ' The paper width in mm is converted to inches to give dots per inch. For example,
            ' 2480 px across 210 mm is 210 / 25.4 = 8.27 in, about 300 dpi.
            Dim pixelWidth As Single = AppState.Document.PaperSizePixel.Width
            Dim inchWidth As Single = CSng(PaperSizeHelper.GetPaperSize().Width / 25.4)
            Return pixelWidth / inchWidth
        End Get
    End Property

    Friend ReadOnly Property SnapshotStream() As MemoryStream
        Get
            Return mo_SnapshotStream
        End Get
    End Property
#End Region

#Region " Friend Methods（Sub & Function) "
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        AddHandler Me.PreviewKeyDown, AddressOf FabricImageEditor_PreviewKeyDown
        AddHandler pic1.MouseUp, AddressOf Pic1_MouseUp
        AddHandler pic1.MouseMove, AddressOf Pic1_MouseMove
        AddHandler pic1.MouseDown, AddressOf Pic1_MouseDown
    End Sub

    Friend Sub RebuildBrush()
        ' The old brush is disposed before a new one is built, so only one preview brush is alive
        ' at a time.
        If ms_State.PreviewBrush IsNot Nothing Then
            ms_State.PreviewBrush.Dispose()
            ms_State.PreviewBrush = Nothing
            GC.Collect()
        End If

        With AppState.Document
            If Not .HasImage Then
                ' Without an image no handle may stay active, and the cursor goes back to the
                ' arrow.
                ms_State.ActiveSelection.Handle = EditorState.Selection.HandleKind.None
                Me.pic1.Cursor = Cursors.Arrow
            Else
                Try
                    ms_State.PreviewBrush = New TextureBrush(AppState.Document.CurrentImage, WrapMode.Clamp)
                Catch ex As Exception
                    MsgBox("SourceImage" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                    ' The error is shown and then rethrown, so the caller still fails.
                    ' PreviewBrush stays Nothing in that case.
                    Throw
                End Try
            End If
        End With
    End Sub
#End Region

#Region " Private Methods（Sub) "
    ''' <summary>
    ''' Each field is set to Nothing after release, so a second call does nothing. Errors during
    ''' release are swallowed.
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
    Private Sub FabricImageEditor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' While a key is held, repeated KeyDown events are ignored until KeyUp clears the latch.
        ' The latch is set even when there is no image.
        If me_KeyPress Then Exit Sub
        me_KeyPress = True

        If Not AppState.Document.HasImage Then Exit Sub

        If ms_State.LastMouse IsNot Nothing Then
            Select Case e.KeyCode
                ' Keys.Menu is the Alt key. Replaying the last mouse event lets the drag preview
                ' react to Shift, Ctrl or Alt without the mouse moving.
                Case Keys.ShiftKey, Keys.ControlKey, Keys.Menu
                    ' This flag marks the move as one triggered by a key rather than by the mouse.
                    mb_KeyRedraw = True
                    Me.Pic1_MouseMove(Me.pic1, ms_State.LastMouse)
            End Select
        End If
    End Sub

    Private Sub FabricImageEditor_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        ' The latch is cleared before any check, so the next KeyDown is always processed.
        me_KeyPress = False

        If Not AppState.Document.HasImage Then Exit Sub

        If ms_State.LastMouse IsNot Nothing Then
            Select Case e.KeyCode
                Case Keys.ShiftKey, Keys.ControlKey, Keys.Menu
                    mb_KeyRedraw = True
                    Me.Pic1_MouseMove(Me.pic1, ms_State.LastMouse)
            End Select
        End If
    End Sub
#End Region

    Private Sub FabricImageEditor_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' pic1 has no context menu of its own after load.
        Me.pic1.ContextMenuStrip = Nothing
        Me.BackColor = Color.White
        Me.pic1.BackColor = Me.BackColor
        ' pic1 fills the control, so the scale computed in UpdateScale follows the control's size.
        Me.pic1.Dock = DockStyle.Fill
    End Sub

    Private Sub FabricImageEditor_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
    End Sub

#Region " 画像メニュー "
    Private Sub cmnImage_Opening(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cmnImage.Opening
        Dim enable As Boolean = AppState.Document.HasImage
        BrightnessMenu.Enabled = enable
        ContrastMenu.Enabled = enable
        Me.ToneMenu.Enabled = enable
        ResetItem.Enabled = enable
    End Sub

    Private Sub ImageMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BrightnessUpItem.Click, BrightnessDownItem.Click, ContrastUpItem.Click, ContrastDownItem.Click, ToneSepiaItem.Click, ToneGrayItem.Click, SaturationUpItem.Click, SaturationDownItem.Click, Blur2Item.Click, Blur4Item.Click, Blur8Item.Click
        Dim isCopy As Boolean
        Dim source As Image = Nothing
        isCopy = False
        ' Each adjustment starts from the current preview, so repeated clicks build on each other.
        ' Only Reset goes back to the document image.
        If ms_State.PreviewBrush Is Nothing Then
            source = AppState.Document.CurrentImage
        Else
            ' The image taken from the brush is treated as this method's own copy and is disposed
            ' at the end. The document's CurrentImage is never disposed here.
            source = ms_State.PreviewBrush.Image
            isCopy = True
        End If
        If source Is Nothing Then Exit Sub

        Dim result As Image = Nothing
        ' Items are matched by Name, so every handled menu item needs a distinct designer name.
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
        ' If no adjustment produces an image, the preview brush stays as it was.
        If result Is Nothing Then Exit Sub

        ms_State.PreviewBrush = New TextureBrush(result, WrapMode.Clamp)
        Me.pic1.Refresh()
        ' The result is disposed only after the new brush has been built from it and the box has
        ' repainted.
        result.Dispose()
        result = Nothing
        If isCopy Then
            source.Dispose()
            source = Nothing
        End If
        GC.Collect()
    End Sub

    Private Sub ResetItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetItem.Click
        ' The brush is cleared before the image check, so with no image the preview ends with no
        ' brush.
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
        RaiseEvent ImageDoubleClick(sender, e)
    End Sub

    Private Sub pic1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pic1.Click
    End Sub

#Region " 計算 "
    ''' <summary>
    ''' Left and right are never above zero, and top and bottom never below zero. For example,
    ''' paperWidth 1000, rectLeft 20 and rectRight 900 give left -20 and top 100.
    ''' </summary>
    Private Sub CalculateBounds(ByVal paperWidth As Single, ByVal paperHeight As Single, ByVal rectLeft As Single, ByVal rectTop As Single, ByVal rectRight As Single, ByVal rectBottom As Single)
        If AppState.Document.IsReady Then
            Dim left As Integer = CInt(Math.Min(0.0F, -1.0F * rectLeft))
            Dim right As Integer = CInt(Math.Min(0.0F, -1.0F * rectTop))
            Dim top As Integer = CInt(Math.Max(0.0F, paperWidth - rectRight))
            Dim bottom As Integer = CInt(Math.Max(0.0F, paperHeight - rectBottom))
            ' A rectangle lying wholly beyond one paper edge sets the matching value to zero
            ' instead of a distance.
            If rectLeft > paperWidth Then
                top = 0
            End If
            If rectRight < 0.0F Then
                left = 0
            End If
            If rectTop > paperHeight Then
                bottom = 0
            End If
            If rectBottom < 0.0F Then
                right = 0
            End If
            ms_State.Shape.Main.Left = left
            ms_State.Shape.Main.Right = right
            ms_State.Shape.Main.Top = top
            ms_State.Shape.Main.Bottom = bottom
        Else
            ' When the document is not ready, the values are twice the paper size, with the same
            ' signs as in the ready case.
            ms_State.Shape.Main.Left = CInt(-1.0F * paperWidth * 2.0F)
            ms_State.Shape.Main.Right = CInt(-1.0F * paperHeight * 2.0F)
            ms_State.Shape.Main.Top = CInt(paperWidth * 2.0F)
            ms_State.Shape.Main.Bottom = CInt(paperHeight * 2.0F)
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

    ''' <summary>
    ''' Each of the four corner codes 1, 3, 7 and 9 picks its own distances from the rectangle to
    ''' the area edges. Each value is the diagonal of those distances fitted to the given aspect
    ''' ratio, then scaled by targetDiagonal over the ratio's diagonal.
    ''' </summary>
    Private Sub CalculateShadowRadius(ByVal corner As Integer, ByVal areaWidth As Single, ByVal areaHeight As Single, ByVal ratioWidth As Single, ByVal ratioHeight As Single, ByVal rectLeft As Single, ByVal rectTop As Single, ByVal rectRight As Single, ByVal rectBottom As Single, ByVal targetDiagonal As Single)
        If AppState.Document.IsReady Then
            Dim isOutside As Boolean
            Dim diagonal As Single, dy As Single
            Dim dx As Single = 0.0F
            dy = 0.0F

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
            ' The longer of dx and dy is shrunk so that dx:dy matches ratioWidth:ratioHeight. For
            ' example, dx 300, dy 100 and ratio 4:3 give 3 > 1.33, so dx becomes 133.3 and the
            ' length becomes 166.7.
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
            If isOutside Then
                ' A rectangle crossing the area edge on this corner's side gets twice the area
                ' diagonal, which is larger than any fitted distance inside the area.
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
            ' A distance of zero or less sets both axes to zero before the ratio division, so the
            ' value ends at zero.
            If dy <= 0.0F Then
                dy = 0.0F
                dx = 0.0F
            ElseIf dx / dy > ratioWidth / ratioHeight Then
                dx = ratioWidth / ratioHeight * dy
            Else
                dy = ratioHeight / ratioWidth * dx
            End If
            ' A fitted distance under 50 px on either axis counts as zero.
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

            If rectLeft < 0.0F OrElse rectTop < 0.0F OrElse rectRight > areaWidth OrElse rectBottom > areaHeight Then
                ms_State.Shape.Corner.Radius = CSng(Math.Sqrt(areaWidth ^ 2 + areaHeight ^ 2) * 2)
            Else
                ' dx and dy are twice the distance from the rectangle's centre to the nearer area
                ' edge on each axis.
                dx = Math.Min((rectLeft + rectRight) / 2.0F, areaWidth - (rectLeft + rectRight) / 2.0F) * 2.0F
                dy = Math.Min((rectTop + rectBottom) / 2.0F, areaHeight - (rectTop + rectBottom) / 2.0F) * 2.0F
                If dx / dy > ratioWidth / ratioHeight Then
                    ms_State.Shape.Corner.Radius = CSng(Math.Sqrt((ratioWidth * dy / ratioHeight) ^ 2 + dy ^ 2))
                Else
                    ms_State.Shape.Corner.Radius = CSng(Math.Sqrt(dx ^ 2 + (ratioHeight * dx / ratioWidth) ^ 2))
                End If
            End If

            diagonal = CSng(Math.Sqrt(ratioWidth ^ 2 + ratioHeight ^ 2))
            ' All five values use the same factor. For example, a ratio of 4:3 has diagonal 5, so
            ' a targetDiagonal of 10 doubles each value.
            ms_State.Shape.Main.ShadowRadius = ms_State.Shape.Main.ShadowRadius * (targetDiagonal / diagonal)
            ms_State.Shape.Main.Spread = ms_State.Shape.Main.Spread * (targetDiagonal / diagonal)
            ms_State.Shape.Main.Opacity = ms_State.Shape.Main.Opacity * (targetDiagonal / diagonal)
            ms_State.Shape.Main.Depth = ms_State.Shape.Main.Depth * (targetDiagonal / diagonal)
            ms_State.Shape.Corner.Radius = ms_State.Shape.Corner.Radius * (targetDiagonal / diagonal)
        Else
            ' When the document is not ready, every value is twice the area diagonal.
            ms_State.Shape.Main.ShadowRadius = CSng(Math.Sqrt(areaWidth ^ 2 + areaHeight ^ 2) * 2)
            ms_State.Shape.Main.Spread = ms_State.Shape.Main.ShadowRadius
            ms_State.Shape.Main.Opacity = ms_State.Shape.Main.ShadowRadius
            ms_State.Shape.Main.Depth = ms_State.Shape.Main.ShadowRadius
            ms_State.Shape.Corner.Radius = ms_State.Shape.Main.ShadowRadius
        End If
    End Sub

    Private Sub UpdateGuidePoints(ByVal handleIndex As Integer, ByVal width As Single, ByVal height As Single, ByVal xValues() As Single, ByVal yValues() As Single, ByVal lefts() As Single, ByVal tops() As Single, ByVal rights() As Single, ByVal bottoms() As Single)
        If AppState2.ShowGrid Then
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

        ' The quality settings are applied first. Without an image nothing more is drawn.
        If Not AppState.Document.HasImage Then Exit Sub

        Call Me.UpdateScale()

        ' Ctrlキーが押されたかどうか
        isCtrl = (Control.ModifierKeys And Keys.Control) = Keys.Control

        ' The copy preview is drawn only while the centre handle is pressed, Ctrl is held at paint
        ' time and at least one item exists. Every other state draws the normal edit view.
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

            g.FillRectangle(Me.ms_State.ActiveSelection.HandleBrush, Me.pic1.ClientRectangle)

            Dim e As Pen, s As Pen
            Dim r As Rectangle

            ' ドラッグ中の枠を描く
            ' お互い逆である可能性がある
            Dim x1 As Integer = Me.ms_State.ActiveSelection.Origin.X
            Dim x2 As Integer
            Dim y1 As Integer = Me.ms_State.ActiveSelection.Origin.Y
            x2 = Me.ms_State.Pointer.Location.X
            Dim y2 As Integer = Me.ms_State.Pointer.Location.Y
            ' The drag can go in any direction, so the corners are normalised. For example, origin
            ' (100,80) and pointer (40,120) give the rectangle (40,80,60,40).
            r = New Rectangle(Math.Min(x1, x2), Math.Min(y1, y2), Math.Abs(x1 - x2), Math.Abs(y1 - y2))

            e = New Pen(Brushes.White, 1.0F)
            s = New Pen(Brushes.Black, 1.0F)
            e.DashStyle = Drawing2D.DashStyle.Solid
            s.DashStyle = Drawing2D.DashStyle.Dash

            ' A solid white line under a black dashed line keeps the frame visible on both light
            ' and dark images.
            g.DrawRectangle(e, r)
            g.DrawRectangle(s, r)
            e.Dispose()
            e = Nothing
            s.Dispose()
            s = Nothing
        Catch ex As Exception

        End Try
    End Sub

#Region " キー押し＝ツールチップ表示 "

    Private Sub UpdateToolTip()

        Dim st As String = ""         ' 見出し
        Dim sh As String = ""         ' ヒント

        ' The position, size and dpi header is shown only when the document has no items.
        If AppState.Document.Items.Count = 0 Then
            st = "位置 X=" & AppState.Document.PaperPosPixel.X & "px, Y=" & AppState.Document.PaperPosPixel.Y & "px" & vbNewLine & _
                "サイズ B=" & AppState.Document.PaperSizePixel.Width & "px, H=" & AppState.Document.PaperSizePixel.Height & "px" & vbNewLine & _
                "解像度=" & (GeometryHelper.RoundHalfAway(Me.PaperScale, 0)).ToString & "dpi" & vbNewLine & vbNewLine
        End If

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

            ' With no active handle both texts are emptied, so the header is hidden too.
            Case Else
                st = ""
                sh = ""
        End Select

        If st = "" And sh = "" Then
            ' An empty string removes the tooltip from pic1.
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
            ' With no brush this line throws and the catch exits, so both scales keep their
            ' previous values.
            If Me.ms_State.PreviewBrush.Image Is Nothing Then Exit Sub
        Catch ex As Exception
            Exit Sub
        End Try

        ' The image is fitted inside pic1 less a 100 px margin on each axis, taking the smaller
        ' scale. For example, a 600x400 box and a 1000x500 image give min(0.5, 0.6) = 0.5.
        size2 = (Me.pic1.Width - 100.0F) / AppState.Document.CurrentImage.Width
        size1 = (Me.pic1.Height - 100.0F) / AppState.Document.CurrentImage.Height
        Me.mss_ImageViewMagnificationPerMM = Math.Min(size2, size1)

        ' Pixels per mm of paper, using the smaller of the two axes. For example, 2480 px over 210
        ' mm is about 11.81.
        size2 = AppState.Document.PaperSizePixel.Width / PaperSizeHelper.GetPaperSize().Width
        size1 = AppState.Document.PaperSizePixel.Height / PaperSizeHelper.GetPaperSize().Height
        Me.mss_GraphMagnificationPerMM = Math.Min(size2, size1)
    End Sub

#End Region

#End Region

#Region " 構造 "

    ''' <summary>
    ''' EditorState and its nested types are structures. Members must be changed through ms_State
    ''' itself, because changes made to a copy in a local variable are lost.
    ''' </summary>
    Private Structure EditorState
        Friend Stage As EditorState.DragStage
        Friend ActiveSelection As EditorState.Selection
        Friend Pointer As EditorState.PointerState
        Friend Shape As EditorState.Geometry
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

            Friend HandleBrush As TextureBrush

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
                Friend Left As Integer
                Friend Top As Integer
                Friend Right As Integer
                Friend Bottom As Integer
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
