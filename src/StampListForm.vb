''' <summary>
''' Edits the stamps of AppState.Document through a list and a set of numeric fields. Row 0 of the
''' list stands for the paper, and rows 1 to Count map one-to-one onto Items(1) to Items(Count), so
''' a row index is used directly as an item index, with the last row as the front stamp. Picking a
''' row copies the selection into the document and loads the fields through fe_Set. Editing a field
''' goes through fe_Apply, which writes every field back into the stamp, renders it and raises
''' StampChanged. The order and delete buttons change Items, rebuild the list with fe_UpdateList and
''' raise OrderChanged, while mflgUpdating makes the change handlers ignore values the code sets
''' itself.
''' </summary>
Public Class StampListForm

    '更新中フラグ
    Private mflgUpdating As Boolean = False

    'イベントの定義
    Friend Delegate Sub OrderChangedHandler(ByVal sender As Object, ByVal e As EventArgs)
    Friend Delegate Sub StampChangedHandler(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Both events pass Nothing as e, so listeners must not read it.
    ''' </summary>
    Friend Event OrderChanged As OrderChangedHandler
    Friend Event StampChanged As StampChangedHandler

    'コンストラクタ
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        AddHandler Me.lsbStamp.SelectedIndexChanged, AddressOf Me.lsbStamp_SelectedIndexChanged
        ' These handlers are attached only after InitializeComponent, so values the designer sets
        ' while building the form never reach fe_Apply.
        AddHandler Me.XcNumeric.ValueChanged, AddressOf Me.XcNumeric_ValueChanged
        AddHandler Me.YcNumeric.ValueChanged, AddressOf Me.YcNumeric_ValueChanged
        AddHandler Me.WidthNumeric.ValueChanged, AddressOf Me.WidthNumeric_ValueChanged
        AddHandler Me.HeightNumeric.ValueChanged, AddressOf Me.HeightNumeric_ValueChanged
        AddHandler Me.AngleNumeric.ValueChanged, AddressOf Me.AngleNumeric_ValueChanged
        AddHandler Me.btnSizeReset.Click, AddressOf Me.btnSizeReset_Click
        AddHandler Me.HeightPerNumeric.ValueChanged, AddressOf Me.HeightPerNumeric_ValueChanged
        AddHandler Me.WidthPerNumeric.ValueChanged, AddressOf Me.WidthPerNumeric_ValueChanged
    End Sub

#Region "一覧と入力欄"

    ''' <summary>
    ''' Rebuilds the rows: 用紙 first, then Items(1) to Items(Count). The row of the document's
    ''' selected stamp, or row 0 while the paper frame is edited, is selected again.
    ''' </summary>
    Friend Sub fe_UpdateList()
        ' Clearing, refilling and reselecting raise SelectedIndexChanged; the flag stops that
        ' handler from clearing the document's selection while the rows are rebuilt.
        mflgUpdating = True
        Me.lsbStamp.Items.Clear()
        Me.lsbStamp.Items.Add("用紙")
        ' A selected stamp overrides the paper row, and if several are marked selected the last
        ' one wins; with neither, the list ends with no row (-1).
        Dim iRow As Integer = If(AppState.Document.IsReady, 0, -1)
        For i As Integer = 1 To AppState.Document.Items.Count
            Dim item As c_Item = AppState.Document.Items(i)
            ' Line breaks become spaces so a row stays on one line; an image is labelled by its
            ' 1-based position, e.g. the third item shows as 画像3.
            Me.lsbStamp.Items.Add(If(item.Type = c_Item.ge_Item_Type.Text, item.TextInfo.Text.Replace(vbCrLf, " "), "画像" & i.ToString))
            If item.Selected Then iRow = i
        Next
        Me.lsbStamp.SelectedIndex = iRow
        mflgUpdating = False
        Me.fe_Set()
    End Sub

    ''' <summary>
    ''' Shows the selected stamp in the fields. Row 0 and no selection disable the fields and the
    ''' order buttons.
    ''' </summary>
    Friend Sub fe_Set()
        Dim iRow As Integer = Me.lsbStamp.SelectedIndex
        Me.grbPosition.Enabled = (iRow > 0)
        Me.tspOrder.Enabled = (iRow > 0)
        If iRow <= 0 Then Return
        ' The front stamp cannot go further forward, nor the back one further back.
        Me.tspOrder_Top.Enabled = (iRow < AppState.Document.Items.Count)
        Me.tspOrder_Front.Enabled = Me.tspOrder_Top.Enabled
        Me.tspOrder_Back.Enabled = (iRow > 1)
        Me.tspOrder_Last.Enabled = Me.tspOrder_Back.Enabled

        ' Row and item indexes match because row 0 is the paper.
        Dim item As c_Item = AppState.Document.Items(iRow)
        Dim natural As Size = fe_NaturalSize(item)
        ' Without the flag, setting XcNumeric would run fe_Apply while the other fields still held
        ' the previous stamp's values, writing them into this stamp.
        mflgUpdating = True
        Me.XcNumeric.Value = item.CPosPixel.X
        Me.YcNumeric.Value = item.CPosPixel.Y
        Me.WidthNumeric.Value = item.SizePixel.Width
        Me.HeightNumeric.Value = item.SizePixel.Height
        Me.WidthPerNumeric.Value = fe_Percent(Me.WidthPerNumeric, item.SizePixel.Width, natural.Width)
        Me.HeightPerNumeric.Value = fe_Percent(Me.HeightPerNumeric, item.SizePixel.Height, natural.Height)
        Me.AngleNumeric.Value = CDec(item.Angle)
        mflgUpdating = False
    End Sub

    ''' <summary>
    ''' 100 % size: the picture's size for an image stamp, the measured text for a text stamp.
    ''' </summary>
    Private Function fe_NaturalSize(ByVal item As c_Item) As Size
        Return If(item.Type = c_Item.ge_Item_Type.Text, item.TextSize(), item.SourceImage.Size)
    End Function

    ''' <summary>
    ''' A size as a percent of the 100 % size, kept inside the percent field's range.
    ''' </summary>
    Private Shared Function fe_Percent(ByVal box As UnitNumericUpDown, ByVal size As Integer, ByVal natural As Integer) As Decimal
        ' The percent is size*100/natural, clamped to the field's range, e.g. width 150 of a
        ' natural 200 gives 75; a natural size of 0 makes the quotient infinite or NaN, which CDec
        ' rejects with an exception.
        Return Math.Min(box.MaximumValue, Math.Max(box.MinimumValue, CDec(size * 100 / natural)))
    End Function

    Private Sub lsbStamp_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If mflgUpdating Then Return

        Dim iRow As Integer = Me.lsbStamp.SelectedIndex
        AppState.Document.Items.ClearSelection()
        ' Paper editing and stamp selection are exclusive: row 0 sets IsReady with no stamp
        ' selected, a stamp row clears IsReady, and no row clears both.
        If iRow > 0 Then AppState.Document.Items(iRow).Selected = True
        AppState.Document.IsReady = (iRow = 0)
        Me.fe_Set()

        RaiseEvent StampChanged(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Each field handler passes its sender on so fe_Apply knows which linked field to recompute.
    ''' </summary>
    Private Sub XcNumeric_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Me.fe_Apply(sender)
    End Sub

    Private Sub YcNumeric_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Me.fe_Apply(sender)
    End Sub

    Private Sub WidthNumeric_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Me.fe_Apply(sender)
    End Sub

    Private Sub HeightNumeric_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Me.fe_Apply(sender)
    End Sub

    Private Sub AngleNumeric_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Me.fe_Apply(sender)
    End Sub

    Private Sub WidthPerNumeric_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Me.fe_Apply(sender)
    End Sub

    Private Sub HeightPerNumeric_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Me.fe_Apply(sender)
    End Sub

    Private Sub btnSizeReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each percent field writes its size through fe_Apply.
        Me.WidthPerNumeric.Value = 100
        Me.HeightPerNumeric.Value = 100
    End Sub

    ''' <summary>
    ''' Writes the fields into the selected stamp and renders it. A size field sets its percent
    ''' field and a percent field its size field.
    ''' </summary>
    Private Sub fe_Apply(ByVal sender As Object)
        ' Row 0 and no selection have no stamp to write.
        If mflgUpdating OrElse Me.lsbStamp.SelectedIndex <= 0 Then Return

        Dim item As c_Item = AppState.Document.Items(Me.lsbStamp.SelectedIndex)
        Dim natural As Size = fe_NaturalSize(item)
        ' The flag keeps the linked field set below from re-entering fe_Apply and rounding the
        ' typed value back; Decimal Math.Round rounds halves to even, e.g. 33 % of a natural 50 is
        ' 16.5 and gives 16.
        mflgUpdating = True
        If sender Is Me.WidthPerNumeric Then Me.WidthNumeric.Value = Math.Round(natural.Width * Me.WidthPerNumeric.Value / 100)
        If sender Is Me.HeightPerNumeric Then Me.HeightNumeric.Value = Math.Round(natural.Height * Me.HeightPerNumeric.Value / 100)
        If sender Is Me.WidthNumeric Then Me.WidthPerNumeric.Value = fe_Percent(Me.WidthPerNumeric, CInt(Me.WidthNumeric.Value), natural.Width)
        If sender Is Me.HeightNumeric Then Me.HeightPerNumeric.Value = fe_Percent(Me.HeightPerNumeric, CInt(Me.HeightNumeric.Value), natural.Height)
        mflgUpdating = False

        ' Every field is written, not only the changed one, so the stamp always matches the whole
        ' form; CInt also rounds halves to even.
        item.CPosPixel = New Point(CInt(Me.XcNumeric.Value), CInt(Me.YcNumeric.Value))
        item.SizePixel = New Size(CInt(Me.WidthNumeric.Value), CInt(Me.HeightNumeric.Value))
        item.Angle = CSng(Me.AngleNumeric.Value)
        ' Render runs only after position, size and angle are all set.
        item.Render()

        RaiseEvent StampChanged(Me, Nothing)
    End Sub

#End Region

#Region "重ね順の操作"

    Private Sub tspOrder_Top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tspOrder_Top.Click
        If mflgUpdating Then Return

        ' With no row or the paper row there is no stamp to move.
        If Me.lsbStamp.SelectedIndex = -1 Then Return
        If Me.lsbStamp.SelectedIndex = 0 Then Return

        AppState.Document.Items.MoveToFront(Me.lsbStamp.SelectedIndex)

        ' Taken before the rebuild: the list holds Count+1 rows, so its last index is Count, e.g.
        ' 3 stamps give 4 rows and index 3, where MoveToFront puts the stamp.
        Dim iPos0 As Integer = Me.lsbStamp.Items.Count - 1
        '全項目更新
        Me.fe_UpdateList()
        '選択項目を変更
        Me.lsbStamp.SelectedIndex = iPos0
        '値の反映
        Me.fe_Set()

        RaiseEvent OrderChanged(Me, Nothing)
    End Sub

    Private Sub tspOrder_Front_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tspOrder_Front.Click
        If mflgUpdating Then Return

        If Me.lsbStamp.SelectedIndex = -1 Then Return
        If Me.lsbStamp.SelectedIndex = 0 Then Return

        AppState.Document.Items.MoveForward(Me.lsbStamp.SelectedIndex)

        ' One step toward the front is one row down, e.g. row 3 becomes row 4; the last row stays.
        Dim iPos0 As Integer = Math.Min(Me.lsbStamp.SelectedIndex + 1, AppState.Document.Items.Count)
        '全項目更新
        Me.fe_UpdateList()
        '選択項目を変更
        Me.lsbStamp.SelectedIndex = iPos0
        '値の反映
        Me.fe_Set()

        RaiseEvent OrderChanged(Me, Nothing)
    End Sub

    Private Sub tspOrder_Back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tspOrder_Back.Click
        If mflgUpdating Then Return

        If Me.lsbStamp.SelectedIndex = -1 Then Return
        If Me.lsbStamp.SelectedIndex = 0 Then Return

        AppState.Document.Items.MoveBackward(Me.lsbStamp.SelectedIndex)

        ' One step toward the back is one row up, e.g. row 3 becomes row 2; row 1 stays.
        Dim iPos0 As Integer = Math.Max(Me.lsbStamp.SelectedIndex - 1, 1)
        '全項目更新
        Me.fe_UpdateList()
        '選択項目を変更
        Me.lsbStamp.SelectedIndex = iPos0
        '値の反映
        Me.fe_Set()

        RaiseEvent OrderChanged(Me, Nothing)
    End Sub

    Private Sub tspOrder_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tspOrder_Last.Click
        If mflgUpdating Then Return

        If Me.lsbStamp.SelectedIndex = -1 Then Return
        If Me.lsbStamp.SelectedIndex = 0 Then Return

        AppState.Document.Items.MoveToBack(Me.lsbStamp.SelectedIndex)

        ' The back stamp is always Items(1), shown in row 1.
        Dim iPos0 As Integer = 1
        '全項目更新
        Me.fe_UpdateList()
        '選択項目を変更
        Me.lsbStamp.SelectedIndex = iPos0
        '値の反映
        Me.fe_Set()

        RaiseEvent OrderChanged(Me, Nothing)
    End Sub

    Private Sub tspOrder_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        If mflgUpdating Then Return

        If Me.lsbStamp.SelectedIndex = -1 Then Return
        If Me.lsbStamp.SelectedIndex = 0 Then Return

        ' Cancel leaves the document and list untouched.
        If MessageBox.Show("選択中のスタンプを削除します。" & vbCrLf & _
            "続けてよろしいですか？", My.Application.Info.Title, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then
            Return
        End If

        ' The row index is the item index; after removal the rebuilt list selects a row only if a
        ' remaining item is still marked selected.
        AppState.Document.Items.RemoveAt(Me.lsbStamp.SelectedIndex)

        '全項目更新
        Me.fe_UpdateList()
        '値の反映
        Me.fe_Set()

        ' Deletion is reported as an order change, not a stamp change.
        RaiseEvent OrderChanged(Me, Nothing)
    End Sub

#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
