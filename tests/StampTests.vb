''' <summary>
''' The stamp dialogs and the stamp list window, shown and clicked as MainForm uses them.
''' </summary>
Public Class StampTests

    ''' <summary>
    ''' Depth-first search of the control tree: each child's own name is checked before its children
    ''' are searched, so the first match in that order wins. It returns Nothing when no control at
    ''' any depth has the name, and DirectCast throws if the match is not a T.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        For Each c As Control In parent.Controls
            Dim found As Control = If(c.Name = name, c, Find(Of T)(c, name))
            If found IsNot Nothing Then Return DirectCast(found, T)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Any pixel with alpha above zero counts as ink, so a fully transparent image returns False.
    ''' The DirectCast throws if the image is not a Bitmap.
    ''' </summary>
    Private Shared Function Inked(ByVal image As Image) As Boolean
        Dim bmp As Bitmap = DirectCast(image, Bitmap)
        For x As Integer = 0 To bmp.Width - 1
            For y As Integer = 0 To bmp.Height - 1
                If bmp.GetPixel(x, y).A > 0 Then Return True
            Next
        Next
        Return False
    End Function

    <Fact>
    Public Sub TextDialogAddsAStampAndEditsIt()
        DocumentTests.NewDocument(400, 400)
        Dim item As c_Item
        ' Show runs the form's Load before the fields are filled, so the values typed below
        ' replace whatever defaults Load puts in. OK must then set DialogResult and expose the
        ' built stamp through Item.
        Using dlg As New StampTextDialog3
            dlg.Show()
            Find(Of TextBox)(dlg, "txtText").Text = "ABC"
            Find(Of Control)(dlg, "useFont_Name").Text = "DejaVu Serif"
            ' The combo shows a " px" suffix, but the item stores a plain 40.0F, so the dialog
            ' takes the number out of the text.
            Find(Of ComboBox)(dlg, "cboFont_Size").Text = "40 px"
            Find(Of CheckBox)(dlg, "chkPen").Checked = True
            Find(Of ComboBox)(dlg, "cboPen_Weight").Text = "3 px"
            Find(Of Button)(dlg, "btnOK").PerformClick()
            Assert.Equal(DialogResult.OK, dlg.DialogResult)
            item = dlg.Item
        End Using
        Assert.Equal("ABC", item.TextInfo.Text)
        Assert.Equal("DejaVu Serif", item.TextInfo.Font_Name)
        Assert.Equal(40.0F, item.TextInfo.Font_Size)
        Assert.Equal(c_Item.PenStyle.ge_Pen_Type.Solid, item.PenInfo.Type)
        Assert.Equal(3.0F, item.PenInfo.Weight)
        ' A new stamp is sized to its measured text, which means no width scaling.
        Assert.Equal(item.TextSize(), item.SizePixel)
        ' MainForm places, renders and adds it.
        item.CPosPixel = New Point(200, 200)
        item.Render()
        AppState.Document.Items.Add(item)
        ' Ink in MetaImage proves that Render drew the text and the pen outline.
        Assert.True(Inked(item.MetaImage))

        Using dlg As New StampTextDialog3
            ' Edit mode with Item set before Show makes the dialog load its fields from the stamp,
            ' which the asserts read back; the weight comes back as "3 px".
            dlg.Mode = StampTextDialog3.EditMode.Edit
            dlg.Item = item
            dlg.Show()
            Assert.Equal("ABC", Find(Of TextBox)(dlg, "txtText").Text)
            Assert.Equal("DejaVu Serif", Find(Of Control)(dlg, "useFont_Name").Text)
            Assert.Equal("3 px", Find(Of ComboBox)(dlg, "cboPen_Weight").Text)
            Find(Of TextBox)(dlg, "txtText").Text = "ABCD"
            Find(Of CheckBox)(dlg, "chkPen").Checked = False
            ' A width of 200 percent scales only the width; the height stays at the text height,
            ' as checked below.
            dlg.WidthPercentBox.Value = 200
            Find(Of Button)(dlg, "btnOK").PerformClick()
        End Using
        ' The edit changes the same object in place, and it is still the first stamp, at index 1.
        Assert.Same(item, AppState.Document.Items(1))
        Assert.Equal("ABCD", item.TextInfo.Text)
        ' Unchecking chkPen stores the null pen type rather than keeping the previous Solid.
        Assert.Equal(c_Item.PenStyle.ge_Pen_Type.null, item.PenInfo.Type)
        ' For example, a measured text width of 60 gives 60 × 200 / 100 = 120.
        Assert.Equal(item.TextSize().Width * 2, item.SizePixel.Width)
        Assert.Equal(item.TextSize().Height, item.SizePixel.Height)
    End Sub

    <Fact>
    Public Sub ListWindowRowsFollowTheOrderAndItsXFieldMovesTheStamp()
        DocumentTests.NewDocument(400, 400)
        ' Both stamps share one position, are sized to their text, and are added A then B, so row
        ' order mirrors Items order.
        Dim a As c_Item = DocumentTests.TextItem("A"), b As c_Item = DocumentTests.TextItem("B")
        For Each item As c_Item In {a, b}
            item.CPosPixel = New Point(100, 100)
            item.SizePixel = item.TextSize()
            item.Render()
            AppState.Document.Items.Add(item)
        Next
        Using list As New StampListForm
            Dim changed As Integer = 0, reordered As Integer = 0
            AddHandler list.StampChanged, Sub(s, e) changed += 1
            AddHandler list.OrderChanged, Sub(s, e) reordered += 1
            list.Show()
            ' Row 0 is the paper entry; row n after it holds Items(n).
            list.fe_UpdateList()
            Dim rows As ListBox = Find(Of ListBox)(list, "lsbStamp")
            Assert.Equal({"用紙", "A", "B"}, rows.Items.Cast(Of String)())

            ' Selecting a row marks the matching stamp as Selected.
            rows.SelectedIndex = 2
            Assert.True(b.Selected)
            ' The Last button moves the selected stamp to Items(1) and raises OrderChanged once.
            ' It also rebuilds the rows and keeps the selection on the moved stamp, now at row 1.
            Find(Of ToolStrip)(list, "tspOrder").Items("tspOrder_Last").PerformClick()
            Assert.Equal(1, reordered)
            Assert.Same(b, AppState.Document.Items(1))
            Assert.Equal({"用紙", "B", "A"}, rows.Items.Cast(Of String)())
            Assert.Equal(1, rows.SelectedIndex)

            ' Row 2 now holds A. The counter is reset, so only events from the X change below are
            ' counted.
            rows.SelectedIndex = 2
            changed = 0
            ' Only the selected stamp moves: its X goes from 100 to 150, Y is untouched, and
            ' StampChanged fires once.
            list.XcNumeric.Value = 150
            Assert.Equal(New Point(150, 100), a.CPosPixel)
            Assert.Equal(New Point(100, 100), b.CPosPixel)
            Assert.Equal(1, changed)
        End Using
    End Sub

    <Fact>
    Public Sub SavedDefaultFormatShowsInTheNextAddDialog()
        ' The Finally runs even when an assertion fails, and reloading My.Settings drops the
        ' in-memory settings changes made by the saved default.
        Try
            Using dlg As New StampTextDialog3
                dlg.Show()
                Find(Of Control)(dlg, "useFont_Name").Text = "DejaVu Serif"
                Find(Of ComboBox)(dlg, "cboFont_Size").Text = "55 px"
                Find(Of CheckBox)(dlg, "chkPen").Checked = True
                Find(Of ComboBox)(dlg, "cboPen_Weight").Text = "4 px"
                Find(Of TrackBar)(dlg, "trbPenTransparencyPer").Value = 30
                ' The click is made through Answer with OK, the same way the other tests answer
                ' the prompts an action raises.
                MainFormTests.Answer(DialogResult.OK, AddressOf dlg.SaveDefaultItem.PerformClick)
            End Using
            ' A fresh add dialog must start from the saved default: font, size, pen state, weight
            ' and pen transparency 30.
            Using dlg As New StampTextDialog3
                dlg.Show()
                Assert.Equal("DejaVu Serif", Find(Of Control)(dlg, "useFont_Name").Text)
                Assert.Equal("55 px", Find(Of ComboBox)(dlg, "cboFont_Size").Text)
                Assert.True(Find(Of CheckBox)(dlg, "chkPen").Checked)
                Assert.Equal("4 px", Find(Of ComboBox)(dlg, "cboPen_Weight").Text)
                Assert.Equal(30, Find(Of TrackBar)(dlg, "trbPenTransparencyPer").Value)
            End Using
        Finally
            My.Settings.Reload()
        End Try
    End Sub

    <Fact>
    Public Sub DroppedPictureAnsweredYesIsAStampWhoseOutlineTransparencyAndShapeTheImageFormSets()
        ' Two temporary files hold flat images: a 400 by 300 blue background and a 100 by 80 red
        ' picture.
        Dim background As String = IO.Path.GetTempFileName(), picture As String = IO.Path.GetTempFileName()
        DocumentTests.Flat(400, 300, Color.Blue).Save(background)
        DocumentTests.Flat(100, 80, Color.Red).Save(picture)
        AppState.Document = New c_Data
        Using form As New MainForm
            form.Show()
            ' The first drop becomes the background. The second, answered Yes, is added as a
            ' stamp, so Items holds exactly one.
            MainFormTests.Drop(form, background)
            MainFormTests.Answer(DialogResult.Yes, Sub() MainFormTests.Drop(form, picture))
            Assert.Equal(1, AppState.Document.Items.Count)
            Dim item As c_Item = AppState.Document.Items(1)
            ' MainForm opens it on edit and renders after OK.
            Using dlg As New StampImageForm
                dlg.Item = item
                dlg.Show()
                ' This sets a rectangle shape, a lime outline and 50 percent brush transparency.
                dlg.RectangleTypeButton.PerformClick()
                Find(Of CheckBox)(dlg, "chkPen").Checked = True
                Find(Of Button)(dlg, "btnPen_Color").BackColor = Color.Lime
                Find(Of TrackBar)(dlg, "trbBrushTransparencyPer").Value = 50
                Find(Of Button)(dlg, "btnOK").PerformClick()
            End Using
            item.Render()
            Dim bmp As Bitmap = DirectCast(item.MetaImage, Bitmap)
            Dim middle As Integer = bmp.Height \ 2
            ' The first column with nonzero alpha in the middle row is the outline's left edge,
            ' which must be pure lime.
            Dim edge As Integer = Enumerable.Range(0, bmp.Width).First(Function(x) bmp.GetPixel(x, middle).A > 0)
            Assert.Equal(Color.Lime.ToArgb, bmp.GetPixel(edge, middle).ToArgb)
            ' At 50 percent transparency, full alpha 255 becomes about 127, hence the 120 to 135
            ' range at the centre.
            Assert.InRange(bmp.GetPixel(bmp.Width \ 2, middle).A, 120, 135)
            ' A rectangle keeps the corner of the picture, which an ellipse cuts off.
            Assert.True(bmp.GetPixel(bmp.Width \ 10, bmp.Height \ 10).R > 200)
            ' Close is run through Answer with No so the prompt it raises does not block the test.
            MainFormTests.Answer(DialogResult.No, AddressOf form.Close)
        End Using
        IO.File.Delete(background)
        IO.File.Delete(picture)
    End Sub

    <Fact>
    Public Sub RightAlignmentMovesTheShortLineRightAndVerticalTextIsDrawn()
        DocumentTests.NewDocument(400, 400)
        ' The short line comes first, so right alignment must push its start past the start of the
        ' long line below.
        Dim item As c_Item = DocumentTests.TextItem("AB" & vbCrLf & "ABCDEF")
        item.TextInfo.Align = c_Item.gs_Text.gs_Text_Align.Right
        item.Render()
        Dim bmp As Bitmap = DirectCast(item.MetaImage, Bitmap)
        ' Returns the leftmost column with any ink in the half-height band starting at top. First
        ' throws if the band has no ink at all.
        Dim inkStart = Function(top As Integer) Enumerable.Range(0, bmp.Width).First(Function(x) Enumerable.Range(top, bmp.Height \ 2).Any(Function(y) bmp.GetPixel(x, y).A > 0))
        Assert.True(inkStart(0) > inkStart(bmp.Height \ 2))

        item.TextInfo.Font_V = True
        ' Vertical text must draw something both without and with an outline; the pen name labels
        ' a failure.
        For Each pen As c_Item.PenStyle.ge_Pen_Type In {c_Item.PenStyle.ge_Pen_Type.null, c_Item.PenStyle.ge_Pen_Type.Solid}
            item.PenInfo.Type = pen
            item.Render()
            Assert.True(Inked(item.MetaImage), pen.ToString)
        Next
    End Sub

    <Fact>
    Public Sub FontSizeOfZeroIsHeldAtTheMinimum()
        ' All three dialog types use the same control names, so a single loop drives each of them
        ' through the common Form type.
        For Each dlg As Form In New Form() {New StampTextDialog3, New StampTextDialog, New StampTextForm}
            Using dlg
                dlg.Show()
                Find(Of TextBox)(dlg, "txtText").Text = "ABC"
                Dim size As ComboBox = Find(Of ComboBox)(dlg, "cboFont_Size")
                size.Text = "0"
                ' Validation clamps the size: the 0 typed above becomes the 3 px minimum, and OK
                ' stores 3.0F.
                dlg.ValidateChildren()
                Assert.Equal("3 px", size.Text)
                Find(Of Button)(dlg, "btnOK").PerformClick()
                ' Item is read as a non-public instance field by reflection rather than through a
                ' typed member.
                Dim item As c_Item = CType(dlg.GetType().GetField("Item", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dlg), c_Item)
                Assert.Equal(3.0F, item.TextInfo.Font_Size)
            End Using
        Next
    End Sub

End Class
