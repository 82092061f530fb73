Partial Public Class StampTextDialog2
    ''' <summary>
    ''' ダイアログフォームの表示モード
    ''' </summary>
    Friend Enum DialogMode As Integer
        ''' <summary>
        ''' 編集モード
        ''' </summary>
        Edit = 0
        ''' <summary>
        ''' 新規登録モード
        ''' </summary>
        Add = 1
    End Enum
    ''' <summary>
    ''' 変更中かどうかのフラグ
    ''' </summary>
    Private bolChanging As Boolean = False
    Private _intValue As Integer = 0
    Friend _hasChanged As Boolean = False
    ''' <summary>
    ''' 編集モードでは編集するスタンプ、新規登録モードでは OK で作られたスタンプ
    ''' </summary>
    Friend Item As c_Item
    Private _singleValue1 As Single = 0.0F
    Private _singleValue2 As Single = 0.0F
    Private Const PEN_WEIGHT_MIN As Single = 1.0F
    Private Const PEN_WEIGHT_MAX As Single = 50.0F
#Region "フォームクラス Structure"
    Friend Structure FormPlacement
        Friend Saved As Boolean
        Friend Position As Point
    End Structure
    Friend _savedPlacement As FormPlacement
#End Region
#Region "フォーム自身のプロパティ"
    ''' <summary>
    ''' Defaults to Add, so a dialog shown without setting Mode loads the default format, and OK
    ''' replaces Item with a new stamp.
    ''' </summary>
    Private _ModeFlag As DialogMode = DialogMode.Add
    ''' <summary>
    ''' フォームの表示モードへのアクセスメソッド
    ''' </summary>
    Friend Property Mode() As DialogMode
        Get
            Return _ModeFlag
        End Get
        Set(ByVal value As DialogMode)
            ' Load reads _ModeFlag, so Mode must be set before the form is shown. IIf returns
            ' Object, which is why each label string is passed through ToString; Add shows "追加" on
            ' the OK button and Edit shows "更新".
            _ModeFlag = value

            Me.Text = "文字スタンプの" & IIf(value = DialogMode.Add, "追加", "編集").ToString
            Me.Label1.Text = IIf(value = DialogMode.Add, "追加", "編集").ToString & "文字列"
            btnOK.Text = IIf(value = DialogMode.Add, "追加", "更新").ToString
        End Set
    End Property
#End Region

    Public Sub New()
        InitializeComponent()
        ' Load and the OK click are attached here at construction, once per instance; the other
        ' handlers below are wired through Handles clauses.
        AddHandler Me.Load, AddressOf StampTextDialog2_Load
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

