''' <summary>
''' The document: background picture, paper frame and stamps. Serialized whole for undo and for
''' .fab files, so everything it holds must be serializable.
''' </summary>
<Serializable()>
Public Class c_Data

    Enum PaperSize
        A4C
        A4
        B4C
        B4
        A3C
        A3
        A2C
        A2
        A2NC
        A2N
    End Enum

    Enum ge_PaperOrientation
        Portrait
        Landscape
    End Enum

    Public PaperType As PaperSize = PaperSize.A4C
    Public PaperOrientation As ge_PaperOrientation = ge_PaperOrientation.Portrait

    ''' <summary>
    ''' The background as the program draws and prints it.
    ''' </summary>
    Public CurrentImage As Image

    ''' <summary>
    ''' The picture as loaded; UpdateImage makes CurrentImage from it.
    ''' </summary>
    <NonSerialized()>
    Public LoadedImage As Image

    ''' <summary>
    ''' The paper frame on the background, in picture pixels: top-left corner and size.
    ''' </summary>
    Public PaperPosPixel As Point
    Public PaperSizePixel As Size

    ''' <summary>
    ''' True while the paper frame, not a stamp, is what the canvas edits.
    ''' </summary>
    Public IsReady As Boolean = True

    Public Items As New c_Items

    Friend ReadOnly Property HasImage As Boolean
        Get
            Return CurrentImage IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Copies the loaded picture into CurrentImage, so the file it came from is no longer needed,
    ''' and places the paper frame on it.
    ''' </summary>
    Friend Sub UpdateImage()
        CurrentImage = New Bitmap(LoadedImage)
        IsReady = True
        FitPaperFrame()
    End Sub

    ''' <summary>
    ''' The largest frame of the paper's proportions that fits the picture, centred on it.
    ''' </summary>
    Friend Sub FitPaperFrame()
        Dim paper As Size = PaperSizeHelper.GetPaperSize()
        Dim rate As Double = Math.Min(CurrentImage.Width / paper.Width, CurrentImage.Height / paper.Height)
        PaperSizePixel = New Size(CInt(Math.Floor(paper.Width * rate)), CInt(Math.Floor(paper.Height * rate)))
        PaperPosPixel = New Point((CurrentImage.Width - PaperSizePixel.Width) \ 2, (CurrentImage.Height - PaperSizePixel.Height) \ 2)
    End Sub

End Class

''' <summary>
''' The stamps of a document, from the back (1) to the front (Count). Indexes start at 1, so they
''' match the rows of the stamp list, whose row 0 is the paper frame.
''' </summary>
<Serializable()>
Public Class c_Items

    Private ReadOnly mList As New List(Of c_Item)

    Friend ReadOnly Property Count As Integer
        Get
            Return mList.Count
        End Get
    End Property

    Default Friend ReadOnly Property Item(ByVal index As Integer) As c_Item
        Get
            Return mList(index - 1)
        End Get
    End Property

    ''' <summary>
    ''' Puts the item in front of the others.
    ''' </summary>
    Friend Sub Add(ByVal item As c_Item)
        mList.Add(item)
    End Sub

    ''' <summary>
    ''' Makes a picture stamp centred on cpos, renders it and puts it in front.
    ''' </summary>
    Friend Function AddItem(ByVal cpos As Point, ByVal size As Size, ByVal stampType As c_Item.gs_Stamp.ge_Stamp_Type, ByVal image As Image, ByVal transparencyPer As Integer, ByVal penType As c_Item.PenStyle.ge_Pen_Type, ByVal penWeight As Single, ByVal penColor As Integer, ByVal penTransparencyPer As Integer) As c_Item
        Dim item As New c_Item
        item.Type = c_Item.ge_Item_Type.Stamp
        item.StampInfo.Type = stampType
        item.SourceImage = image
        item.BrushInfo.Type = c_Item.gs_Brush.ge_Brush_Type.Texture
        item.BrushInfo.TransparencyPer = transparencyPer
        item.PenInfo.Type = penType
        item.PenInfo.Weight = penWeight
        item.PenInfo.Color = penColor
        item.PenInfo.TransparencyPer = penTransparencyPer
        item.CPosPixel = cpos
        item.SizePixel = size
        item.Render()
        Add(item)
        Return item
    End Function

    Friend Sub ClearSelection()
        For Each item As c_Item In mList
            item.Selected = False
        Next
    End Sub

    ''' <summary>
    ''' To the very front.
    ''' </summary>
    Friend Sub MoveToFront(ByVal index As Integer)
        Dim item As c_Item = Me(index)
        mList.RemoveAt(index - 1)
        mList.Add(item)
    End Sub

    ''' <summary>
    ''' One step toward the front.
    ''' </summary>
    Friend Sub MoveForward(ByVal index As Integer)
        If index >= Count Then Return
        Swap(index, index + 1)
    End Sub

    ''' <summary>
    ''' One step toward the back.
    ''' </summary>
    Friend Sub MoveBackward(ByVal index As Integer)
        If index <= 1 Then Return
        Swap(index, index - 1)
    End Sub

    ''' <summary>
    ''' To the very back.
    ''' </summary>
    Friend Sub MoveToBack(ByVal index As Integer)
        Dim item As c_Item = Me(index)
        mList.RemoveAt(index - 1)
        mList.Insert(0, item)
    End Sub

    Friend Sub RemoveAt(ByVal index As Integer)
        mList.RemoveAt(index - 1)
    End Sub

    Private Sub Swap(ByVal index1 As Integer, ByVal index2 As Integer)
        Dim item As c_Item = Me(index1)
        mList(index1 - 1) = Me(index2)
        mList(index2 - 1) = item
    End Sub

End Class
