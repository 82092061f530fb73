''' <summary>
''' Edits the shape, outline and transparency settings of an image stamp held in Item. Load copies
''' the item's stamp type, pen and brush values into the controls while m_changing is set, then
''' enables or disables the outline controls. OK writes the control values back into the same item
''' and closes the form with DialogResult OK. The outline checkbox decides whether the outline
''' controls are enabled. The weight entry is tidied on validation to a step of
''' 1/AppState.PenWeightDivision.
''' </summary>
Public Class StampImageForm

    Friend _isReady As Boolean = False
    ''' <summary>
    ''' Set while code itself writes control values, so the change handlers skip their work during
    ''' that update.
    ''' </summary>
    Private m_changing As Boolean = False
    Private m_selectedPanelIndex As Integer = 0

    ''' <summary>編集する画像スタンプ。ShowDialog の前に設定する</summary>
    Friend Item As c_Item

    Private Const m_minimam_pen_weight As Single = 0.0F
    Private Const m_maximam_pen_weight As Single = 50.0F

    '初期処理
    Sub New()

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        AddHandler Me.Load, AddressOf StampImageForm_Load
        AddHandler btnOK.Click, AddressOf btnOK_Click

    End Sub

    Private Sub StampImageForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Writing Checked and Text below raises CheckedChanged and TextChanged; the flag keeps
        ' those handlers idle, and the enabling is applied once afterwards.
        m_changing = True
        With Item
            Me.RectangleTypeButton.Checked = (.StampInfo.Type = c_Item.gs_Stamp.ge_Stamp_Type.Rectangle)
            Me.EllipseTypeButton.Checked = (.StampInfo.Type = c_Item.gs_Stamp.ge_Stamp_Type.Ellipse)
            Me.chkPen.Checked = (.PenInfo.Type <> c_Item.PenStyle.ge_Pen_Type.null)
            ' A weight of 2.5 shows as "2.5 px" and 3 shows as "3 px".
            Me.cboPen_Weight.Text = .PenInfo.Weight.ToString("0.## px")
            Me.btnPen_Color.BackColor = Color.FromArgb(.PenInfo.Color)
            ' A TrackBar throws ArgumentOutOfRangeException if the stored percentage lies outside
            ' the bar's Minimum to Maximum range.
            Me.trbPenTransparencyPer.Value = .PenInfo.TransparencyPer
            Me.trbBrushTransparencyPer.Value = .BrushInfo.TransparencyPer
        End With
        m_changing = False

        Call SetPenControlsEnabled()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The shape, the outline and the picture's transparency change; the caller renders.
        With Item
            ' Rectangle is stored whenever Ellipse is not checked.
            .StampInfo.Type = If(Me.EllipseTypeButton.Checked, c_Item.gs_Stamp.ge_Stamp_Type.Ellipse, c_Item.gs_Stamp.ge_Stamp_Type.Rectangle)
            ' A checked outline is always saved as Solid; when unchecked, the type becomes null
            ' but the weight, colour and transparency below are still saved.
            .PenInfo.Type = If(Me.chkPen.Checked, c_Item.PenStyle.ge_Pen_Type.Solid, c_Item.PenStyle.ge_Pen_Type.null)
            ' Val reads the leading number and stops at " px", so "2.5 px" gives 2.5; text with no
            ' leading number gives 0.
            .PenInfo.Weight = CSng(Val(Me.cboPen_Weight.Text))
            .PenInfo.Color = Me.btnPen_Color.BackColor.ToArgb
            .PenInfo.TransparencyPer = Me.trbPenTransparencyPer.Value
            .BrushInfo.TransparencyPer = Me.trbBrushTransparencyPer.Value
        End With

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub TypeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RectangleTypeButton.Click, EllipseTypeButton.Click

        ' Sets the checked state of the pair by hand so that only the clicked button stays
        ' checked.
        Me.RectangleTypeButton.Checked = (sender Is Me.RectangleTypeButton)
        Me.EllipseTypeButton.Checked = (sender Is Me.EllipseTypeButton)

    End Sub

    ''' <summary>
    ''' All five outline controls follow the checkbox, so with no outline their values stay as they
    ''' are but cannot be edited.
    ''' </summary>
    Private Sub SetPenControlsEnabled()
        ' 編集

        '縁取りチェックボックス
        Me.cboPen_Weight.Enabled = Me.chkPen.Checked

        Me.btnPen_Color.Enabled = Me.chkPen.Checked

        Me.PenTransparencyPer1Label.Enabled = Me.chkPen.Checked

        Me.PenTransparencyPer2Label.Enabled = Me.chkPen.Checked

        Me.trbPenTransparencyPer.Enabled = Me.chkPen.Checked

    End Sub

    Private Sub btnPen_Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPen_Color.Click

        '事前処理
        Dim colorDlg As New ColorDialog

        With colorDlg

            ' The button's back colour holds the outline colour, so the dialog opens on the
            ' current one.
            .Color = DirectCast(sender, Button).BackColor

            ' The button colour changes only when the dialog returns OK; Cancel keeps the old
            ' colour.
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then

                DirectCast(sender, Button).BackColor = .Color

            End If

        End With

        '後処理
        colorDlg.Dispose()

        colorDlg = Nothing

        GC.Collect()

    End Sub

    Private Sub cboPen_Weight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPen_Weight.TextChanged

        If m_changing = True Then Exit Sub

        Call SetPenControlsEnabled()

    End Sub

    Private Sub chkPen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPen.CheckedChanged

        If m_changing = True Then Exit Sub

        Call SetPenControlsEnabled()

    End Sub

    Private Sub trbBrushTransparencyPer_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbBrushTransparencyPer.ValueChanged

        ' A value of 40 shows as "(40%)".
        Me.BrushTransparencyPer2Label.Text = _
        "(" & Me.trbBrushTransparencyPer.Value.ToString & "%)"

    End Sub

    Private Sub trbPenTransparencyPer_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbPenTransparencyPer.ValueChanged

        Me.PenTransparencyPer2Label.Text = _
        "(" & Me.trbPenTransparencyPer.Value.ToString & "%)"

    End Sub

    Private Sub cboPen_Weight_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPen_Weight.Validated

        '設定途中であれば、終了する
        If m_changing = True Then Exit Sub

        ' The old flag value is kept and put back at the end rather than simply cleared.
        Dim changing As Boolean = m_changing
        ' Writing Text below raises TextChanged and can validate again, so the flag stops those
        ' handlers running during this update.
        m_changing = True

        ' The smallest width is one unit at the current scale, e.g. PenWeightDivision 4 gives 0.25;
        ' Max keeps an empty or zero entry (Val returns 0) at that minimum.
        Dim penWidth_Min As Single = CSng(1 / AppState.PenWeightDivision)
        Dim penWidth As Single = CSng(Math.Max(penWidth_Min, GeometryHelper.RoundToStep(Val(cboPen_Weight.Text), penWidth_Min)))

        ' At scale 1 the minimum step is 1, so whole pixels are shown.
        If AppState.PenWeightDivision = 1 Then
            cboPen_Weight.Text = penWidth.ToString("0 px")

        ElseIf Val(penWidth.ToString("0.00").Substring(penWidth.ToString("0.00").Length - 1, 1)) <> 0 Then
            ' The two-decimal form ends in a nonzero digit, so both decimals are needed; with
            ' division 4, 0.25 shows as "0.25 px".
            cboPen_Weight.Text = penWidth.ToString("0.00 px")

        ElseIf Val(penWidth.ToString("0.0").Substring(penWidth.ToString("0.0").Length - 1, 1)) <> 0 Then
            ' The two-decimal form ends in 0 but the one-decimal form does not; 1.5 gives "1.50",
            ' then "1.5", so it shows as "1.5 px".
            cboPen_Weight.Text = penWidth.ToString("0.0 px")

        Else
            ' Both forms end in zero, as with 2.00 and 2.0, so a whole number is shown as "2 px".
            cboPen_Weight.Text = penWidth.ToString("0 px")
        End If

        ' Handlers are live again once the new text has been written.
        m_changing = changing

    End Sub

End Class
