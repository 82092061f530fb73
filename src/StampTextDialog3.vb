''' <summary>
''' Creates or edits a text stamp in a modal form. On Load it fills the controls from Item in Edit
''' mode, or from StampDefaultFormat.DefaultTextItem() in Add mode, so Mode (and Item in Edit mode)
''' must be set before the form loads. OK writes the controls back into Item, creating it first in
''' Add mode, and closes with DialogResult OK. Most change handlers run the same chain:
''' MeasureTextSize puts the natural pixel size in labels, ShowPlacedSize scales those labels by the
''' percent boxes, and UpdateControlState enables controls. m_SuppressEvents is shared state: code
''' that fills controls raises it so those handlers skip the chain, and the default-format menu
''' writes or resets the My.Settings values.
''' </summary>
Public Class StampTextDialog3

#Region "変数"


    ''' <summary>現在の実行モード（追加／編集）</summary>
    Friend Enum EditMode As Integer
        ''' <summary>
        ''' m_EditMode starts as Add, so a dialog shown without setting Mode creates a new stamp.
        ''' </summary>
        Edit = 0
        Add = 1
    End Enum

    ''' <summary>配置状態</summary>
    Friend Structure PlacementState
        Friend IsPlaced As Boolean
        Friend Origin As Point
    End Structure

    ''' <summary>現在の実行モード（追加／編集）</summary>
    Private m_EditMode As EditMode = EditMode.Add

    Friend _savedPlacement As PlacementState

    ''' <summary>コード上で切り替える際の切替フラグ</summary>
    Private m_SuppressEvents As Boolean = False

    Private m_Counter As Integer = 0

    Friend _isDirty As Boolean = False

    ''' <summary>Edit モードでは編集するスタンプ、Add モードでは OK で作られたスタンプ</summary>
    Friend Item As c_Item

    ''' <summary>フォントサイズ最小値（単位：px）</summary>
    Private Const c_MinFontSize_px As Single = 3

    ''' <summary>フォントサイズ最大値（単位：px）</summary>
    Private Const c_MaxFontSize_px As Single = 600

    ''' <summary>縁取り太さ最小値</summary>
    Private Const c_MinPenWeight As Single = 0

    ''' <summary>縁取り太さ最大値</summary>
    Private Const c_MaxPenWeight As Single = 50


    ''' <summary>
    ''' Load and btnOK.Click are wired with AddHandler here, while every other handler uses a
    ''' Handles clause.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        AddHandler Load, AddressOf StampTextDialog3_Load
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

#End Region

#Region "ユーティリティ"

    ''' <summary>編集状態により表示を変える</summary>
    ''' <param name="EditMode">編集状態</param>
    Friend Property Mode() As EditMode
        Get
            Return m_EditMode
        End Get
        Set(ByVal value As EditMode)
            ' Setting the mode only relabels the caption, the text label and the OK button; the
            ' controls are filled from the chosen source only in Load.
            m_EditMode = value
            ' IIf returns Object, so ToString is needed to join its result to the caption.
            Me.Text = "文字スタンプの" & IIf(value = EditMode.Add, "追加", "編集").ToString
            Label1.Text = IIf(value = EditMode.Add, "追加", "編集").ToString & "文字列"
            btnOK.Text = IIf(value = EditMode.Add, "追加", "更新").ToString
        End Set
    End Property


    ''' <summary>ビジネスロジック上のコントロール</summary>
    Private Sub UpdateControlState()

        ' 塗潰子Alpha値、縁取りPen子Alpha値、を有効にする条件
        btnBrush_Color.Enabled = chkBrush.Checked
        BrushTransparencyLabel.Enabled = chkBrush.Checked
        BrushTransparencyValueLabel.Enabled = chkBrush.Checked
        trbBrushTransparencyPer.Enabled = chkBrush.Checked

        cboPen_Weight.Enabled = chkPen.Checked
        btnPen_Color.Enabled = chkPen.Checked
        PenTransparencyLabel.Enabled = chkPen.Checked
        PenTransparencyValueLabel.Enabled = chkPen.Checked
        trbPenTransparencyPer.Enabled = chkPen.Checked

        '単一行の時，文字揃え　無効
        Dim TextTemp As String = txtText.Text
        ' Repeated CRLF pairs are collapsed so that blank lines don't count as extra lines: "A"
        ' CRLF CRLF becomes "A" CRLF, whose only line feed is its last character.
        Do While TextTemp.IndexOf(vbCrLf & vbCrLf) <> -1
            TextTemp = TextTemp.Replace(vbCrLf & vbCrLf, vbCrLf)
        Loop
        ' Alignment only matters when a line feed sits before the end: "A" CRLF "B" has its LF at
        ' index 2 of length 4, so the other alignments are enabled; text with no LF, or only a
        ' trailing one, falls back to the first option.
        If TextTemp.IndexOf(vbLf) <> -1 AndAlso TextTemp.IndexOf(vbLf) <> TextTemp.Length - 1 Then
            rdoAlignCenter_VAlignMiddle.Enabled = True
        Else
            If rdoAlignLeft_VAlignTop.Checked = False Then rdoAlignLeft_VAlignTop.Checked = True
            rdoAlignCenter_VAlignMiddle.Enabled = False
        End If
        ' The third alignment option is always enabled or disabled together with the middle one.
        rdoAlignRight_VAlignBottom.Enabled = rdoAlignCenter_VAlignMiddle.Enabled

        'サイズリセット ボタンのEnabled条件
        ResetPercentButton.Enabled = (WidthPercentBox.Value <> 100 OrElse HeightPercentBox.Value <> 100)

        ' In vertical text the three radio buttons mean top, middle and bottom, so they get
        ' vertical-alignment icons.
        If chkFont_V.Enabled AndAlso chkFont_V.Checked Then

            rdoAlignLeft_VAlignTop.ImageKey = "valign_top"
            rdoAlignCenter_VAlignMiddle.ImageKey = "valign_middle"
            rdoAlignRight_VAlignBottom.ImageKey = "valign_bottom"

        Else

            rdoAlignLeft_VAlignTop.ImageKey = "align_left"
            rdoAlignCenter_VAlignMiddle.ImageKey = "align_center"
            rdoAlignRight_VAlignBottom.ImageKey = "align_right"

        End If
        ' Mono paints a button's image from ImageIndex only; a key alone throws when painted.
        For Each rdo As RadioButton In {rdoAlignLeft_VAlignTop, rdoAlignCenter_VAlignMiddle, rdoAlignRight_VAlignBottom}
            ' IndexOfKey gives -1 for a key that is not in AlignImageList, which leaves that
            ' button without an image.
            rdo.ImageIndex = AlignImageList.Images.IndexOfKey(rdo.ImageKey)
        Next

        ' The default-format menu button is only usable on the format tab.
        btnKitei.Enabled =
            (
            tabText.SelectedTab Is FormatTab
            )


        'OKボタンの条件制御
        btnOK.Enabled =
            (Not (txtText.Text = "")) AndAlso (chkBrush.Checked Or chkPen.Checked)

    End Sub

