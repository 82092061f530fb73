' Edits the text, font and fill/outline format of one text stamp and writes them into Item when OK
' is clicked. Mode picks between adding, where OK creates a new c_Item and sizes it from the
' measured text, and editing, where the caller's Item is overwritten and its placed size kept
' unless the size reset was confirmed; in edit mode Item must be set before OK. Control changes
' feed UpdateControlState and the preview font, while the Validated handlers normalise the size
' and weight text and raise bSuppressEvents so their own rewrites don't re-enter those handlers. A
' pop-up menu saves the current format to My.Settings, or resets the settings, as the default for
' new stamps.
Partial Public Class StampTextDialog

    '■構造体-----------------------------------------------------------------------------------------------------------------------
    Friend Structure PlacementState
        Friend Reslt As Boolean
        Friend JudgePoint As System.Drawing.Point
    End Structure

    '外部公開用
    Friend Enum FormMode As Integer
        ''' <summary>
        ''' Only stmp is ever tested: any other value, txtb included, gives the edit captions and
        ''' keeps the existing Item on OK.
        ''' </summary>
        txtb = 0
        stmp = 1
    End Enum

    '■モジュール変数--------------------------------------------------------------------------------------------------------------
    Private _WndMode As FormMode = FormMode.stmp
    Friend _savedPlacement As PlacementState
    ''' <summary>
    ''' While True, every change handler below returns at once; the Validated handlers set it only
    ''' around their own rewrite of the combo text.
    ''' </summary>
    Private bSuppressEvents As Boolean = False
    Private MyClickCount As Integer = 0
    Friend _isDirty As Boolean = False
    ''' <summary>
    ''' Set once the size reset is confirmed and never cleared here; btnOK_Click reads it to decide
    ''' whether an edited stamp is re-measured.
    ''' </summary>
    Private bBtnSizeResetClick As Boolean = False
    Private bBtnKiteiClick As Boolean = False
    ''' <summary>
    ''' 編集するスタンプ。追加（stmp）では OK で作られたスタンプ
    ''' </summary>
    Friend Item As c_Item

    ''' <summary>
    ''' Range that cboFont_Size_Validated clamps to, so a typed 1000 becomes "600 px" and 0 becomes
    ''' "3 px".
    ''' </summary>
    Private Const FontSizeMinimum As Single = 3
    Private Const FontSizeMaximum As Single = 600
    Private Const PenWeightMinimum As Single = 0
    Private Const PenWeightMaximum As Single = 50

    ''' <summary>
    ''' btnOK_Click has no Handles clause, so this is its only subscription; adding a Handles clause
    ''' as well would run it twice per click.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

    Friend Property Mode As FormMode
        Get
            Return _WndMode
        End Get

        Set(value As FormMode)
            _WndMode = value
            Me.Text = "文字スタンプの" & CStr(IIf(value = FormMode.stmp, "追加", "編集"))
            Label1.Text = CStr(IIf(value = FormMode.stmp, "追加", "編集")) & "文字列"
            btnOK.Text = CStr(IIf(value = FormMode.stmp, "追加", "更新"))
        End Set
    End Property

    '■コントロールイベント--------------------------------------------------------------------------------------------------------

    ''' <summary>
    ''' コントロールの内容を Item に書き込む。描画と配置は呼び出し側が行う
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs)
        ' A new c_Item is a text stamp at angle 0.
        If _WndMode = FormMode.stmp Then Item = New c_Item
        ' The alignment radios go in the fixed order left/top, centre/middle, right/bottom. Font
        ' size and pen weight are not passed and are parsed from the combo text below.
        StampDefaultFormat.WriteTextFormat(Item, txtText, useFont_Name, chkFont_V, {rdoAlignLeft_VAlignTop, rdoAlignCenter_VAlignMiddle, rdoAlignRight_VAlignBottom}, chkBrush, btnBrush_Color, trbBrushTransparencyPer, chkPen, btnPen_Color, trbPenTransparencyPer)
        With Item
            ' Val reads only the leading number, so the " px" added by the Validated handlers is
            ' ignored: "72 px" gives 72.
            .TextInfo.Font_Size = CSng(Val(cboFont_Size.Text))
            .PenInfo.Weight = CSng(Val(cboPen_Weight.Text))
            ' An edited stamp keeps its placed size unless 配置サイズリセット was clicked.
            If _WndMode = FormMode.stmp OrElse bBtnSizeResetClick Then .SizePixel = GetTextBoundingSize()
        End With
        ' Setting DialogResult before Close lets a ShowDialog caller see OK and then read Item.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' 塗潰し・縁取りの有効状態、文字揃えの絵、OK ボタンの有効状態を更新する
    ''' </summary>
    Private Sub UpdateControlState()
        btnBrush_Color.Enabled = chkBrush.Checked
        trbBrushTransparencyPer.Enabled = chkBrush.Checked
        cboPen_Weight.Enabled = chkPen.Checked
        btnPen_Color.Enabled = chkPen.Checked
        trbPenTransparencyPer.Enabled = chkPen.Checked
        ' The same three radios mean left/centre/right for horizontal text and top/middle/bottom
        ' for vertical text, so only their pictures change with chkFont_V.
        rdoAlignLeft_VAlignTop.ImageKey = If(chkFont_V.Checked, "valign_top", "align_left")
        rdoAlignCenter_VAlignMiddle.ImageKey = If(chkFont_V.Checked, "valign_middle", "align_center")
        rdoAlignRight_VAlignBottom.ImageKey = If(chkFont_V.Checked, "valign_bottom", "align_right")
        ' OK needs text and a fill or an outline, otherwise nothing would be drawn.
        btnOK.Enabled = txtText.Text <> "" AndAlso (chkBrush.Checked OrElse chkPen.Checked)
    End Sub

    ''' <summary>
    ''' Shared by both colour buttons. The button's BackColor is both the dialog's starting colour
    ''' and where the choice is stored, and the rest of the class reads colours from it. Cancel
    ''' leaves it unchanged.
    ''' </summary>
    Private Sub ColorButton_Click(sender As Object, e As EventArgs) Handles btnBrush_Color.Click, btnPen_Color.Click
        Dim MyColorDialog As System.Windows.Forms.ColorDialog = New System.Windows.Forms.ColorDialog()
        With MyColorDialog
            .Color = DirectCast(sender, Button).BackColor()
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                'ボタンの背景色を変更
                DirectCast(sender, Button).BackColor = .Color
            End If
        End With

        MyColorDialog.Dispose()
        MyColorDialog = Nothing
        GC.Collect()    'メモリ空間占有が大きいので気休めに開放
    End Sub

    Private Sub cboPen_Weight_TextChanged(sender As Object, e As EventArgs) Handles cboPen_Weight.TextChanged
        If bSuppressEvents Then Exit Sub
        'コントロール状態を更新（ペン太さ）
        UpdateControlState()
    End Sub

    Private Sub chkBrush_CheckedChanged(sender As Object, e As EventArgs) Handles chkBrush.CheckedChanged
        If bSuppressEvents Then Exit Sub
        'コントロール状態を更新（塗り色）
        UpdateControlState()
    End Sub

    Private Sub chkPen_CheckedChanged(sender As Object, e As EventArgs) Handles chkPen.CheckedChanged
        If bSuppressEvents Then Exit Sub
        'コントロール状態を更新（ペン色）
        UpdateControlState()
    End Sub

    Private Sub txtText_TextChanged(sender As Object, e As EventArgs) Handles txtText.TextChanged
        If bSuppressEvents Then Exit Sub
        'コントロール状態を更新（文字列）
        UpdateControlState()
    End Sub

    Private Sub chkFont_V_CheckedChanged(sender As Object, e As EventArgs) Handles chkFont_V.CheckedChanged
        If bSuppressEvents Then Exit Sub
        'コントロール状態を更新（縦書き）
        UpdateControlState()
    End Sub

    Private Sub cboFont_Size_Validated(sender As Object, e As EventArgs) Handles cboFont_Size.Validated
        If bSuppressEvents Then Exit Sub

        ' The flag stops Font_Changed from rebuilding the preview when the text is
        ' rewritten below.
        bSuppressEvents = True
        ' The size is held between FontSizeMinimum and FontSizeMaximum, so text with no number
        ' becomes "3 px"; the " px" suffix is harmless because later reads go through Val.
        cboFont_Size.Text = Math.Max(FontSizeMinimum, Math.Min(FontSizeMaximum, Val(cboFont_Size.Text))).ToString("0 px")
        ' Font_Changed was skipped during the rewrite, so the preview keeps the font built from
        ' the text before clamping. Example: "12.6" becomes "13 px" through the "0 px" format.
        bSuppressEvents = False
    End Sub

    Private Sub cboPen_Weight_Validated(sender As Object, e As EventArgs) Handles cboPen_Weight.Validated
        If bSuppressEvents Then Exit Sub

        bSuppressEvents = True

        ' The step is one device pixel in px units, so with PenWeightDivision 4 the step is 0.25
        ' and the weight never goes below 0.25.
        Dim penUnit As Single = CSng(1 / AppState.PenWeightDivision)
        Dim penWeight As Single = CSng(Math.Max(penUnit, GeometryHelper.RoundToStep(Val(Me.cboPen_Weight.Text), penUnit)))

        ' Shows the fewest decimals that keep the value, by testing the last digit of the
        ' two-place and one-place forms. 1.25 gives "1.25 px". 1.5 gives "1.50", whose last digit
        ' is 0, then "1.5", whose last digit is not, so "1.5 px". 2 gives "2 px". Division 1
        ' always gives whole pixels. Only the final character is tested, so the culture's decimal
        ' separator doesn't matter.
        If AppState.PenWeightDivision = 1 Then
            cboPen_Weight.Text = penWeight.ToString("0 px")
        ElseIf Val(penWeight.ToString("0.00").Substring(penWeight.ToString("0.00").Length - 1, 1)) <> 0 Then
            cboPen_Weight.Text = penWeight.ToString("0.00 px")
        ElseIf Val(penWeight.ToString("0.0").Substring(penWeight.ToString("0.0").Length - 1, 1)) <> 0 Then
            cboPen_Weight.Text = penWeight.ToString("0.0 px")
        Else
            cboPen_Weight.Text = penWeight.ToString("0 px")
        End If
        bSuppressEvents = False
    End Sub

    ''' <summary>
    ''' フォント指定の変更
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Font_Changed(sender As Object, e As EventArgs) Handles cboFont_Size.TextChanged, useFont_Name.SelectionChanged
        ' Runs for both a size change and a font name change. The size may be unvalidated typing
        ' at this point, which ApplyPreviewFont tolerates because it clamps.
        If bSuppressEvents Then Exit Sub
        'フォントを反映
        ApplyPreviewFont()
        'コントロール状態を更新（フォント）
        UpdateControlState()
    End Sub

    ''' <summary>
    ''' 指定されたフォントをテキストボックスに反映
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ApplyPreviewFont()
        'フォントを変更
        txtText.Font = New System.Drawing.Font(useFont_Name.Text _
                                         , Math.Max(10.0F, Math.Min(72.0F, CSng(Val(Me.cboFont_Size.Text)))) _
                                         , System.Drawing.FontStyle.Regular _
                                         , System.Drawing.GraphicsUnit.Pixel)
        ' The preview size is clamped to 10–72 px whatever the real size is, so the tip label
        ' tells the user when the text box shows it larger or smaller. Example: 600 previews at 72
        ' with the "smaller" tip.
        Dim family As FontFamily
        If Val(Me.cboFont_Size.Text) < 10 Then
            lblFontSizeTips.Text = "※ 指定したフォントサイズより大きめに表示しています"
            lblFontSizeTips.Visible = True
        ElseIf Val(Me.cboFont_Size.Text) > 72 Then
            lblFontSizeTips.Text = "※ 指定したフォントサイズより小さ目に表示しています"
            lblFontSizeTips.Visible = True
        Else
            lblFontSizeTips.Visible = False
            lblFontSizeTips.Text = ""
        End If

        'フォントファミリーの存在を確認
        Try
            ' System.Drawing.Font falls back to another family for an unknown name instead of
            ' throwing, so this FontFamily constructor, which does throw, is what detects a bad
            ' name. The preview font has already been assigned by then.
            family = New FontFamily(useFont_Name.Text)
            family.Dispose()
            family = Nothing
        Catch ex As Exception
            MsgBox("err:This FontFamily is Nothing.", MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try

    End Sub

    ''' <summary>
    ''' 既定の書式として記憶
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnKitei_Click(sender As Object, e As EventArgs) Handles btnKitei.Click
        'ボタン左上付近にサブメニュー表示
        Dim sp As Point = New Point(Me.btnKitei.PointToScreen(New Point(0, 0)).X, Me.btnKitei.PointToScreen(New Point(0, 0)).Y + 10)
        ' The menu opens from 10 px below the button's top-left corner and grows upward and to the
        ' right.
        Me.DefaultFormatMenu.Show(sp, ToolStripDropDownDirection.AboveRight)
    End Sub

    Private Sub ResetDefaultMenuItem_Click(sender As Object, e As EventArgs) Handles ResetDefaultMenuItem.Click
        If MessageBox.Show("保存済みの既定の書式をリセットします。" & vbCrLf & "続けてよろしいですか？", My.Application.Info.Title, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then
            Exit Sub
        End If

        ' Only My.Settings changes; the controls in this open dialog keep their values, as the
        ' message below tells the user.
        My.Settings.DefFormat_Stamp_Font_Name = ""                     'フォント名
        My.Settings.DefFormat_Stamp_Font_Size = 72                     'フォントサイズ
        My.Settings.DefFormat_Stamp_Font_V = False                     '文字を縦書き
        My.Settings.DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Left '左揃え
        My.Settings.DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Top '上揃え
        My.Settings.DefFormat_Stamp_Brush_Checked = True               '塗潰し
        My.Settings.DefFormat_Stamp_Brush_Color = Color.Black.ToArgb    '塗り色
        My.Settings.DefFormat_Stamp_Brush_Alpha = 255                  '塗り色（アルファ）
        My.Settings.DefFormat_Stamp_Pen_Checked = False                '縁取り
        My.Settings.DefFormat_Stamp_Pen_Weight = 1                     '縁取り太（ペン太さ）
        My.Settings.DefFormat_Stamp_Pen_Color = Color.Black.ToArgb      '縁取り色
        My.Settings.DefFormat_Stamp_Pen_Alpha = 255                    '縁取り色（アルファ）

        Dim s As String
        s = ""
        ' Apart from the font size read back from settings, the summary lines are fixed text and
        ' must be kept in step with the values written above.
        s += vbCrLf & "フォント=" & useFont_Name.DefaultFontName & "(" & My.Settings.DefFormat_Stamp_Font_Size.ToString() & "px)"
        s += vbCrLf & "横書き(左揃え)"
        s += vbCrLf & "塗潰し 色=RGB(0,0,0)"
        s += vbCrLf & "縁取り なし"

        MessageBox.Show("保存済みの既定の書式を以下の通りリセットしました。" & vbCrLf & "リセット内容は、次回以降に本ダイアログを開いた際に反映されます。" & vbCrLf & s, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub SetDefaultMenuItem_Click(sender As Object, e As EventArgs) Handles SetDefaultMenuItem.Click
        If MessageBox.Show("現在の書式を、文字スタンプを新規作成する際の既定の書式に設定します。" & vbCrLf & "続けてよろしいですか？", My.Application.Info.Title, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then
            Exit Sub
        End If

        My.Settings.DefFormat_Stamp_Font_Name = useFont_Name.Text                  'フォント名
        My.Settings.DefFormat_Stamp_Font_Size = CSng(Val(cboFont_Size.Text))       'フォントサイズ
        My.Settings.DefFormat_Stamp_Font_V = chkFont_V.Checked                     '文字を縦書き

        If chkFont_V.Checked Then
            ' Only the axis in use is read from the radios; the other gets a fixed literal (2 for
            ' Align when vertical, 0 for VAlign when horizontal).
            My.Settings.DefFormat_Stamp_Align = 2

            ' Select Case True takes the first checked radio; if none is checked, the stored
            ' VAlign keeps its previous value.
            Select Case True
                Case rdoAlignLeft_VAlignTop.Checked
                    My.Settings.DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Top
                Case rdoAlignCenter_VAlignMiddle.Checked
                    My.Settings.DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Middle
                Case rdoAlignRight_VAlignBottom.Checked
                    My.Settings.DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Bottom
            End Select
        Else
            My.Settings.DefFormat_Stamp_VAlign = 0

            Select Case True
                Case rdoAlignLeft_VAlignTop.Checked
                    My.Settings.DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Left
                Case rdoAlignCenter_VAlignMiddle.Checked
                    My.Settings.DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Center
                Case rdoAlignRight_VAlignBottom.Checked
                    My.Settings.DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Right
            End Select

        End If

        ' Colour and alpha are stored only while the option is on, so turning fill or outline off
        ' keeps the previously saved colour. Alpha is 255 minus the trackbar value, for example 0
        ' gives 255 and 55 gives 200.
        My.Settings.DefFormat_Stamp_Brush_Checked = chkBrush.Checked     '塗潰し
        If chkBrush.Checked Then
            My.Settings.DefFormat_Stamp_Brush_Color = btnBrush_Color.BackColor.ToArgb         '塗り色
            My.Settings.DefFormat_Stamp_Brush_Alpha = 255 - trbBrushTransparencyPer.Value     '塗り色（アルファ）
        End If
        My.Settings.DefFormat_Stamp_Pen_Checked = chkPen.Checked          '縁取り
        If chkPen.Checked Then
            My.Settings.DefFormat_Stamp_Pen_Weight = CSng(Val(cboPen_Weight.Text))              '縁取り太（ペン太さ）
            My.Settings.DefFormat_Stamp_Pen_Color = btnPen_Color.BackColor.ToArgb           '縁取り色
            My.Settings.DefFormat_Stamp_Pen_Alpha = 255 - trbPenTransparencyPer.Value           '縁取り色（アルファ）
        End If

        Dim s As String
        s = ""
        s += vbCrLf & "フォント=" & useFont_Name.Text & "(" & cboFont_Size.Text & "px)"
        ' The last choice in each nested IIf is the fallback, so "下" or "右" is shown whenever
        ' neither of the first two radios is checked.
        s += vbCrLf & IIf(chkFont_V.Checked, "縦書き(" & IIf(rdoAlignLeft_VAlignTop.Checked, "上", IIf(rdoAlignCenter_VAlignMiddle.Checked, "中央", "下").ToString()).ToString() & "揃え)", "横書き(" & IIf(rdoAlignLeft_VAlignTop.Checked, "左", IIf(rdoAlignCenter_VAlignMiddle.Checked, "中央", "右").ToString()).ToString() & "揃え)").ToString()
        ' The alpha part is added to the summary only when AppState.AlphaFromTransparency is set.
        s += vbCrLf & "塗潰し" & IIf(chkBrush.Checked, " 色=RGB(" & btnBrush_Color.BackColor.R.ToString & "," & btnBrush_Color.BackColor.G.ToString & "," & btnBrush_Color.BackColor.B.ToString & IIf(AppState.AlphaFromTransparency, ",Alpha=" & (255 - trbBrushTransparencyPer.Value).ToString(), "").ToString() & ")", "なし").ToString()
        s += vbCrLf & "縁取り" & IIf(chkPen.Checked, " 色=RGB(" & btnPen_Color.BackColor.R.ToString & "," & btnPen_Color.BackColor.G.ToString & "," & btnPen_Color.BackColor.B.ToString & IIf(AppState.AlphaFromTransparency, ",Alpha=" & (255 - trbPenTransparencyPer.Value).ToString(), "").ToString() & ")、太さ=" & cboPen_Weight.Text, "なし").ToString()

        MessageBox.Show("以下の内容を既定の書式として設定しました。" & vbCrLf & s, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Question)

    End Sub

    ''' <summary>
    ''' 文字を書きこんだ時のバウンディングボックスを求める
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetTextBoundingSize() As System.Drawing.Size
        ' Empty text returns Size 0×0. OK is disabled for empty text, so btnOK_Click does not
        ' reach this case.
        Dim result As New Drawing.Size

        If txtText.Text <> "" Then
            ' Unlike the preview, this uses the unclamped size, so the measurement matches the
            ' size written to Item.
            Dim stringFont As New System.Drawing.Font(useFont_Name.Text _
                                         , CSng(Val(Me.cboFont_Size.Text)) _
                                         , System.Drawing.FontStyle.Regular _
                                         , System.Drawing.GraphicsUnit.Pixel)

            Dim stringFormat As New StringFormat()
            Dim margin As Integer
            Dim MySize As SizeF

            'ビットマップ・グラフィックオブジェクトを準備
            Dim MyBmp As Bitmap = New Bitmap(1, 1)
            Dim MyGrp As Graphics = Graphics.FromImage(MyBmp)

            ' Vertical text is measured with the vertical, right-to-left flags so that width and
            ' height follow the column layout.
            If chkFont_V.Checked Then stringFormat.FormatFlags = StringFormatFlags.DirectionVertical Or StringFormatFlags.DirectionRightToLeft

            'ダミービットマップに文字列を描いた時の描画に必要なサイズを取得
            MySize = MyGrp.MeasureString(txtText.Text, stringFont, 0, stringFormat)

            MyGrp.Dispose()
            MyGrp = Nothing

            MyBmp.Dispose()
            MyBmp = Nothing

            stringFont.Dispose()
            stringFont = Nothing

            stringFormat.Dispose()
            stringFormat = Nothing

            'トータル的な量を補正するための追加ピクセル数
            margin = 10 + CInt(IIf(chkPen.Checked, Val(cboPen_Weight.Text) * 2, 0))

            result = New Drawing.Size(CInt(MySize.Width + margin), CInt(MySize.Height + margin))
        End If

        Return result
    End Function

    ''' <summary>
    ''' ブラシ用透明度
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub trbBrushTransparencyPer_ValueChanged(sender As Object, e As EventArgs) Handles trbBrushTransparencyPer.ValueChanged
        ' Shows the raw trackbar value with a percent sign; the alpha stored elsewhere is derived
        ' as 255 minus this value.
        Me.BrushTransparencyValue.Text = "(" & Me.trbBrushTransparencyPer.Value.ToString() & "%)"
    End Sub

    Private Sub trbPenTransparencyPer_ValueChanged(sender As Object, e As EventArgs) Handles trbPenTransparencyPer.ValueChanged
        '輪郭線透明度
        Me.PenTransparencyValue.Text = "(" & Me.trbPenTransparencyPer.Value.ToString() & "%)"
    End Sub

    Private Sub SizeResetButton_Click(sender As Object, e As EventArgs) Handles SizeResetButton.Click
        '配置範囲リセット
        If MessageBox.Show("配置サイズをリセットします。" & vbCrLf & "よろしいですか？", My.Application.Info.Title, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Exit Sub
        ' Only the flag is set here; the new size is measured in btnOK_Click. Disabling the button
        ' means the reset can't be undone while this dialog stays open.
        Me.bBtnSizeResetClick = True

        Me.SizeResetButton.Enabled = False
        Me.SizeResetButton.Text = "配置サイズリセット  "
        Me.SizeResetButton.Image = Global.PanelImages.ImageResources.SizeResetCheck
    End Sub

    Private Sub useFont_Name_Load(sender As Object, e As EventArgs) Handles useFont_Name.Load

    End Sub
End Class
