''' <summary>
''' Tool window over AppState.Document.Items. List rows are passed straight to the item methods as
''' indexes; the back of the stack starts at row 1 and the front is the last row.
''' </summary>
Public Class StampListForm

    '更新中フラグ
    Private mflgStaticUpdate As Boolean = False

    'イベントの定義
    Friend Delegate Sub OrderChangedHandler(ByVal sender As Object, ByVal e As EventArgs)
    Friend Delegate Sub StampChangedHandler(ByVal sender As Object, ByVal e As EventArgs)
    Friend Event OrderChanged As OrderChangedHandler
    Friend Event StampChanged As StampChangedHandler

    'コンストラクタ
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        AddHandler Me.lsbStamp.SelectedIndexChanged, AddressOf Me.lsbStamp_SelectedIndexChanged
        AddHandler Me.XcNumeric.ValueChanged, AddressOf Me.XcNumeric_ValueChanged
        AddHandler Me.YcNumeric.ValueChanged, AddressOf Me.YcNumeric_ValueChanged
        AddHandler Me.WidthNumeric.ValueChanged, AddressOf Me.WidthNumeric_ValueChanged
        AddHandler Me.HeightNumeric.ValueChanged, AddressOf Me.HeightNumeric_ValueChanged
        AddHandler Me.AngleNumeric.ValueChanged, AddressOf Me.AngleNumeric_ValueChanged
        AddHandler Me.btnSizeReset.Click, AddressOf Me.btnSizeReset_Click
        AddHandler Me.HeightPerNumeric.ValueChanged, AddressOf Me.HeightPerNumeric_ValueChanged
        AddHandler Me.WidthPerNumeric.ValueChanged, AddressOf Me.WidthPerNumeric_ValueChanged
    End Sub

#Region "重ね順の操作"

    Private Sub tspOrder_Top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tspOrder_Top.Click
        ' Order and delete handlers do nothing while the update flag is set.
        If mflgStaticUpdate Then Return

        If Me.lsbStamp.SelectedIndex = -1 Then Return
        ' Row 0 is never moved or deleted from this window.
        If Me.lsbStamp.SelectedIndex = 0 Then Return

        Dim iPos1 As Integer = Me.lsbStamp.SelectedIndex
        AppState.Document.Items.MoveTopToFore(iPos1)

        ' This is read before the rebuild. The count is unchanged by a move, so the stamp now sits
        ' in the last row, at the very front.
        Dim iPos0 As Integer = Me.lsbStamp.Items.Count - 1
        '全項目更新
        Me.fe_UpdateList()
        '選択項目を変更
        Me.lsbStamp.SelectedIndex = iPos0
        '値の反映
        Me.fe_Set()

        ' This is raised only after the list is rebuilt and the fields refreshed, so listeners see
        ' the new order.
        RaiseEvent OrderChanged(Me, Nothing)
    End Sub

    Private Sub tspOrder_Front_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tspOrder_Front.Click
        If mflgStaticUpdate Then Return

        If Me.lsbStamp.SelectedIndex = -1 Then Return
        If Me.lsbStamp.SelectedIndex = 0 Then Return

        Dim iPos1 As Integer = Me.lsbStamp.SelectedIndex
        AppState.Document.Items.MoveBackToTop(iPos1)

        ' One step toward the front is one row down, e.g. row 3 becomes row 4.
        Dim iPos0 As Integer = Me.lsbStamp.SelectedIndex + 1
        '全項目更新
        Me.fe_UpdateList()
        '選択項目を変更
        Me.lsbStamp.SelectedIndex = iPos0
        '値の反映
        Me.fe_Set()

        RaiseEvent OrderChanged(Me, Nothing)
    End Sub

    Private Sub tspOrder_Back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tspOrder_Back.Click
        If mflgStaticUpdate Then Return

        If Me.lsbStamp.SelectedIndex = -1 Then Return
        If Me.lsbStamp.SelectedIndex = 0 Then Return

        Dim iPos1 As Integer = Me.lsbStamp.SelectedIndex
        AppState.Document.Items.MoveForeToBack(iPos1)

        ' One step toward the back is one row up, e.g. row 3 becomes row 2.
        Dim iPos0 As Integer = Me.lsbStamp.SelectedIndex - 1
        '全項目更新
        Me.fe_UpdateList()
        '選択項目を変更
        Me.lsbStamp.SelectedIndex = iPos0
        '値の反映
        Me.fe_Set()

        RaiseEvent OrderChanged(Me, Nothing)
    End Sub

    Private Sub tspOrder_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tspOrder_Last.Click
        If mflgStaticUpdate Then Return

        If Me.lsbStamp.SelectedIndex = -1 Then Return
        If Me.lsbStamp.SelectedIndex = 0 Then Return

        Dim iPos1 As Integer = Me.lsbStamp.SelectedIndex
        AppState.Document.Items.MoveBackToBottom(iPos1)

        ' Row 1 is the back-most place a stamp can move to, since row 0 stays put.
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
        If mflgStaticUpdate Then Return

        If Me.lsbStamp.SelectedIndex = -1 Then Return
        If Me.lsbStamp.SelectedIndex = 0 Then Return

        If MessageBox.Show("選択中のスタンプを削除します。" & vbCrLf & _
            "続けてよろしいですか？", My.Application.Info.Title, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then
            ' Cancel, or closing the box, leaves the stamp in place.
            Return
        End If

        Dim iPos As Integer = Me.lsbStamp.SelectedIndex
        ' The selection is not set again after the rebuild.
        AppState.Document.Items.RemoveAt(iPos)

        '全項目更新
        Me.fe_UpdateList()
        '値の反映
        Me.fe_Set()

        RaiseEvent OrderChanged(Me, Nothing)
    End Sub

#End Region

End Class
