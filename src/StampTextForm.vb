''' <summary>
''' An integrated UI to enter both the string and formats,
''' especially for tate-kaki (vertically written) stuff.
''' </summary>
Partial Public Class StampTextForm
#Region "Definitions"
    ''' <summary>
    ''' Selects how the dialog behaves: in Edit the controls load from Item and OK writes back into
    ''' it, in Add they load from the saved default format and OK creates a new Item.
    ''' </summary>
    Friend Enum EditMode
        Edit
        Add
    End Enum
    Friend Structure DragState
        Friend IsActive As Boolean
        Friend Origin As System.Drawing.Point
    End Structure


    ''' <summary>
    ''' Starts as Add. The Mode property is the setter that also relabels the dialog, so callers
    ''' should assign Mode instead of this field.
    ''' </summary>
    Private _Mode As EditMode = EditMode.Add

    Friend _dragState As DragState

    ''' <summary>
    ''' Guard flag that every change handler checks first. It is raised while code fills or rewrites
    ''' controls, so the resulting TextChanged or CheckedChanged events do not re-measure the text
    ''' or restyle the preview halfway through.
    ''' </summary>
    Private _suppressEvents As Boolean = False

    Private _reduceWidth As Integer = 0

    Friend _isModified As Boolean = False

    ''' <summary>
    ''' The stamp being edited in Edit mode; in Add mode OK puts the new stamp here.
    ''' </summary>
    Friend Item As c_Item

    'スプリッタの幅を元に展開時の幅を算出する
    Private _splitWidth As Integer = 0

    ''' <summary>
    ''' Bounds that cboFont_Size_Validated clamps the typed font size to. A value such as "1000"
    ''' becomes "600 px".
    ''' </summary>
    Private Const FontSizeMinimum As Single = 3.0!
    Private Const FontSizeMaximum As Single = 600.0!
    Private Const PenWeightMinimum As Single = 0.0!
    Private Const PenWeightMaximum As Single = 50.0!
