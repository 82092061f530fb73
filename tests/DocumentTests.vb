Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' The document model: paper sizes, the stamp collection, stamps and the undo/file copy.
''' </summary>
Public Class DocumentTests

    ''' <summary>
    ''' A bitmap of one solid colour, used as background and stamp pictures throughout the tests.
    ''' </summary>
    Friend Shared Function Flat(ByVal width As Integer, ByVal height As Integer, ByVal c As Color) As Bitmap
        Dim bmp As New Bitmap(width, height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(c)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Replaces the shared AppState.Document, which PaperSizeHelper and the canvas read.
    ''' UpdateImage copies the white picture into CurrentImage and fits the frame, so the returned
    ''' document already has a frame.
    ''' </summary>
    Friend Shared Function NewDocument(ByVal width As Integer, ByVal height As Integer) As c_Data
        AppState.Document = New c_Data
        AppState.Document.LoadedImage = Flat(width, height, Color.White)
        AppState.Document.UpdateImage()
        Return AppState.Document
    End Function

    ''' <summary>
    ''' An unplaced text stamp with a solid red brush and no pen, so text size depends only on font
    ''' and text until a test adds a pen.
    ''' </summary>
    Friend Shared Function TextItem(ByVal text As String) As c_Item
        Dim item As New c_Item
        item.Type = c_Item.ge_Item_Type.Text
        item.StampInfo.Type = c_Item.gs_Stamp.ge_Stamp_Type.Text
        item.TextInfo.Text = text
        item.TextInfo.Font_Name = "DejaVu Sans"
        item.TextInfo.Font_Size = 40
        item.BrushInfo.Type = c_Item.gs_Brush.ge_Brush_Type.Solid
        item.BrushInfo.Color = Color.Red.ToArgb()
        item.PenInfo.Type = c_Item.PenStyle.ge_Pen_Type.null
        Return item
    End Function

    <Fact>
    Public Sub PaperSizesFollowTypeAndOrientation()
        Dim doc As New c_Data
        AppState.Document = doc
        ' Each row gives portrait paper width and height, print area width and height, and border
        ' width.
        Dim expected As New Dictionary(Of c_Data.PaperSize, Integer()) From {
            {c_Data.PaperSize.A4C, {210, 210, 140, 140, 25}}, {c_Data.PaperSize.A4, {210, 297, 135, 220, 29}},
            {c_Data.PaperSize.B4C, {257, 257, 180, 180, 29}}, {c_Data.PaperSize.B4, {257, 364, 181, 287, 29}},
            {c_Data.PaperSize.A3C, {297, 297, 220, 220, 29}}, {c_Data.PaperSize.A3, {297, 420, 221, 343, 29}},
            {c_Data.PaperSize.A2C, {420, 420, 343, 343, 29}}, {c_Data.PaperSize.A2, {420, 594, 344, 517, 29}},
            {c_Data.PaperSize.A2NC, {432, 432, 365, 365, 24}}, {c_Data.PaperSize.A2N, {432, 610, 366, 543, 24}}}
        For Each pair In expected
            doc.PaperType = pair.Key
            doc.PaperOrientation = c_Data.ge_PaperOrientation.Portrait
            Assert.Equal(New Size(pair.Value(0), pair.Value(1)), PaperSizeHelper.GetPaperSize())
            Assert.Equal(New Size(pair.Value(2), pair.Value(3)), PaperSizeHelper.GetPrintAreaSize())
            Assert.Equal(CSng(pair.Value(4)), PaperSizeHelper.GetBorderWidth())
            ' Landscape puts the longer side first; for the square sizes both sides are equal.
            doc.PaperOrientation = c_Data.ge_PaperOrientation.Landscape
            Dim wide As Size = PaperSizeHelper.GetPaperSize()
            Assert.Equal(Math.Max(pair.Value(0), pair.Value(1)), wide.Width)
            Assert.Equal(Math.Min(pair.Value(0), pair.Value(1)), wide.Height)
        Next
    End Sub

    <Fact>
    Public Sub NewBackgroundPlacesTheFrameWithThePapersProportions()
        Dim doc As c_Data = NewDocument(1000, 500)
        Assert.True(doc.HasImage)
        ' A4C is square: the frame is 500×500, centred.
        Assert.Equal(New Size(500, 500), doc.PaperSizePixel)
        Assert.Equal(New Point(250, 0), doc.PaperPosPixel)
        doc.PaperType = c_Data.PaperSize.A4
        doc.PaperOrientation = c_Data.ge_PaperOrientation.Landscape
        ' Landscape A4 is 297×210. The height limits the rate at 500/210, so the width is
        ' floor(297×2.381) = 707, and 707/500 matches 297/210 to two places.
        doc.FitPaperFrame()
        Assert.Equal(500, doc.PaperSizePixel.Height)
        Assert.Equal(297.0 / 210.0, doc.PaperSizePixel.Width / doc.PaperSizePixel.Height, 2)
        ' A new document has no CurrentImage until UpdateImage runs.
        Assert.False(New c_Data().HasImage)
    End Sub

    <Fact>
    Public Sub StampOrderFollowsTheListWindowsMoves()
        NewDocument(400, 400)
        Dim items As c_Items = AppState.Document.Items
        Dim names As New List(Of c_Item)
        For i As Integer = 1 To 4
            names.Add(items.AddItem(New Point(i * 10, 10), New Size(20, 20), c_Item.gs_Stamp.ge_Stamp_Type.Rectangle,
                                    Flat(20, 20, Color.Blue), 0, c_Item.PenStyle.ge_Pen_Type.null, 1, 0, 0))
        Next
        ' Back is row 1, front is row Count.
        Assert.Same(names(0), items(1))
        Assert.Same(names(3), items(4))
        ' Traced from [0,1,2,3]: row 2 (names 1) moves to the end, giving [0,2,3,1]. Row 3 (names
        ' 3) then goes to the back, giving [3,0,2,1]. MoveForward(1) swaps rows 1 and 2, and
        ' MoveBackward(4) swaps rows 4 and 3.
        items.MoveToFront(2)
        Assert.Equal({names(0), names(2), names(3), names(1)}, {items(1), items(2), items(3), items(4)})
        items.MoveToBack(3)
        Assert.Equal({names(3), names(0), names(2), names(1)}, {items(1), items(2), items(3), items(4)})
        items.MoveForward(1)
        Assert.Equal({names(0), names(3), names(2), names(1)}, {items(1), items(2), items(3), items(4)})
        items.MoveBackward(4)
        Assert.Equal({names(0), names(3), names(1), names(2)}, {items(1), items(2), items(3), items(4)})
        ' The ends stay put.
        items.MoveForward(4)
        items.MoveBackward(1)
        Assert.Same(names(0), items(1))
        Assert.Same(names(2), items(4))
        ' Removes row 2, names(3), from [0,3,1,2].
        items.RemoveAt(2)
        Assert.Equal(3, items.Count)
        Assert.Equal({names(0), names(1), names(2)}, {items(1), items(2), items(3)})
        items(1).Selected = True
        items.ClearSelection()
        Assert.False(items(1).Selected)
    End Sub

    <Fact>
    Public Sub HandlesAndBoundsFollowTheAngle()
        Dim item As New c_Item
        item.CPosPixel = New Point(100, 100)
        item.SizePixel = New Size(100, 50)
        ' Centre (100,100), size 100×50. Handle numbers follow a numeric keypad: 1 bottom-left, 9
        ' top-right, 8 top centre, 6 right centre. Handle 5 is expected at (0,0), not at the
        ' centre.
        Assert.Equal(New Point(50, 125), item.GetHandlePosition(1))
        Assert.Equal(New Point(150, 75), item.GetHandlePosition(9))
        Assert.Equal(New Point(100, 75), item.GetHandlePosition(8))
        Assert.Equal(New Point(0, 0), item.GetHandlePosition(5))
        Assert.Equal(New Size(100, 50), item.RotatedBounds())
        item.Angle = 90
        ' Clockwise on the screen: the right-hand edge centre turns to below the centre.
        Assert.Equal(New Point(100, 150), item.GetHandlePosition(6))
        Assert.Equal(New Size(50, 100), item.RotatedBounds())
        item.Angle = 45
        ' At 45 degrees each side of the bounds is (100+50)×0.7071 ≈ 106.
        Assert.Equal(New Size(106, 106), item.RotatedBounds())
    End Sub

    <Fact>
    Public Sub TextAndShapeStampsRender()
        NewDocument(400, 400)
        Dim text As c_Item = TextItem("AB")
        Dim plain As Size = text.TextSize()
        Assert.True(plain.Width > 20 AndAlso plain.Height > 20)
        text.PenInfo.Type = c_Item.PenStyle.ge_Pen_Type.Solid
        text.PenInfo.Weight = 3
        ' A pen of weight 3 adds 2×3 on each axis.
        Assert.Equal(New Size(plain.Width + 6, plain.Height + 6), text.TextSize())
        text.TextInfo.Text = ""
        ' Empty text measures 0×0.
        Assert.Equal(New Size(0, 0), text.TextSize())

        text.TextInfo.Text = "AB"
        text.TextInfo.Margin_Left = 2 : text.TextInfo.Margin_Right = 2
        text.TextInfo.Margin_Top = 2 : text.TextInfo.Margin_Bottom = 2
        text.PenInfo.Weight = 1
        text.Render()
        Assert.NotNull(text.MetaImage)
        Assert.Equal(text.MetaImage.Size, text.MaskImage.Size)
        ' Measured text plus 4 of margins and 2 of pen on each axis.
        Assert.Equal(plain.Width - 10 + 6, text.MetaImage.Width, 1)
        Dim mask As Bitmap = CType(text.MaskImage, Bitmap)
        Assert.Equal(255, CInt(mask.GetPixel(mask.Width \ 2, mask.Height \ 2).A))

        Dim ellipse As c_Item = AppState.Document.Items.AddItem(New Point(50, 50), New Size(100, 60), c_Item.gs_Stamp.ge_Stamp_Type.Ellipse,
                                                                Flat(100, 60, Color.Blue), 40, c_Item.PenStyle.ge_Pen_Type.Solid, 3, Color.Black.ToArgb(), 0)
        ' Canvas = source + 2 + pen weight.
        Assert.Equal(New Size(105, 65), ellipse.MetaImage.Size)
        Dim emask As Bitmap = CType(ellipse.MaskImage, Bitmap)
        ' The corner pixel lies outside the ellipse, so the mask is clear there; the centre
        ' (52,32) is opaque.
        Assert.Equal(0, CInt(emask.GetPixel(1, 1).A))
        Assert.Equal(255, CInt(emask.GetPixel(52, 32).A))
        Dim view As Bitmap = CType(ellipse.MetaImage, Bitmap)
        Dim centre As Color = view.GetPixel(52, 32)
        ' The alpha bound of 200 sits well above 153, which is 60 per cent of 255.
        Assert.True(centre.B > 200 AndAlso centre.A < 200, "40% transparency on the blue picture")

        ' At zoom 2 a pen of 4 is 8 wide around the picture's edge at x = 6, so x = 9 is outline.
        AppState.Zoom = 2
        Try
            Dim framed As c_Item = AppState.Document.Items.AddItem(New Point(50, 50), New Size(100, 60), c_Item.gs_Stamp.ge_Stamp_Type.Rectangle,
                                                                   Flat(100, 60, Color.Blue), 0, c_Item.PenStyle.ge_Pen_Type.Solid, 4, Color.Black.ToArgb(), 0)
            Assert.Equal(Color.Black.ToArgb, CType(framed.MetaImage, Bitmap).GetPixel(9, 66).ToArgb)
        Finally
            ' AppState.Zoom is shared by every test, so it is put back to 1 even when an assertion
            ' fails.
            AppState.Zoom = 1
        End Try
    End Sub

    <Fact>
    Public Sub DocumentSurvivesABinaryCopy()
        Dim doc As c_Data = NewDocument(300, 200)
        doc.PaperType = c_Data.PaperSize.B4
        doc.PaperOrientation = c_Data.ge_PaperOrientation.Landscape
        doc.FitPaperFrame()
        doc.Items.AddItem(New Point(30, 40), New Size(20, 20), c_Item.gs_Stamp.ge_Stamp_Type.Rectangle, Flat(20, 20, Color.Green), 0, c_Item.PenStyle.ge_Pen_Type.null, 1, 0, 0)
        Dim text As c_Item = TextItem("Hi")
        text.CPosPixel = New Point(100, 100)
        text.Render()
        doc.Items.Add(text)

        Dim stream As New MemoryStream()
        Dim formatter As New BinaryFormatter()
        ' LoadedImage is NonSerialized and is not checked. CurrentImage, the frame, both stamps
        ' and the stamp's SourceImage pixels must come back through the formatter.
        formatter.Serialize(stream, doc)
        stream.Position = 0
        Dim copy As c_Data = CType(formatter.Deserialize(stream), c_Data)

        Assert.Equal(c_Data.PaperSize.B4, copy.PaperType)
        Assert.Equal(c_Data.ge_PaperOrientation.Landscape, copy.PaperOrientation)
        Assert.Equal(doc.PaperSizePixel, copy.PaperSizePixel)
        Assert.Equal(doc.PaperPosPixel, copy.PaperPosPixel)
        Assert.Equal(New Size(300, 200), copy.CurrentImage.Size)
        Assert.Equal(2, copy.Items.Count)
        Assert.Equal(New Point(30, 40), copy.Items(1).CPosPixel)
        Assert.Equal(Color.Green.ToArgb(), CType(copy.Items(1).SourceImage, Bitmap).GetPixel(5, 5).ToArgb())
        Assert.Equal("Hi", copy.Items(2).TextInfo.Text)
    End Sub

    <Fact>
    Public Sub ScalerKeepsProportionsAndBlurs()
        ' Rate is min(1000/1200, 800/600) = 0.833, so 1200×600 becomes 1000×500.
        Dim fitted As Image = ImageScaler.ResizeToFit(Flat(1200, 600, Color.Red), 1000, 800)
        Assert.Equal(New Size(1000, 500), fitted.Size)

        Dim source As Bitmap = Flat(20, 20, Color.White)
        Using g As Graphics = Graphics.FromImage(source)
            g.FillRectangle(Brushes.Black, 0, 0, 10, 20)
        End Using
        Dim blurred As Bitmap = CType(ImageScaler.Blur(source, 2), Bitmap)
        ' The source is still black at the edge, so Blur returns a new bitmap and leaves its input
        ' unchanged.
        Assert.Equal(Color.Black.ToArgb(), source.GetPixel(9, 10).ToArgb())
        ' Pixel x 9 is the last black column, so a radius of 2 mixes it with the white beyond; x
        ' 17 is 7 columns from the edge and stays pure white.
        Assert.InRange(CInt(blurred.GetPixel(9, 10).R), 60, 140)
        Assert.Equal(255, CInt(blurred.GetPixel(17, 10).R))
        Dim flatBlur As Bitmap = CType(ImageScaler.BlurLarge(Flat(40, 40, Color.FromArgb(90, 120, 150)), 8), Bitmap)
        Assert.Equal(New Size(40, 40), flatBlur.Size)
        ' A flat colour must keep its green of 120 both in the middle and at the corner (0,0), so
        ' the edges are not darkened by pixels outside the picture.
        Assert.InRange(CInt(flatBlur.GetPixel(20, 20).G), 118, 122)
        Assert.InRange(CInt(flatBlur.GetPixel(0, 0).G), 118, 122)
    End Sub

End Class