#End Region

#Region "ボタン等のイベント"

    ''' <summary>Edit モードは Item を、Add モードは既定の書式を表示する</summary>
    Private Sub StampTextDialog3_Load(sender As Object, e As EventArgs)

        ' The source item is only read here; nothing is written to Item until OK is pressed.
        Dim source As c_Item = If(m_EditMode = EditMode.Edit, Item, StampDefaultFormat.DefaultTextItem())
        ' Filling the controls raises their change events, so the flag holds them off and the four
        ' calls after the fill recalculate once, in order.
        m_SuppressEvents = True
        With source
            ' The radio array order (left/top, center/middle, right/bottom) must match the array
            ' passed to WriteTextFormat in btnOK_Click.
            StampDefaultFormat.ShowTextFormat(source, txtText, useFont_Name, chkFont_V, {rdoAlignLeft_VAlignTop, rdoAlignCenter_VAlignMiddle, rdoAlignRight_VAlignBottom}, chkBrush, btnBrush_Color, trbBrushTransparencyPer, chkPen, btnPen_Color, trbPenTransparencyPer)
            ' "0 px" rounds to a whole number, so 24.6 shows as "25 px".
            cboFont_Size.Text = .TextInfo.Font_Size.ToString("0 px")
            ' "0.##" drops trailing zeros: 1.5 shows "1.5 px" and 2 shows "2 px".
            cboPen_Weight.Text = .PenInfo.Weight.ToString("0.## px")
            If m_EditMode = EditMode.Edit Then
                ' The percent boxes are the placed size relative to the natural size of the text.
                WidthPercentBox.Value = CDec(.SizePixel.Width * 100 / .TextSize().Width)
                ' A stamp placed at 150 x 60 whose text measures 100 x 40 loads as 150 % and 150
                ' %.
                HeightPercentBox.Value = CDec(.SizePixel.Height * 100 / .TextSize().Height)
                ' In Add mode the percent boxes and angle keep the values the form starts with.
                AngleBox.Value = CDec(.Angle)
            End If
        End With
        m_SuppressEvents = False

        ' ShowPlacedSize scales the labels that MeasureTextSize writes, so these two calls must
        ' stay in this order.
        Call SetFontToTextBox()
        Call MeasureTextSize()
        Call ShowPlacedSize()
        Call UpdateControlState()

    End Sub

    ''' <summary>コントロールの内容を Item に書き込む。描画と配置は呼び出し側が行う</summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs)

        ' A new c_Item is a text stamp.
        If m_EditMode = EditMode.Add Then Item = New c_Item
        ' The font, orientation, alignment, brush and pen are written first, because TextSize
        ' below depends on them.
        StampDefaultFormat.WriteTextFormat(Item, txtText, useFont_Name, chkFont_V, {rdoAlignLeft_VAlignTop, rdoAlignCenter_VAlignMiddle, rdoAlignRight_VAlignBottom}, chkBrush, btnBrush_Color, trbBrushTransparencyPer, chkPen, btnPen_Color, trbPenTransparencyPer)
        With Item
            ' Val reads the leading number, so "24 px" gives 24.
            .TextInfo.Font_Size = CSng(Val(cboFont_Size.Text))
            .PenInfo.Weight = CSng(Val(cboPen_Weight.Text))
            ' The natural size is taken after the new font and pen are set. Text measuring 200 x
            ' 80 at 150 % and 50 % is placed at 300 x 40.
            Dim natural As Size = .TextSize()
            ' CInt rounds a Decimal half to even, so 12.5 gives 12.
            .SizePixel = New Size(CInt(natural.Width * WidthPercentBox.Value / 100), CInt(natural.Height * HeightPercentBox.Value / 100))
            .Angle = CSng(AngleBox.Value)
        End With

        ' The caller reads this result and the updated Item; drawing and placement are left to it.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>色選択ダイアログを表示するサブルーチン</summary>
    Private Sub ColorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrush_Color.Click, btnPen_Color.Click

        '色選択ダイアログ定義
        Dim _ColorDialog As New ColorDialog
        With _ColorDialog
            ' Both color buttons share this handler; each one's BackColor is the color it holds,
            ' and the dialog starts from it.
            .Color = DirectCast(sender, Button).BackColor
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                DirectCast(sender, Button).BackColor = .Color
            End If
        End With
        _ColorDialog.Dispose()
        _ColorDialog = Nothing
        GC.Collect()
    End Sub


    ''' <summary>
    ''' The pen weight changes the measuring margin, so the natural and placed sizes are
    ''' recalculated.
    ''' </summary>
    Private Sub cboPen_Weight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPen_Weight.TextChanged

        ' Changes made by code set m_SuppressEvents so these recalculations are skipped.
        If m_SuppressEvents Then Exit Sub

        Call MeasureTextSize()
        Call ShowPlacedSize()

        Call UpdateControlState()


    End Sub

    ''' <summary>
    ''' Turning the pen on or off adds or removes twice the weight from the margin.
    ''' </summary>
    Private Sub chkPen_CheckedChanged(sender As Object, e As EventArgs) Handles chkPen.CheckedChanged

        If m_SuppressEvents Then Exit Sub

        Call MeasureTextSize()
        Call ShowPlacedSize()

        Call UpdateControlState()

    End Sub

    ''' <summary>
    ''' Measuring runs only while the size tab is shown; on other tabs the Validated handler and the
    ''' tab switch bring the sizes up to date.
    ''' </summary>
    Private Sub txtText_TextChanged(sender As Object, e As EventArgs) Handles txtText.TextChanged

        If m_SuppressEvents Then Exit Sub

        If tabText.SelectedTab Is SizeTab Then
            Call MeasureTextSize()
            Call ShowPlacedSize()
        End If

        Call UpdateControlState()

    End Sub

    ''' <summary>
    ''' Leaving the text box remeasures, covering edits made while the size tab was hidden.
    ''' </summary>
    Private Sub txtText_Validated(sender As Object, e As EventArgs) Handles txtText.Validated

        If m_SuppressEvents Then Exit Sub

        Call MeasureTextSize()
        Call ShowPlacedSize()

    End Sub

    ''' <summary>
    ''' The brush does not change the measured size, so only the control state is refreshed.
    ''' </summary>
    Private Sub chkBrush_CheckedChanged(sender As Object, e As EventArgs) Handles chkBrush.CheckedChanged

        If m_SuppressEvents Then Exit Sub

        Call UpdateControlState()

    End Sub

    Private Sub cboFont_Size_Validated(sender As Object, e As EventArgs) Handles cboFont_Size.Validated

        If m_SuppressEvents Then Exit Sub

        Dim SuppressEvents_Current As Boolean
        'ﾌｫｰﾑ情報を更新
        SuppressEvents_Current = m_SuppressEvents
        m_SuppressEvents = True
        ' Val stops at the first character that is not numeric, so "24 px" stays "24 px"; the size
        ' is held between c_MinFontSize_px and c_MaxFontSize_px, so "abc" becomes "3 px".
        cboFont_Size.Text = Math.Max(c_MinFontSize_px, Math.Min(c_MaxFontSize_px, Val(cboFont_Size.Text))).ToString("0 px")
        ' The early exit above means the saved value is False here, so the flag is cleared again.
        ' While it was raised, the TextChanged from the rewrite skipped Font_Changed.
        m_SuppressEvents = SuppressEvents_Current

    End Sub

    Private Sub cboPen_Weight_Validated(sender As Object, e As EventArgs) Handles cboPen_Weight.Validated

        If m_SuppressEvents Then Exit Sub

        Dim SuppressEvents_Current As Boolean


        SuppressEvents_Current = m_SuppressEvents
        m_SuppressEvents = True

        ' This is the smallest allowed weight and the rounding step. PenWeightDivision 1 gives 1,
        ' and PenWeightDivision 10 gives 0.1.
        Dim PenUnit As Single = CSng(1 / AppState.PenWeightDivision)

        'stpImage用にテキストボックスの値を補正を行う
        Dim Num As Single = CSng(Math.Max(PenUnit, GeometryHelper.RoundToStep(Val(cboPen_Weight.Text), PenUnit)))

        ' Num is at least PenUnit, so 0 or "abc" becomes one unit. With a division of 1 a whole
        ' number is shown; otherwise the last digit of the two- and one-decimal forms is tested to
        ' drop trailing zeros: 0.25 shows "0.25 px" and 2 shows "2 px".
        If AppState.PenWeightDivision = 1 Then
            '単位がpxの場合
            cboPen_Weight.Text = Num.ToString("0 px")
        ElseIf Val(Num.ToString("0.00").Substring(Num.ToString("0.00").Length - 1, 1)) <> 0 Then
            '単位がmmの場合
            cboPen_Weight.Text = Num.ToString("0.00 px")
        ElseIf Val(Num.ToString("0.0").Substring(Num.ToString("0.0").Length - 1, 1)) <> 0 Then
            ' For 1.3, "1.30" ends in 0 but "1.3" ends in 3, so it shows "1.3 px".
            cboPen_Weight.Text = Num.ToString("0.0 px")
        Else
            cboPen_Weight.Text = Num.ToString("0 px")
        End If

        'ﾌｫｰﾑ情報を更新
        m_SuppressEvents = SuppressEvents_Current

    End Sub

    ''' <summary>
    ''' The font name and size both change the measurement; the text box font is updated last.
    ''' </summary>
    Private Sub Font_Changed(sender As Object, e As EventArgs) Handles cboFont_Size.TextChanged, useFont_Name.SelectionChanged

        If m_SuppressEvents Then Exit Sub

        Call MeasureTextSize()
        Call ShowPlacedSize()
        Call SetFontToTextBox()

    End Sub

    ''' <summary>入力欄に指定フォントを表示する</summary>
    Private Sub SetFontToTextBox()

        ' The text box font is held between 10 and 72 px so the entry stays readable; a 5 px stamp
        ' is shown at 10 px.
        txtText.Font = New System.Drawing.Font(useFont_Name.Text,
                                                          Math.Max(10.0F, Math.Min(72.0F, CType(Val(cboFont_Size.Text), Single))),
                                                          System.Drawing.FontStyle.Regular,
                                                          System.Drawing.GraphicsUnit.Pixel)

        Dim _FontSize As Double = Val(cboFont_Size.Text)
        ' The tip thresholds match that clamp, telling the user when the text box shows a
        ' different size from the one entered.
        If _FontSize < 10 Then
            lblFontSizeTips.Text = "※ 指定したフォントサイズより大きめに表示しています"
            lblFontSizeTips.Visible = True
        ElseIf _FontSize > 72 Then
            lblFontSizeTips.Text = "※ 指定したフォントサイズより小さ目に表示しています"
            lblFontSizeTips.Visible = True
        Else
            lblFontSizeTips.Visible = False
            lblFontSizeTips.Text = ""
        End If

    End Sub

    Private Sub chkFont_V_CheckedChanged(sender As Object, e As EventArgs) Handles chkFont_V.CheckedChanged

        If m_SuppressEvents Then Exit Sub

        '縦横比率を入れ替える
        Dim _WidthPer As Decimal = WidthPercentBox.Value
        ' The percentages are swapped because vertical text exchanges the measured width and
        ' height. Each assignment raises ValueChanged against the old measurement, so the
        ' remeasure below must follow.
        WidthPercentBox.Value = HeightPercentBox.Value
        HeightPercentBox.Value = _WidthPer

        Call MeasureTextSize()
        Call ShowPlacedSize()

        Call UpdateControlState()

    End Sub

    Private Sub btnKitei_Click(sender As Object, e As EventArgs) Handles btnKitei.Click


        ' The menu is anchored 10 px below the button's top-left corner on screen and opens upward
        ' to the right from there.
        Dim mLoc As Point = New Drawing.Point(btnKitei.PointToScreen(New Point(0, 0)).X,
                                       btnKitei.PointToScreen(New Point(0, 0)).Y + 10)


        '必要に応じて表示位置を微調整

        DefaultFormatMenu.Show(mLoc, ToolStripDropDownDirection.AboveRight)


    End Sub

    Private Sub ResetDefaultItem_Click(sender As Object, e As EventArgs) Handles ResetDefaultItem.Click

        ' Only Cancel stops here; any other answer goes on to overwrite the stored defaults.
        If MessageBox.Show("保存済みの既定の書式をリセットします。" & vbCrLf & "続けてよろしいですか？",
                My.Application.Info.Title,
                MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub


        '設定の書込み===============================================================

        '既定のフォント
        My.Settings.DefFormat_Stamp_Font_Name = ""
        'フォントサイズ[px]
        My.Settings.DefFormat_Stamp_Font_Size = 72
        '縦書き
        My.Settings.DefFormat_Stamp_Font_V = False
        '横方向文字揃え
        My.Settings.DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Left
        '縦方向文字揃え
        My.Settings.DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Top
        '塗潰しするか？
        My.Settings.DefFormat_Stamp_Brush_Checked = True
        '塗潰し色　色成分On
        My.Settings.DefFormat_Stamp_Brush_Color = Color.Black.ToArgb
        '塗潰し色　A成分
        My.Settings.DefFormat_Stamp_Brush_Alpha = 255
        '縁取りするか？
        My.Settings.DefFormat_Stamp_Pen_Checked = False
        '縁取り太さ[px]
        My.Settings.DefFormat_Stamp_Pen_Weight = 1
        '縁取り色　色成分On
        My.Settings.DefFormat_Stamp_Pen_Color = Color.Black.ToArgb
        '縁取り色　A成分
        My.Settings.DefFormat_Stamp_Pen_Alpha = 255


        '設定の表示================================================================

        Dim _CreatingDefFormat2 As String

        ' The summary lists fixed text mirroring the values just stored, with the font taken from
        ' useFont_Name.DefaultFontName.
        _CreatingDefFormat2 = ""

        ' フォント情報
        _CreatingDefFormat2 += vbCrLf & "フォント=" & useFont_Name.DefaultFontName & "(" & My.Settings.DefFormat_Stamp_Font_Size.ToString & "px)"
        ' 文字揃え情報
        _CreatingDefFormat2 += vbCrLf & "横書き(左揃え)"
        ' 塗潰し
        _CreatingDefFormat2 += vbCrLf & "塗潰し 色=RGB(0,0,0)"
        ' 縁取り
        _CreatingDefFormat2 += vbCrLf & "縁取り なし"


        ' The controls in this dialog are not changed by the reset.
        MessageBox.Show("保存済みの既定の書式を以下の通りリセットしました。" & vbCrLf &
                        "リセット内容は、次回以降に本ダイアログを開いた際に反映されます。" & vbCrLf &
                        _CreatingDefFormat2,
                        My.Application.Info.Title,
                        MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub SaveDefaultItem_Click(sender As Object, e As EventArgs) Handles SaveDefaultItem.Click

        If MessageBox.Show("現在の書式を、文字スタンプを新規作成する際の既定の書式に設定します。" & vbCrLf &
                "続けてよろしいですか？",
                My.Application.Info.Title,
                MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        '既定のフォント
        My.Settings.DefFormat_Stamp_Font_Name = useFont_Name.Text

        'フォントサイズ[px]
        My.Settings.DefFormat_Stamp_Font_Size = Val(cboFont_Size.Text)

        '縦書き
        My.Settings.DefFormat_Stamp_Font_V = chkFont_V.Checked

        '横方向または縦方向 文字揃え
        If chkFont_V.Checked = True Then
            '縦書き↓↓↓↓↓↓↓
            My.Settings.DefFormat_Stamp_Align = 2
            '縦方向文字揃え
            Select Case True
                ' Select Case True takes the first checked radio button; if none is checked, the
                ' stored VAlign keeps its previous value.
                Case rdoAlignLeft_VAlignTop.Checked : My.Settings.DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Top
                Case rdoAlignCenter_VAlignMiddle.Checked : My.Settings.DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Middle
                Case rdoAlignRight_VAlignBottom.Checked : My.Settings.DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Bottom
            End Select
        Else
            '横書き↓↓↓↓↓↓↓
            My.Settings.DefFormat_Stamp_VAlign = 0
            '横方向文字揃え
            Select Case True
                ' The horizontal branch stores VAlign as 0 and picks Align the same way.
                Case rdoAlignLeft_VAlignTop.Checked : My.Settings.DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Left
                Case rdoAlignCenter_VAlignMiddle.Checked : My.Settings.DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Center
                Case rdoAlignRight_VAlignBottom.Checked : My.Settings.DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Right
            End Select
        End If


        '塗潰しするか？
        My.Settings.DefFormat_Stamp_Brush_Checked = chkBrush.Checked
        ' Color and alpha are stored only when the brush is on; otherwise the earlier stored
        ' values remain. A trackbar value of 55 stores alpha 200.
        If chkBrush.Checked Then
            '塗潰し色　色成分On
            My.Settings.DefFormat_Stamp_Brush_Color = btnBrush_Color.BackColor.ToArgb
            '塗潰し色　A成分
            My.Settings.DefFormat_Stamp_Brush_Alpha = 255 - trbBrushTransparencyPer.Value
        End If

        '縁取りするか？
        My.Settings.DefFormat_Stamp_Pen_Checked = chkPen.Checked
        ' The pen weight, color and alpha are stored only when the pen is on, with alpha worked
        ' out the same way as for the brush.
        If chkPen.Checked Then
            '縁取り太さ[px]
            My.Settings.DefFormat_Stamp_Pen_Weight = Val(cboPen_Weight.Text)
            '縁取り色　色成分On
            My.Settings.DefFormat_Stamp_Pen_Color = btnPen_Color.BackColor.ToArgb
            '縁取り色　A成分
            My.Settings.DefFormat_Stamp_Pen_Alpha = 255 - trbPenTransparencyPer.Value
        End If


        Dim _CreatingDefFormat As String

        ' The summary is built from the controls, not from the stored settings; alpha appears only
        ' when AppState.AlphaFromTransparency is set.
        _CreatingDefFormat = ""

        ' フォント情報
        _CreatingDefFormat += vbCrLf & "フォント=" & useFont_Name.Text & "(" & cboFont_Size.Text & "px)"
        ' 文字揃え情報
        _CreatingDefFormat += vbCrLf & IIf((chkFont_V.Checked = True),
                                            "縦書き(" & (IIf((rdoAlignLeft_VAlignTop.Checked = True),
                                                         "上",
                                                         IIf((rdoAlignCenter_VAlignMiddle.Checked = True), "中央", "下"))).ToString & "揃え)",
                                            "横書き(" & (IIf((rdoAlignLeft_VAlignTop.Checked = True),
                                                         "左",
                                                         IIf((rdoAlignCenter_VAlignMiddle.Checked = True), "中央", "右"))).ToString & "揃え)").ToString
        ' 塗潰し
        _CreatingDefFormat += vbCrLf & "塗潰し" & IIf(chkBrush.Checked, " 色=RGB(" & btnBrush_Color.BackColor.R.ToString & "," & btnBrush_Color.BackColor.G.ToString & "," & btnBrush_Color.BackColor.B.ToString & IIf(AppState.AlphaFromTransparency, ",Alpha=" & (255 - trbBrushTransparencyPer.Value).ToString, "").ToString & ")", "なし").ToString
        ' 縁取り
        _CreatingDefFormat += vbCrLf & "縁取り" & IIf(chkPen.Checked, " 色=RGB(" & btnPen_Color.BackColor.R.ToString & "," & btnPen_Color.BackColor.G.ToString & "," & btnPen_Color.BackColor.B.ToString & IIf(AppState.AlphaFromTransparency, ",Alpha=" & (255 - trbPenTransparencyPer.Value).ToString, "").ToString & ")、太さ=" & cboPen_Weight.Text, "なし").ToString


        ' The settings are already written by this point; the message only reports them.
        MessageBox.Show("以下の内容を既定の書式として設定しました。" & vbCrLf & _CreatingDefFormat,
                        My.Application.Info.Title,
                        MessageBoxButtons.OK, MessageBoxIcon.Question)

    End Sub

    ''' <summary>Zoomに100％ボタンクリック</summary>
    Private Sub ResetPercentButton_Click(sender As Object, e As EventArgs) Handles ResetPercentButton.Click

        ' Each assignment raises ValueChanged, which updates the placed size and the reset
        ' button.
        WidthPercentBox.Value = 100
        ' A box that already holds 100 raises no ValueChanged.
        HeightPercentBox.Value = 100

    End Sub