#Region "内部処理で用いるもの"
    ''' <summary>
    ''' 編集モードは Item を、新規登録モードは既定の書式を表示する
    ''' </summary>
    Private Sub StampTextDialog2_Load(sender As Object, e As System.EventArgs)
        ' In Edit mode Item must already hold the stamp to edit; if it is Nothing, reading
        ' .PenInfo below throws.
        Dim source As c_Item = If(_ModeFlag = DialogMode.Edit, Item, StampDefaultFormat.DefaultTextItem())
        ' The change handlers return early while bolChanging is set, so filling every control
        ' triggers no re-evaluation; FormEnableOrDisable runs once after all values are in place.
        bolChanging = True
        With source
            ' The three radio buttons go in as an array ordered left/top, center/middle,
            ' right/bottom, the same order WriteTextFormat receives in btnOK_Click, so each button
            ' maps to the same alignment when reading and writing.
            StampDefaultFormat.ShowTextFormat(source, txtText, useFont_Name, chkFont_V, {rdoAlignLeft_VAlignTop, rdoAlignCenter_VAlignMiddle, rdoAlignRight_VAlignBottom}, chkBrush, btnBrush_Color, trbBrushTransparencyPer, chkPen, btnPen_Color, trbPenTransparencyPer)
            ' Pen weight is not among the controls passed to ShowTextFormat, so it is set here;
            ' Math.Max raises a stored weight below the spinner minimum, e.g. 0 with a minimum of
            ' 1 shows 1.
            PenWeightSpinner.Value = Math.Max(PenWeightSpinner.MinimumValue, CDec(.PenInfo.Weight))
        End With
        bolChanging = False
        FormEnableOrDisable()
    End Sub
    ''' <summary>
    ''' コントロールの内容を Item に書き込む。描画と配置は呼び出し側が行う
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As System.EventArgs)
        ' There is no font size box, so a new stamp takes the default format's size.
        If _ModeFlag = DialogMode.Add Then Item = StampDefaultFormat.DefaultTextItem()
        ' In Edit mode the existing Item is filled in; in Add mode the fresh default item from the
        ' line above is filled, which keeps default fields that have no control here.
        StampDefaultFormat.WriteTextFormat(Item, txtText, useFont_Name, chkFont_V, {rdoAlignLeft_VAlignTop, rdoAlignCenter_VAlignMiddle, rdoAlignRight_VAlignBottom}, chkBrush, btnBrush_Color, trbBrushTransparencyPer, chkPen, btnPen_Color, trbPenTransparencyPer)
        With Item
            ' The spinner is not passed to WriteTextFormat, so the pen weight is copied
            ' separately.
            .PenInfo.Weight = CSng(PenWeightSpinner.Value)
            ' SizePixel is computed last, after text, font and pen fields are written, so it
            ' reflects the final format.
            .SizePixel = .TextSize()
        End With
        ' ShowDialog callers test for OK; closing any other way leaves Item as it was before the
        ' dialog opened.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Brush and pen controls follow their checkboxes, the alignment icons switch between
    ''' horizontal and vertical sets, and OK requires text plus at least one of fill or outline.
    ''' </summary>
    Private Sub FormEnableOrDisable()
        btnBrush_Color.Enabled = chkBrush.Checked
        BrushAlphaLabel1.Enabled = chkBrush.Checked
        BrushAlphaLabel2.Enabled = chkBrush.Checked
        trbBrushTransparencyPer.Enabled = chkBrush.Checked

        PenWeightSpinner.Enabled = chkPen.Checked
        btnPen_Color.Enabled = chkPen.Checked
        PenAlphaLabel1.Enabled = chkPen.Checked
        PenAlphaLabel2.Enabled = chkPen.Checked
        trbPenTransparencyPer.Enabled = chkPen.Checked

        ' Vertical icons appear only when chkFont_V is both enabled and checked; a disabled but
        ' checked box keeps the horizontal icons.
        If chkFont_V.Enabled AndAlso chkFont_V.Checked = True Then
            rdoAlignLeft_VAlignTop.ImageKey = "valign_top"
            rdoAlignCenter_VAlignMiddle.ImageKey = "valign_middle"
            rdoAlignRight_VAlignBottom.ImageKey = "valign_bottom"
        Else
            rdoAlignLeft_VAlignTop.ImageKey = "align_left"
            rdoAlignCenter_VAlignMiddle.ImageKey = "align_center"
            rdoAlignRight_VAlignBottom.ImageKey = "align_right"
        End If
        ' AndAlso binds tighter than OrElse, so OK is disabled for empty text or for both brush
        ' and pen off; text "A" with only the pen on leaves OK enabled.
        btnOK.Enabled = If(txtText.Text = "" OrElse chkBrush.Checked = False AndAlso chkPen.Checked = False, False, True)
    End Sub
    Private Sub ColorButton_Click(sender As Object, e As System.EventArgs) _
        Handles btnPen_Color.Click, btnBrush_Color.Click
        ' One handler serves both color buttons through sender; the button's BackColor is the
        ' stored color, later read by WriteTextFormat and the default-format menu, and Cancel
        ' leaves it unchanged.
        Dim nDlg As New ColorDialog
        With nDlg
            .Color = CType(sender, Button).BackColor
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                CType(sender, Button).BackColor = .Color
            End If
        End With
        nDlg.Dispose()
        nDlg = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Like the other change handlers below, this only re-runs FormEnableOrDisable and does nothing
    ''' while Load or Font_Changed is updating controls.
    ''' </summary>
    Private Sub PenWeightSpinner_ValueChanged(sender As Object, e As System.EventArgs) Handles PenWeightSpinner.ValueChanged
        If bolChanging Then Exit Sub
        FormEnableOrDisable()
    End Sub

    Private Sub chkPen_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkPen.CheckedChanged
        If bolChanging Then Exit Sub
        FormEnableOrDisable()
    End Sub

    Private Sub txtText_TextChanged(sender As Object, e As System.EventArgs) Handles txtText.TextChanged
        If bolChanging Then Exit Sub
        FormEnableOrDisable()
    End Sub

    Private Sub chkBrush_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkBrush.CheckedChanged
        If bolChanging Then Exit Sub
        FormEnableOrDisable()
    End Sub

    Private Sub Font_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles useFont_Name.SelectionChanged
        If bolChanging Then Exit Sub
        ' The flag is raised around the font swap so any change events it triggers return early;
        ' the enable state is refreshed once afterwards.
        bolChanging = True
        ApplyPreviewFont()
        bolChanging = False
        FormEnableOrDisable()
    End Sub
    Private Sub ApplyPreviewFont()
        ' Only the family changes; the textbox keeps its current size. Creating a Font with an
        ' unknown family name substitutes a fallback instead of throwing, so the FontFamily
        ' constructor below is what detects a bad name.
        txtText.Font = New Font(useFont_Name.Text, txtText.Font.Size)
        'フォントの有効性の確認
        Try
            Dim nFontFamily As New FontFamily(useFont_Name.Text)
            nFontFamily.Dispose()
            nFontFamily = Nothing
        Catch ex As Exception
            'マスタのフォントファミリーが未設定となっている場合に例外 ArgumentNullException が発生
            MsgBox("err:This FontFamily is Nothing.", MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub
    Private Sub chkFont_V_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkFont_V.CheckedChanged
        If bolChanging Then Exit Sub
        FormEnableOrDisable()
    End Sub

    Private Sub btnKitei_Click(sender As System.Object, e As System.EventArgs) Handles btnKitei.Click
        ' The anchor is the button's top-left corner in screen coordinates moved 10 pixels down,
        ' and the menu opens upward and to the right from it; a button at screen (300,500) gives
        ' (300,510).
        Dim nPoint As New Point(btnKitei.PointToScreen(New Point(0, 0)).X, btnKitei.PointToScreen(New Point(0, 0)).Y + 10)
        DefaultFormatMenu.Show(nPoint, ToolStripDropDownDirection.AboveRight)
    End Sub
    Private Sub cmsKitei_Reset_Click(sender As Object, e As System.EventArgs) Handles ResetDefaultItem.Click
        If MessageBox.Show("保存済みの既定の書式をリセットします。" & vbCrLf & "続けてよろしいですか？", _
                            My.Application.Info.Title, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then
            Exit Sub
        End If

        ' Only the stored settings change; the controls in this open dialog keep their values,
        ' which is why the message says the reset applies the next time the dialog opens.
        My.Settings.DefFormat_Stamp_Font_Name = ""
        My.Settings.DefFormat_Stamp_Font_V = False
        My.Settings.DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Left
        My.Settings.DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Top
        My.Settings.DefFormat_Stamp_Brush_Checked = True
        My.Settings.DefFormat_Stamp_Brush_Color = Color.Black.ToArgb
        My.Settings.DefFormat_Stamp_Brush_Alpha = 255
        My.Settings.DefFormat_Stamp_Pen_Checked = False
        My.Settings.DefFormat_Stamp_Pen_Weight = 1.0
        My.Settings.DefFormat_Stamp_Pen_Color = Color.Black.ToArgb
        My.Settings.DefFormat_Stamp_Pen_Alpha = 255

        ' This summary is fixed text matching the values written above (horizontal left, black
        ' fill, no outline), with the font shown as useFont_Name.DefaultFontName rather than the
        ' stored name.
        Dim strFontInfo As String = ""
        strFontInfo &= vbCrLf & "フォント=" & useFont_Name.DefaultFontName
        strFontInfo &= vbCrLf & "横書き(左揃え)"

        strFontInfo &= vbCrLf & "塗潰し" & " 色=RGB(0,0,0)"

        strFontInfo &= vbCrLf & "縁取り なし"

        MessageBox.Show("保存済みの既定の書式を以下の通りリセットしました。" & vbCrLf & _
                        "リセット内容は、次回以降に本ダイアログを開いた際に反映されます。" & vbCrLf & _
                        strFontInfo, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Sub cmsKitei_Set_Click(sender As Object, e As System.EventArgs) Handles SetDefaultItem.Click
        If MessageBox.Show("現在の書式を、文字スタンプを新規作成する際の既定の書式に設定します。" & vbCrLf & _
                     "続けてよろしいですか？", _
                        My.Application.Info.Title, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then
            Exit Sub
        End If

        My.Settings.DefFormat_Stamp_Font_Name = useFont_Name.Text
        My.Settings.DefFormat_Stamp_Font_V = chkFont_V.Checked

        ' Vertical text stores the radio choice in VAlign and a fixed number in Align; horizontal
        ' text does the reverse, so only one axis carries the user's choice.
        If chkFont_V.Checked Then
            My.Settings.DefFormat_Stamp_Align = 2
            Select Case True
                Case rdoAlignLeft_VAlignTop.Checked : My.Settings.DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Top
                Case rdoAlignCenter_VAlignMiddle.Checked : My.Settings.DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Middle
                Case rdoAlignRight_VAlignBottom.Checked : My.Settings.DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Bottom
            End Select
        Else
            My.Settings.DefFormat_Stamp_VAlign = 0
            Select Case True
                Case rdoAlignLeft_VAlignTop.Checked : My.Settings.DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Left
                Case rdoAlignCenter_VAlignMiddle.Checked : My.Settings.DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Center
                Case rdoAlignRight_VAlignBottom.Checked : My.Settings.DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Right
            End Select
        End If
        My.Settings.DefFormat_Stamp_Brush_Checked = chkBrush.Checked      '塗潰し
        ' Color and alpha are written only while the brush is checked, so turning fill off keeps
        ' the last saved color for later.
        If chkBrush.Checked Then
            My.Settings.DefFormat_Stamp_Brush_Color = btnBrush_Color.BackColor.ToArgb
            ' Alpha is 255 minus the trackbar value; a trackbar at 55 stores 200.
            My.Settings.DefFormat_Stamp_Brush_Alpha = 255 - trbBrushTransparencyPer.Value
        End If
        My.Settings.DefFormat_Stamp_Pen_Checked = chkPen.Checked         '線色
        ' As with the brush, pen weight, color and alpha keep their old stored values when the
        ' outline is off.
        If chkPen.Checked Then
            My.Settings.DefFormat_Stamp_Pen_Weight = CSng(PenWeightSpinner.Value)     '線色太さ
            My.Settings.DefFormat_Stamp_Pen_Color = btnPen_Color.BackColor.ToArgb
            My.Settings.DefFormat_Stamp_Pen_Alpha = 255 - trbPenTransparencyPer.Value
        End If

        Dim strFontInfo As String = ""
        strFontInfo &= vbCrLf & "フォント=" & useFont_Name.Text
        ' Nested IIf picks 上/中央/下 for vertical or 左/中央/右 for horizontal, falling to the last label
        ' when neither of the first two radios is checked.
        strFontInfo &= vbCrLf & IIf(chkFont_V.Checked, "縦書き(" & IIf(rdoAlignLeft_VAlignTop.Checked, "上", _
                                                                 IIf(rdoAlignCenter_VAlignMiddle.Checked, _
                                                                "中央", "下").ToString).ToString & "揃え)", _
                                                   "横書き(" & IIf(rdoAlignLeft_VAlignTop.Checked, "左", _
                                                                 IIf(rdoAlignCenter_VAlignMiddle.Checked, _
                                                                "中央", "右").ToString).ToString & "揃え)").ToString

        ' Alpha is added only when AppState.AlphaFromTransparency is set; red fill with trackbar 0
        ' then reads " 色=RGB(255,0,0,Alpha=255)", otherwise " 色=RGB(255,0,0)".
        strFontInfo &= vbCrLf & "塗潰し" & IIf(chkBrush.Checked, " 色=RGB(" & btnBrush_Color.BackColor.R.ToString & _
                        "," & btnBrush_Color.BackColor.G.ToString & _
                        "," & btnBrush_Color.BackColor.B.ToString & _
                        IIf(AppState.AlphaFromTransparency, _
                                ",Alpha=" & (255 - trbBrushTransparencyPer.Value).ToString, _
                                "").ToString & _
                        ")", "なし").ToString

        ' The outline line ends with the spinner value and a percent sign, e.g. "、太さ=3%".
        strFontInfo &= vbCrLf & "縁取り" & IIf(chkPen.Checked, " 色=RGB(" & btnPen_Color.BackColor.R.ToString & _
                        "," & btnPen_Color.BackColor.G.ToString & _
                        "," & btnPen_Color.BackColor.B.ToString & _
                        IIf(AppState.AlphaFromTransparency, _
                                ",Alpha=" & (255 - trbPenTransparencyPer.Value).ToString, _
                                "").ToString & _
                        ")、太さ=" & Me.PenWeightSpinner.Value & "%", "なし").ToString

        MessageBox.Show("以下の内容を既定の書式として設定しました。" & vbCrLf & _
                        strFontInfo, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Question)


    End Sub

    ''' <summary>
    ''' The text is measured at a fixed 100-pixel font on a throwaway 1x1 bitmap, with vertical
    ''' right-to-left flags when chkFont_V is checked; empty text returns a zero Size.
    ''' </summary>
    Private Function getStringSize() As Size
        getStringSize = New Size
        If txtText.Text = "" Then Exit Function

        Dim nFont As Font = New System.Drawing.Font(useFont_Name.Text, 100, FontStyle.Regular, GraphicsUnit.Pixel)  'ズームしてある分は除く

        Dim nStringFormat As New StringFormat
        Dim nSize As SizeF
        Using bmp As New Bitmap(1, 1)
            Using g As Graphics = Graphics.FromImage(bmp)
                If chkFont_V.Checked Then
                    nStringFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft Or StringFormatFlags.DirectionVertical
                End If

                ' A layout width of 0 places no wrapping limit, so the size covers the text's own
                ' line breaks only.
                nSize = g.MeasureString(txtText.Text, nFont, 0, nStringFormat)
            End Using
        End Using
        nFont.Dispose()
        nFont = Nothing

        nStringFormat.Dispose()
        nStringFormat = Nothing

        ' Padding is 10 pixels plus twice the pen weight when the outline is on; a measured
        ' 250x120 with weight 3 gives 16 extra and 266x136.
        Dim nPenAddWidth As Integer = 10 + CInt(IIf(chkPen.Checked, Val(Me.PenWeightSpinner.Value) * 2, 0))
        getStringSize = New Size(CInt(nSize.Width + nPenAddWidth), _
                                 CInt(nSize.Height + nPenAddWidth))
    End Function

    Private Sub trbBrushTransparencyPer_ValueChanged(sender As System.Object, e As System.EventArgs) Handles trbBrushTransparencyPer.ValueChanged
        ' The label shows the raw trackbar value with a percent sign, e.g. 30 becomes "(30%)"; the
        ' pen handler below does the same.
        BrushAlphaLabel2.Text = "(" & trbBrushTransparencyPer.Value.ToString & "%)"
    End Sub

    Private Sub trbPenTransparencyPer_ValueChanged(sender As System.Object, e As System.EventArgs) Handles trbPenTransparencyPer.ValueChanged
        PenAlphaLabel2.Text = "(" & trbPenTransparencyPer.Value.ToString & "%)"
    End Sub
#End Region
End Class
