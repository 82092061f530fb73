''' <summary>
''' The canvas as MainForm builds it: a 600×300 yellow background in a 400×400 editor, so the view
''' scale is 0.5 and the picture's top-left is at view (50,125); the square paper frame is
''' (150,0)-(450,300) and a 100×100 blue stamp sits selected at its centre, view (200,200).
''' </summary>
Public Class CanvasTests

    ''' <summary>
    ''' Covers private and static members as well as instance ones, so one set of flags reaches the
    ''' editor's private handlers, the driver's static Keyboard field and its key table.
    ''' </summary>
    Private Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Instance

    ''' <summary>
    ''' Replaces AppState.Document with a fresh one, so each test starts with exactly one stamp;
    ''' clearing IsReady makes the stamp, not the paper frame, the thing the canvas edits.
    ''' </summary>
    Private Shared Function NewEditor(ByRef stamp As c_Item) As FabricImageEditor
        DocumentTests.NewDocument(600, 300).CurrentImage = DocumentTests.Flat(600, 300, Color.Yellow)
        Dim editor As New FabricImageEditor With {.Size = New Size(400, 400)}
        Dim panel As New Panel With {.Dock = DockStyle.Fill}
        Dim form As New Form With {.ClientSize = New Size(400, 400)}
        panel.Controls.Add(editor)
        form.Controls.Add(panel)
        form.Show()
        editor.RebuildBrush()
        Application.DoEvents()
        ' Picture (300,150) maps to view (200,200) at scale 0.5, and the 100-pixel sides span view
        ' 175 to 225.
        stamp = AppState.Document.Items.AddItem(New Point(300, 150), New Size(100, 100), c_Item.gs_Stamp.ge_Stamp_Type.Rectangle,
                                                DocumentTests.Flat(100, 100, Color.Blue), 0, c_Item.PenStyle.ge_Pen_Type.null, 1, 0, 0)
        stamp.Selected = True
        AppState.Document.IsReady = False
        Return editor
    End Function

    ''' <summary>
    ''' Control.ModifierKeys under Mono reads the X11 driver's key table (VK_SHIFT 16, VK_CONTROL 17, VK_MENU 18).
    ''' </summary>
    Private Shared Sub Hold(ByVal keys As Keys)
        Dim board As Object = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("Keyboard", Flags).GetValue(Nothing)
        Dim table() As Byte = CType(board.GetType().GetField("key_state_table", Flags).GetValue(board), Byte())
        ' A held modifier gets &H80 and any other gets 0, so the call with Keys.None clears
        ' whatever an earlier call set.
        table(Keys.ShiftKey) = If((keys And Keys.Shift) = Keys.Shift, CByte(&H80), CByte(0))
        table(Keys.ControlKey) = If((keys And Keys.Control) = Keys.Control, CByte(&H80), CByte(0))
        table(Keys.Menu) = If((keys And Keys.Alt) = Keys.Alt, CByte(&H80), CByte(0))
    End Sub

    ''' <summary>
    ''' There is a single move between down and up. The Finally releases the keys even when a
    ''' handler throws, so a failed drag cannot leave a modifier held for the next test.
    ''' </summary>
    Private Shared Sub Drag(ByVal editor As FabricImageEditor, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, Optional ByVal keys As Keys = Keys.None)
        Hold(keys)
        Try
            Mouse(editor, "Pic1_MouseDown", x1, y1)
            Mouse(editor, "Pic1_MouseMove", x2, y2)
            Mouse(editor, "Pic1_MouseUp", x2, y2)
        Finally
            Hold(Keys.None)
        End Try
    End Sub

    Private Shared Sub Mouse(ByVal editor As FabricImageEditor, ByVal handler As String, ByVal x As Integer, ByVal y As Integer)
        GetType(FabricImageEditor).GetMethod(handler, Flags).Invoke(editor, {editor, New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ''' <summary>
    ''' Only the centre, size and angle are restored; copies from a Ctrl drag stay in the document.
    ''' </summary>
    Private Shared Sub Reset(ByVal stamp As c_Item)
        stamp.CPosPixel = New Point(300, 150)
        stamp.SizePixel = New Size(100, 100)
        stamp.Angle = 0
    End Sub

    <Fact>
    Public Sub DraggingTheCentreMovesTheStampInPicturePixels()
        Dim stamp As c_Item = Nothing
        Dim editor As FabricImageEditor = NewEditor(stamp)
        Dim changed As Integer = 0
        AddHandler editor.ContentChanged, Sub(s) changed += 1
        Drag(editor, 200, 200, 240, 220)
        ' 40 and 20 view pixels at scale 0.5.
        Assert.Equal(New Point(380, 190), stamp.CPosPixel)
        Assert.Equal(New Point(380, 190), editor.EndPoint)
        ' One drag raises ContentChanged once, not once for each handler call.
        Assert.Equal(1, changed)
        editor.FindForm().Dispose()
    End Sub

    <Fact>
    Public Sub HandlesResizeAndRotateAndKeysCopyAndRelease()
        Dim stamp As c_Item = Nothing
        Dim editor As FabricImageEditor = NewEditor(stamp)

        ' Bottom-right corner, view (225,225): the top-left corner stays.
        Drag(editor, 225, 225, 245, 235)
        ' 20 and 10 view pixels add 40 and 20 to the size. The top-left stays at (250,100), so the
        ' centre moves by half of that.
        Assert.Equal(New Size(140, 120), stamp.SizePixel)
        Assert.Equal(New Point(320, 160), stamp.CPosPixel)

        ' The rotate handle is 10 view pixels beyond the top-right corner: view (235,165).
        Reset(stamp)
        ' Around the centre (200,200), the pointer turns from (35,-35) to (50,15), about 62
        ' degrees; with Shift held the test expects exactly 60.
        Drag(editor, 235, 165, 250, 215, Keys.Shift)
        Assert.Equal(60.0F, stamp.Angle)

        ' Held back at the paper's right edge (450) unless Alt is down.
        Reset(stamp)
        ' 190 view pixels would put the centre at 680, but the stamp's right side, 50 from the
        ' centre, stops at 450.
        Drag(editor, 200, 200, 390, 200)
        Assert.Equal(New Point(400, 150), stamp.CPosPixel)
        Reset(stamp)
        Drag(editor, 200, 200, 390, 200, Keys.Alt)
        Assert.Equal(New Point(680, 150), stamp.CPosPixel)

        ' Ctrl leaves the stamp and drops a selected copy in front.
        Reset(stamp)
        Drag(editor, 200, 200, 220, 200, Keys.Control)
        Assert.Equal(2, AppState.Document.Items.Count)
        Assert.Same(stamp, AppState.Document.Items(1))
        Assert.Equal(New Point(300, 150), stamp.CPosPixel)
        Assert.Equal(New Point(340, 150), AppState.Document.Items(2).CPosPixel)
        Assert.True(AppState.Document.Items(2).Selected AndAlso Not stamp.Selected)
        editor.FindForm().Dispose()
    End Sub

    <Fact>
    Public Sub EditViewDimsOutsideThePaperAndDocumentIsUnscaled()
        Dim stamp As c_Item = Nothing
        Dim editor As FabricImageEditor = NewEditor(stamp)
        Dim view As New Bitmap(400, 400)
        Using g As Graphics = Graphics.FromImage(view)
            GetType(FabricImageEditor).GetMethod("DrawEditView", Flags).Invoke(editor, {g})
        End Using
        ' View (190,190) is inside the stamp's square; (150,150) is in the paper frame, which
        ' spans view 125 to 275.
        Assert.Equal(Color.Blue.ToArgb(), view.GetPixel(190, 190).ToArgb())
        Assert.Equal(Color.Yellow.ToArgb(), view.GetPixel(150, 150).ToArgb())
        ' View x 80 is picture x 60, left of the frame at 150: red is lowered, blue stays 0.
        Dim dimmed As Color = view.GetPixel(80, 200)
        Assert.InRange(CInt(dimmed.R), 100, 160)
        Assert.Equal(0, CInt(dimmed.B))
        Assert.Equal(Color.White.ToArgb(), view.GetPixel(20, 20).ToArgb())

        Dim page As New Bitmap(600, 300)
        Using g As Graphics = Graphics.FromImage(page)
            ' Here the page is in picture pixels. Picture x 50 is also outside the frame, yet
            ' stays full yellow.
            editor.DrawDocument(g)
        End Using
        Assert.Equal(Color.Blue.ToArgb(), page.GetPixel(300, 150).ToArgb())
        Assert.Equal(Color.Yellow.ToArgb(), page.GetPixel(50, 150).ToArgb())
        editor.FindForm().Dispose()
    End Sub

End Class