#End Region

#Region "プレビュー関連ユーティリティ"

    ''' <summary>文字列のバウンディングサイズを計測する関数</summary>
    Private Sub MeasureTextSize()
        ' Empty text shows 0 px, which ShowPlacedSize then scales to 0 px.
        If txtText.Text = "" Then
            WidthValueLabel.Text = "0 px"
            HeightValueLabel.Text = "0 px"
            Exit Sub
        End If

        Dim _FontInPic As Font
        Dim _SizeInPic As Size
        _SizeInPic = New Size
        ' The font is at least c_MinFontSize_px, so a size text that Val reads as 0 still builds a
        ' font.
        _FontInPic = New System.Drawing.Font(useFont_Name.Text, _
                                             Math.Max(c_MinFontSize_px, CType(Val(cboFont_Size.Text), Single)), _
                                             System.Drawing.FontStyle.Regular, _
                                             System.Drawing.GraphicsUnit.Pixel)

        Dim _StringFormat As New Drawing.StringFormat()
        Dim margin As Integer
        Dim _SizeF As Drawing.SizeF

        ' The 1 x 1 bitmap only supplies a Graphics object for MeasureString.
        Dim _Image As New Drawing.Bitmap(1, 1)
        Dim _Graphics As Drawing.Graphics = Drawing.Graphics.FromImage(_Image)
        If chkFont_V.Checked = True Then
            ' The vertical flags make MeasureString return the size of the text laid out in
            ' vertical columns.
            _StringFormat.FormatFlags = Drawing.StringFormatFlags.DirectionVertical Or Drawing.StringFormatFlags.DirectionRightToLeft
        End If
        _SizeF = _Graphics.MeasureString(txtText.Text, _FontInPic, 0, _StringFormat)
        _Graphics.Dispose()
        _Graphics = Nothing
        _Image.Dispose()
        _Image = Nothing

        _FontInPic.Dispose()
        _FontInPic = Nothing
        _StringFormat.Dispose()
        _StringFormat = Nothing

        ' The margin is 10 px plus twice the pen weight when the pen is on. With weight 3, a 30.4
        ' x 20.2 measurement becomes 46 x 36.
        margin = 10 + CInt(IIf(chkPen.Checked = True, Val(cboPen_Weight.Text) * 2, 0))

        _SizeInPic = New Size(CInt(_SizeF.Width + margin), CInt(_SizeF.Height + margin))

        WidthValueLabel.Text = _SizeInPic.Width.ToString("0 px")
        HeightValueLabel.Text = _SizeInPic.Height.ToString("0 px")

    End Sub


    ''' <summary>文字列のバウンディングサイズより計算値を設定する関数</summary>
    Private Sub ShowPlacedSize()
        Try

            ' Val reads the leading number of the label, so "46 px" at 150 % gives 69 and shows
            ' "69 px". This must run after MeasureTextSize, or it scales the previous
            ' measurement.
            WidthSizeLabel.Text = (Val(WidthValueLabel.Text) * Convert.ToDouble(WidthPercentBox.Value) / 100).ToString("0 px")
            HeightSizeLabel.Text = (Val(HeightValueLabel.Text) * Convert.ToDouble(HeightPercentBox.Value) / 100).ToString("0 px")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A percent change only rescales the existing measurement; nothing is remeasured.
    ''' </summary>
    Private Sub WidthPercentBox_ValueChanged(sender As Object, e As EventArgs) Handles WidthPercentBox.ValueChanged

        Call ShowPlacedSize()
        Call UpdateControlState()

    End Sub

    Private Sub HeightPercentBox_ValueChanged(sender As Object, e As EventArgs) Handles HeightPercentBox.ValueChanged

        Call ShowPlacedSize()
        Call UpdateControlState()

    End Sub

    ''' <summary>
    ''' Entering the size tab brings the measurement up to date after text edits made on other tabs.
    ''' </summary>
    Private Sub tabText_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabText.SelectedIndexChanged

        If (Me.tabText.SelectedTab Is Me.SizeTab) Then
            Call MeasureTextSize()
            Call ShowPlacedSize()
        End If

        Call UpdateControlState()

    End Sub

#End Region

    ''' <summary>
    ''' The label shows the trackbar value followed by a percent sign.
    ''' </summary>
    Private Sub trbBrushTransparencyPer_ValueChanged(sender As Object, e As EventArgs) Handles trbBrushTransparencyPer.ValueChanged

        BrushTransparencyValueLabel.Text = "(" & trbBrushTransparencyPer.Value.ToString & "%)"

    End Sub

    Private Sub trbPenTransparencyPer_ValueChanged(sender As Object, e As EventArgs) Handles trbPenTransparencyPer.ValueChanged

        PenTransparencyValueLabel.Text = "(" & trbPenTransparencyPer.Value.ToString & "%)"

    End Sub
End Class