#End Region

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf StampTextForm_Load
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

    ''' <summary>
    ''' Besides storing the mode, the setter retitles the window, the text label and the OK button
    ''' for adding or editing. Set it before the form loads so StampTextForm_Load reads the right
    ''' source.
    ''' </summary>
    Friend Property Mode As EditMode
        Get
            Return _Mode
        End Get
        Set(value As EditMode)
            _Mode = value
            Me.Text = "文字スタンプの" + IIf(value = EditMode.Add, "追加", "編集").ToString
            Me.Label1.Text = IIf(value = EditMode.Add, "追加", "編集").ToString + "文字列"
            Me.btnOK.Text = IIf(value = EditMode.Add, "追加", "更新").ToString
        End Set
    End Property


    ''' <summary>
    ''' Edit mode shows Item, Add mode the saved default format.
    ''' </summary>
    Private Sub StampTextForm_Load(sender As Object, e As EventArgs)
        ' Edit mode takes the values to show from Item, which the caller must set beforehand. Add
        ' mode takes a fresh item holding the saved default format.
        Dim source As c_Item = If(_Mode = EditMode.Edit, Item, StampDefaultFormat.DefaultTextItem())
        ' Events are suppressed while the controls are filled one by one. Afterwards the preview
        ' font, size labels and enabled states are refreshed once, from the finished values.
        _suppressEvents = True
        With source
            StampDefaultFormat.ShowTextFormat(source, txtText, useFont_Name, chkFont_V, {rdoAlignLeft_VAlignTop, rdoAlignCenter_VAlignMiddle, rdoAlignRight_VAlignBottom}, chkBrush, btnBrush_Color, trbBrushTransparencyPer, chkPen, btnPen_Color, trbPenTransparencyPer)
            cboFont_Size.Text = .TextInfo.Font_Size.ToString("0 px")
            cboPen_Weight.Text = .PenInfo.Weight.ToString("0.## px")
            If _Mode = EditMode.Edit Then
                ' Converts the stored pixel size back into a percentage of the natural text size.
                ' For example, a SizePixel width of 300 with a TextSize width of 200 sets
                ' WidthPercent to 150. Add mode leaves the percent and angle controls at their
                ' designer values.
                WidthPercent.Value = CDec(.SizePixel.Width * 100 / .TextSize().Width)
                HeightPercent.Value = CDec(.SizePixel.Height * 100 / .TextSize().Height)
                AngleUpDown.Value = CDec(.Angle)
            End If
        End With
        _suppressEvents = False
        UpdateTextFont()
        MeasureTextSize()
        UpdateControlState()
    End Sub

    ''' <summary>
    ''' Writes the controls into Item; the caller renders and places it.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs)
        ' A new c_Item is a text stamp.
        If _Mode = EditMode.Add Then Item = New c_Item
        ' Copies the text, font name, orientation, alignment, fill and outline controls into Item.
        ' The font size and pen weight are written next, before TextSize is called, so the natural
        ' size is read only after all the new settings are in the item.
        StampDefaultFormat.WriteTextFormat(Item, txtText, useFont_Name, chkFont_V, {rdoAlignLeft_VAlignTop, rdoAlignCenter_VAlignMiddle, rdoAlignRight_VAlignBottom}, chkBrush, btnBrush_Color, trbBrushTransparencyPer, chkPen, btnPen_Color, trbPenTransparencyPer)
        With Item
            ' Val reads only the leading number, so the displayed "48 px" stores 48.
            .TextInfo.Font_Size = CSng(Val(cboFont_Size.Text))
            .PenInfo.Weight = CSng(Val(cboPen_Weight.Text))
            Dim natural As Size = .TextSize()
            ' Scales the natural size by the percentages. For example, a natural size of 200×80 at
            ' 150% width and 100% height gives SizePixel 300×80, and CInt rounds any fraction.
            .SizePixel = New Size(CInt(natural.Width * WidthPercent.Value / 100), CInt(natural.Height * HeightPercent.Value / 100))
            .Angle = CSng(AngleUpDown.Value)
        End With
        ' Setting DialogResult before closing lets a ShowDialog caller know to use Item. Closing
        ' any other way leaves Item unchanged.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps the color, transparency and weight controls usable only while their fill or outline
    ''' box is checked. It refreshes the alignment icons too.
    ''' </summary>
    Private Sub UpdateControlState()
        btnBrush_Color.Enabled = chkBrush.Checked
        BrushTransparencyLabel.Enabled = chkBrush.Checked
        BrushTransparencyValue.Enabled = chkBrush.Checked
        trbBrushTransparencyPer.Enabled = chkBrush.Checked

        cboPen_Weight.Enabled = chkPen.Checked
        btnPen_Color.Enabled = chkPen.Checked
        PenTransparencyLabel.Enabled = chkPen.Checked
        PenTransparencyValue.Enabled = chkPen.Checked
        trbPenTransparencyPer.Enabled = chkPen.Checked

        ' OK needs non-empty text and at least one of fill or outline, otherwise the stamp would
        ' draw nothing.
        btnOK.Enabled = Not (txtText.Text = "" OrElse (chkBrush.Checked = False AndAlso chkPen.Checked = False))

        ' The same three radio buttons serve both orientations. In vertical writing they mean top,
        ' middle and bottom, so their icons are swapped to match.
        If chkFont_V.Enabled AndAlso chkFont_V.Checked Then
            rdoAlignLeft_VAlignTop.ImageKey = "valign_top"
            rdoAlignCenter_VAlignMiddle.ImageKey = "valign_middle"
            rdoAlignRight_VAlignBottom.ImageKey = "valign_bottom"
        Else
            rdoAlignLeft_VAlignTop.ImageKey = "align_left"
            rdoAlignCenter_VAlignMiddle.ImageKey = "align_center"
            rdoAlignRight_VAlignBottom.ImageKey = "align_right"
        End If
    End Sub


    ''' <summary>
    ''' One handler serves both color buttons. Each button's BackColor is the color value itself,
    ''' and WriteTextFormat and SetDefaultItem_Click read it from there. Cancelling the dialog keeps
    ''' the old color.
    ''' </summary>
    Private Sub ColorButton_Click(sender As Object, e As EventArgs) Handles btnBrush_Color.Click, btnPen_Color.Click
        Dim col As New ColorDialog
        With col
            .Color = DirectCast(sender, Button).BackColor
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                DirectCast(sender, Button).BackColor = .Color
            End If
        End With
        col.Dispose() : col = Nothing
        System.GC.Collect()
    End Sub

    Private Sub cboPen_Weight_TextChanged(sender As Object, e As EventArgs) Handles cboPen_Weight.TextChanged
        If _suppressEvents Then Exit Sub

        MeasureTextSize()
        UpdateControlState()
    End Sub
    Private Sub chkPen_CheckedChanged(sender As Object, e As EventArgs) Handles chkPen.CheckedChanged
        If _suppressEvents Then Exit Sub

        MeasureTextSize()
        UpdateControlState()
    End Sub
    Private Sub txtText_TextChanged(sender As Object, e As EventArgs) Handles txtText.TextChanged
        If _suppressEvents Then Exit Sub

        ' While the position and size panel is collapsed, its size labels are hidden, so measuring
        ' on every keystroke is skipped. The Validated handler still measures when focus leaves
        ' the box.
        If OpenIconPicture.Visible = False Then
            MeasureTextSize()
        End If

        UpdateControlState()
    End Sub
    Private Sub txtText_Validated(sender As Object, e As EventArgs) Handles txtText.Validated
        If _suppressEvents Then Exit Sub

        MeasureTextSize()
    End Sub
    Private Sub chkBrush_CheckedChanged(sender As Object, e As EventArgs) Handles chkBrush.CheckedChanged
        If _suppressEvents Then Exit Sub

        UpdateControlState()
    End Sub

    Private Sub cboFont_Size_Validated(sender As Object, e As EventArgs) Handles cboFont_Size.Validated
        If _suppressEvents Then Exit Sub
        _suppressEvents = True

        ' Val reads only the leading number, so "12 px" gives 12; the size is held between
        ' FontSizeMinimum and FontSizeMaximum, so empty text gives 3. The guard flag is set around
        ' this so the resulting TextChanged does not re-measure or restyle the preview.
        cboFont_Size.Text = Math.Max(FontSizeMinimum, Math.Min(FontSizeMaximum, Val(cboFont_Size.Text))).ToString("0 px")

        _suppressEvents = False
    End Sub
    ''' <summary>
    ''' Normalises the typed pen weight when focus leaves the box. The weight is rounded by
    ''' GeometryHelper.RoundToStep with a step of 1 / AppState.PenWeightDivision, and never goes
    ''' below that step. The guard flag stops the rewrite from re-measuring.
    ''' </summary>
    Private Sub cboPen_Weight_Validated(sender As Object, e As EventArgs) Handles cboPen_Weight.Validated
        If _suppressEvents Then Exit Sub
        _suppressEvents = True

        Dim PenUnit = CSng(1 / AppState.PenWeightDivision)
        Dim PenWeight = CSng(Math.Max(PenUnit, GeometryHelper.RoundToStep(Val(cboPen_Weight.Text), PenUnit)))

        ' Shows only as many decimals as needed. With a step of 0.25, a weight of 0.25 formats as
        ' "0.25" (last digit 5), so two decimals are kept. A weight of 1.5 formats as "1.50" (last
        ' digit 0) and then "1.5", so it shows "1.5 px". A weight of 2 shows "2 px".
        If (AppState.PenWeightDivision = 1) Then
            cboPen_Weight.Text = PenWeight.ToString("0 px")
        ElseIf Val(PenWeight.ToString("0.00").Substring(PenWeight.ToString("0.00").Length - 1, 1)) <> 0 Then
            cboPen_Weight.Text = PenWeight.ToString("0.00 px")
        ElseIf Val(PenWeight.ToString("0.0").Substring(PenWeight.ToString("0.0").Length - 1, 1)) <> 0 Then
            cboPen_Weight.Text = PenWeight.ToString("0.0 px")
        Else
            cboPen_Weight.Text = PenWeight.ToString("0 px")
        End If

        _suppressEvents = False
    End Sub
    ''' <summary>
    ''' Handles both a font name pick and a font size edit. The size labels are re-measured with the
    ''' real size, and the preview font is refreshed.
    ''' </summary>
    Private Sub Font_Changed(sender As Object, e As EventArgs) Handles useFont_Name.SelectionChanged, cboFont_Size.TextChanged
        If _suppressEvents Then Exit Sub

        MeasureTextSize()
        UpdateTextFont()
    End Sub
    Private Sub UpdateTextFont()
        ' The text box previews the font clamped between 10 and 72 px, so tiny or huge sizes stay
        ' readable while editing. The real size is used only for measuring and saving.
        txtText.Font = New Font(useFont_Name.Text, Math.Max(10.0!, Math.Min(72.0!, CSng(Val(cboFont_Size.Text)))), FontStyle.Regular, GraphicsUnit.Pixel)

        Dim _i = Val(cboFont_Size.Text)
        ' When the preview was clamped, the tip says the text is shown larger (below 10) or
        ' smaller (above 72) than the size entered.
        If _i < 10.0! Then
            lblFontSizeTips.Text = "※ 指定したフォントサイズより大きめに表示しています"
            lblFontSizeTips.Visible = True
        ElseIf _i > 72.0! Then
            lblFontSizeTips.Text = "※ 指定したフォントサイズより小さ目に表示しています"
            lblFontSizeTips.Visible = True
        Else
            lblFontSizeTips.Visible = False
            lblFontSizeTips.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Switching between horizontal and vertical writing turns the text's axes, so the width and
    ''' height percentages swap to keep the stamp's scaling on the same glyph direction.
    ''' </summary>
    Private Sub chkFont_V_CheckedChanged(sender As Object, e As EventArgs) Handles chkFont_V.CheckedChanged
        If _suppressEvents Then Exit Sub

        Dim temp = WidthPercent.Value
        WidthPercent.Value = HeightPercent.Value
        HeightPercent.Value = temp
        MeasureTextSize()

        UpdateControlState()
    End Sub


    ''' <summary>
    ''' Opens the default-format menu at the button's top-left screen position, 10 px lower,
    ''' unfolding up and to the right.
    ''' </summary>
    Private Sub btnKitei_Click(sender As Object, e As EventArgs) Handles btnKitei.Click
        Dim loc As System.Drawing.Point

        loc = New System.Drawing.Point(btnKitei.PointToScreen(New System.Drawing.Point(0, 0)).X, _
                                       btnKitei.PointToScreen(New System.Drawing.Point(0, 0)).Y + 10)
        Me.DefaultFormatMenu.Show(loc, ToolStripDropDownDirection.AboveRight)
    End Sub

    ''' <summary>
    ''' After confirmation, overwrites the saved defaults with fixed values: an empty font name, 72
    ''' px, horizontal, left aligned, opaque black fill and no outline. The open dialog's controls
    ''' are not changed.
    ''' </summary>
    Private Sub ResetDefaultItem_Click(sender As Object, e As EventArgs) Handles ResetDefaultItem.Click
        If MessageBox.Show("保存済みの既定の書式をリセットします。" + vbCrLf + _
                           "続けてよろしいですか？", _
                           My.Application.Info.Title, _
                           MessageBoxButtons.OKCancel, MessageBoxIcon.Question _
                           ) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        With My.Settings
            .DefFormat_Stamp_Font_Name = ""
            .DefFormat_Stamp_Font_Size = 72.0!
            .DefFormat_Stamp_Font_V = False

            .DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Left
            .DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Top

            .DefFormat_Stamp_Brush_Checked = True
            .DefFormat_Stamp_Brush_Color = Color.Black.ToArgb
            .DefFormat_Stamp_Brush_Alpha = 255

            .DefFormat_Stamp_Pen_Checked = False
            .DefFormat_Stamp_Pen_Weight = 1.0!
            .DefFormat_Stamp_Pen_Color = Color.Black.ToArgb
            .DefFormat_Stamp_Pen_Alpha = 255
        End With

        Dim InfoMessage As String
        InfoMessage = ""
        ' The empty saved font name is reported under the font control's DefaultFontName, which is
        ' what the dialog will show when it next loads.
        InfoMessage += vbCrLf + "フォント=" + useFont_Name.DefaultFontName + "(" + My.Settings.DefFormat_Stamp_Font_Size.ToString + "px)"
        InfoMessage += vbCrLf + "横書き(左揃え)"
        InfoMessage += vbCrLf + "塗潰し 色=RGB(0,0,0)"
        InfoMessage += vbCrLf + "縁取り なし"

        MessageBox.Show("保存済みの既定の書式を以下の通りリセットしました。" + vbCrLf + _
                        "リセット内容は、次回以降に本ダイアログを開いた際に反映されます。" + vbCrLf + InfoMessage, _
                        My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information _
                        )
    End Sub

    ''' <summary>
    ''' After confirmation, saves the current control values as the format used by Add mode. This
    ''' includes font, orientation, alignment, fill and outline, but not the width, height or angle.
    ''' </summary>
    Private Sub SetDefaultItem_Click(sender As Object, e As EventArgs) Handles SetDefaultItem.Click
        If MessageBox.Show("現在の書式を、文字スタンプを新規作成する際の既定の書式に設定します。" + vbCrLf + _
                       "続けてよろしいですか？", _
                       My.Application.Info.Title, _
                       MessageBoxButtons.OKCancel, MessageBoxIcon.Question _
                       ) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        With My.Settings
            .DefFormat_Stamp_Font_Name = useFont_Name.Text
            .DefFormat_Stamp_Font_Size = CSng(Val(cboFont_Size.Text))
            .DefFormat_Stamp_Font_V = chkFont_V.Checked

            ' Vertical text saves the fixed value 2 as Align, and only VAlign follows the radio
            ' buttons. Horizontal text saves 0 as VAlign, and Align follows the radio buttons.
            If chkFont_V.Checked = True Then
                'グリフ文字縦置きの場合
                .DefFormat_Stamp_Align = 2
                If True = rdoAlignLeft_VAlignTop.Checked Then
                    .DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Top
                ElseIf True = rdoAlignCenter_VAlignMiddle.Checked Then
                    .DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Middle
                ElseIf True = rdoAlignRight_VAlignBottom.Checked Then
                    .DefFormat_Stamp_VAlign = c_Item.gs_Text.gs_Text_VAlign.Bottom
                End If

            Else
                'グリフ文字横置きの場合
                .DefFormat_Stamp_VAlign = 0
                If True = rdoAlignLeft_VAlignTop.Checked Then
                    .DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Left
                ElseIf True = rdoAlignCenter_VAlignMiddle.Checked Then
                    .DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Center
                ElseIf True = rdoAlignRight_VAlignBottom.Checked Then
                    .DefFormat_Stamp_Align = c_Item.gs_Text.gs_Text_Align.Right
                End If
            End If

            .DefFormat_Stamp_Brush_Checked = chkBrush.Checked
            ' An unchecked fill saves only the unchecked state and keeps the previously stored
            ' color and alpha. The stored alpha is 255 minus the trackbar value, so a value of 55
            ' stores 200.
            If chkBrush.Checked = True Then
                .DefFormat_Stamp_Brush_Color = btnBrush_Color.BackColor.ToArgb
                .DefFormat_Stamp_Brush_Alpha = 255 - trbBrushTransparencyPer.Value
            End If
            .DefFormat_Stamp_Pen_Checked = chkPen.Checked
            If chkPen.Checked = True Then
                .DefFormat_Stamp_Pen_Weight = CSng(Val(cboPen_Weight.Text))
                .DefFormat_Stamp_Pen_Color = btnPen_Color.BackColor.ToArgb
                .DefFormat_Stamp_Pen_Alpha = 255 - trbPenTransparencyPer.Value
            End If
        End With


        Dim InfoMessage As String
        InfoMessage = ""
        InfoMessage += vbCrLf + "フォント=" + useFont_Name.Text + "(" + cboFont_Size.Text + "px)"
        ' Summarises the saved format in the same wording the radio buttons imply. If neither of
        ' the first two buttons is checked, the third one's label (bottom or right) is reported.
        InfoMessage += vbCrLf + If(chkFont_V.Checked, "縦書き(" + If(rdoAlignLeft_VAlignTop.Checked, "上", If(rdoAlignCenter_VAlignMiddle.Checked, "中央", "下")) + "揃え)", _
                                                 "横書き(" + If(rdoAlignLeft_VAlignTop.Checked, "左", If(rdoAlignCenter_VAlignMiddle.Checked, "中央", "右")) + "揃え)")
        InfoMessage += vbCrLf + "塗潰し" + _
            If(chkBrush.Checked, _
               " 色=RGB(" + btnBrush_Color.BackColor.R.ToString + "," + _
                            btnBrush_Color.BackColor.G.ToString + "," + _
                            btnBrush_Color.BackColor.B.ToString + _
                            If(AppState.AlphaFromTransparency, ",Alpha=" + (255 - trbBrushTransparencyPer.Value).ToString, "") + _
               ")", _
               "なし")
        InfoMessage += vbCrLf + "縁取り" + _
            If(chkPen.Checked, _
               " 色=RGB(" + btnPen_Color.BackColor.R.ToString + "," + _
                            btnPen_Color.BackColor.G.ToString + "," + _
                            btnPen_Color.BackColor.B.ToString + _
                            If(AppState.AlphaFromTransparency, ",Alpha=" + (255 - trbPenTransparencyPer.Value).ToString, "") + _
               ")、太さ=" + cboPen_Weight.Text, _
               "なし")


        MessageBox.Show("以下の内容を既定の書式として設定しました。" + vbCrLf + InfoMessage, _
                        My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Question _
                        )
    End Sub

    ''' <summary>
    ''' Returns the stamp to its natural measured size for the next OK.
    ''' </summary>
    Private Sub ResetRatioButton_Click(sender As Object, e As EventArgs) Handles ResetRatioButton.Click
        WidthPercent.Value = 100
        HeightPercent.Value = 100
    End Sub

    ''' <summary>
    ''' Works out the natural pixel size of the current text and shows it in the size labels. A font
    ''' size that parses to zero or less, including empty text, leaves the labels unchanged.
    ''' </summary>
    Private Sub MeasureTextSize()
        If CSng(Val(cboFont_Size.Text)) <= 0 Then Exit Sub

        Dim f As Font
        Dim s As New Size

        ' Measures with the real font size, not the clamped preview size, through a throwaway 1×1
        ' bitmap's Graphics. A width of 0 in MeasureString means no wrapping limit. Vertical text
        ' uses right-to-left vertical layout, so its columns run down and leftward.
        f = New Font(useFont_Name.Text, CSng(Val(cboFont_Size.Text)), FontStyle.Regular, GraphicsUnit.Pixel)
        Dim sf As New StringFormat
        With sf
            If chkFont_V.Checked Then
                .FormatFlags = StringFormatFlags.DirectionRightToLeft Or StringFormatFlags.DirectionVertical
            End If
        End With
        Dim bmpDummy As New Bitmap(1, 1)
        Dim objDummyGr As Graphics

        objDummyGr = Graphics.FromImage(bmpDummy)
        Dim fSize As SizeF = objDummyGr.MeasureString(txtText.Text, f, 0, sf)
        objDummyGr.Dispose() : objDummyGr = Nothing
        bmpDummy.Dispose() : bmpDummy = Nothing
        f.Dispose() : f = Nothing
        sf.Dispose() : sf = Nothing

        ' Adds 10 px of margin plus twice the pen weight when an outline is on. For example, a
        ' measured 120×40 with a 3 px pen gives 136×56.
        Dim margin As Integer = 10 + CInt(IIf(chkPen.Checked, Val(cboPen_Weight.Text) * 2, 0))
        s = New Size(CInt(fSize.Width + margin), CInt(fSize.Height + margin))

        WidthValueLabel.Text = s.Width.ToString("0 px")
        HeightValueLabel.Text = s.Height.ToString("0 px")

    End Sub

    ''' <summary>
    ''' Expands the size panel: the window and its minimum width grow by _splitWidth, and the
    ''' splitter moves left by the same amount so the extra space goes to Panel2. The labels are
    ''' re-measured first, because typing is not measured while the panel is closed.
    ''' </summary>
    Private Sub OpenIconPicture_Click(sender As Object, e As EventArgs) Handles OpenIconPicture.Click
        Me.MeasureTextSize()

        Me.Width = Me.Width + _splitWidth
        Me.MinimumSize = New System.Drawing.Size(Me.MinimumSize.Width + _splitWidth, Me.MinimumSize.Height)
        Me.MainSplit.SplitterDistance = Me.MainSplit.SplitterDistance - _splitWidth
        Me.MainSplit.Panel2.Enabled = True

        Me.OpenIconPicture.Visible = False
    End Sub

    Private Sub OpenIconPicture_MouseEnter(sender As Object, e As EventArgs) Handles OpenIconPicture.MouseEnter
        Me.OpenIconPicture.Image = Global.PanelImages.ImageResources.PosAndSizeOpenHover
    End Sub


    Private Sub OpenIconPicture_MouseLeave(sender As Object, e As EventArgs) Handles OpenIconPicture.MouseLeave
        Me.OpenIconPicture.Image = Global.PanelImages.ImageResources.PosAndSizeOpenNormal
    End Sub

    ''' <summary>
    ''' Undoes OpenIconPicture_Click in reverse order. The splitter moves back and the minimum width
    ''' shrinks before the window narrows, so the form is never narrower than its minimum size.
    ''' </summary>
    Private Sub CloseIconPicture_Click(sender As Object, e As EventArgs) Handles CloseIconPicture.Click
        Me.MainSplit.SplitterDistance = Me.MainSplit.SplitterDistance + _splitWidth
        Me.MinimumSize = New System.Drawing.Size(Me.MinimumSize.Width - _splitWidth, Me.MinimumSize.Height)
        Me.Width = Me.Width - _splitWidth
        Me.MainSplit.Panel2.Enabled = False

        Me.OpenIconPicture.Visible = True
    End Sub
    Private Sub CloseIconPicture_MouseEnter(sender As Object, e As EventArgs) Handles CloseIconPicture.MouseEnter
        Me.CloseIconPicture.Image = Global.PanelImages.ImageResources.PosAndSizeCloseHover
    End Sub


    Private Sub CloseIconPicture_MouseLeave(sender As Object, e As EventArgs) Handles CloseIconPicture.MouseLeave
        Me.CloseIconPicture.Image = Global.PanelImages.ImageResources.PosAndSizeCloseNormal
    End Sub
    ''' <summary>
    ''' Shows the transparency percentage next to the trackbar. The stored alpha is 255 minus this
    ''' value.
    ''' </summary>
    Private Sub trbBrushTransparencyPer_ValueChanged(sender As Object, e As EventArgs) Handles trbBrushTransparencyPer.ValueChanged
        Me.BrushTransparencyValue.Text = "(" + Me.trbBrushTransparencyPer.Value.ToString + "%)"
    End Sub

    Private Sub trbPenTransparencyPer_ValueChanged(sender As Object, e As EventArgs) Handles trbPenTransparencyPer.ValueChanged
        Me.PenTransparencyValue.Text = "(" + Me.trbPenTransparencyPer.Value.ToString + "%)"
    End Sub

End Class
