' Holds one serializable drawing item (a text or a stamp shape) with its pen, brush, centre, size
' and rotation, and turns it into a zoomed view image plus a black mask image. Render chooses
' RenderText or RenderShape from StampInfo.Type. Both read AppState.Zoom and draw into a Metafile
' recorded against a throwaway bitmap's device context, or into a plain Bitmap under Mono, and
' then assign MetaImage and MaskImage. Those properties, like SourceImage, keep only an index into
' shared lists in AppState.ItemImages, so every assignment appends an entry, and copies made by
' Duplicate share entries until they are re-rendered. The geometry helpers work on the unzoomed
' CPosPixel centre, SizePixel and Angle in degrees, and name box points by a code from 1 to 9 laid
' out as 7-8-9 along the top, 4 and 6 at the sides and 1-2-3 along the bottom.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO

<System.Serializable()> _
Public Class c_Item
    Implements System.ICloneable


    ''' <summary>
    ''' Returns a shallow copy through the ICloneable implementation. A later render of the copy
    ''' appends new list entries and moves only the copy's indices, so the original's images stay as
    ''' they were.
    ''' </summary>
    Friend Function Duplicate() As c_Item
        Return DirectCast(Me.Clone, c_Item)
    End Function

    ''' <summary>
    ''' MemberwiseClone is shallow. Structures are copied by value, but SourceImageBuf arrays are
    ''' shared and the image index fields point both items at the same entries in
    ''' AppState.ItemImages.
    ''' </summary>
    Private Function Clone() As Object Implements ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function

    ''' <summary>
    ''' Estimates the unzoomed item size for the text by measuring at Font_Size pixels with a zero
    ''' width argument, so no wrap width is imposed, then adding a fixed 10 pixels plus the pen
    ''' allowance. Empty Text returns Size(0, 0) early. Unlike RenderText, it ignores AppState.Zoom
    ''' and the margins and always measures in Regular style.
    ''' </summary>
    Friend Function TextSize() As Size
        TextSize = New Size
        If Me.TextInfo.Text = "" Then
            Exit Function
        End If

        Dim pfont As Font = _
            New Font(Me.TextInfo.Font_Name, _
                Me.TextInfo.Font_Size, _
                FontStyle.Regular, _
                GraphicsUnit.Pixel)

        Dim pFormat As StringFormat = New StringFormat
        ' Vertical text is measured with the same flags RenderText uses, so the width and height
        ' describe columns rather than lines.
        If Me.TextInfo.Font_V Then
            With pFormat
                .FormatFlags _
                    = StringFormatFlags.DirectionRightToLeft Or StringFormatFlags.DirectionVertical
            End With
        End If

        ' The 1x1 bitmap only supplies a Graphics to measure with; it, the font and the format are
        ' disposed straight after.
        Dim pBmp As Bitmap = New Bitmap(1, 1)
        Dim pG As Graphics = Graphics.FromImage(pBmp)
        Dim pSizeF As SizeF = pG.MeasureString(Me.TextInfo.Text, _
                                               pfont, _
                                               0, _
                                               pFormat)
        pG.Dispose() : pG = Nothing
        pBmp.Dispose() : pBmp = Nothing
        pfont.Dispose() : pfont = Nothing
        pFormat.Dispose() : pFormat = Nothing

        'ペン幅２倍分を付与
        Dim penOfs As Integer = 10 + CInt(IIf(Me.PenInfo.Type = c_Item.PenStyle.ge_Pen_Type.null, 0, Me.PenInfo.Weight * 2))
        ' Example: text measuring 100 x 20 with a pen of Weight 3 gives penOfs 10 + 6 = 16 and a
        ' size of 116 x 36. With PenInfo.Type null it would be 110 x 30. The Single sums are
        ' converted to Integer by rounding.
        Return New Size(pSizeF.Width + penOfs, pSizeF.Height + penOfs)

    End Function

    ''' <summary>
    ''' Angle is kept in degrees. This converts it for the Math trig calls, so 90 gives about 1.5708
    ''' and 180 gives π.
    ''' </summary>
    Friend Function AngleInRadians() As Single
        Return CSng(Me.Angle * Math.PI / 180)
    End Function

    ''' <summary>
    ''' Gives the axis-aligned size of SizePixel turned by Angle about its centre: width = |W·cos| +
    ''' |H·sin| and height = |W·sin| + |H·cos|. Example: 100 x 50 at 30° gives 86.6 + 25 ≈ 112 by 50
    ''' + 43.3 ≈ 93, and at 90° gives 50 x 100.
    ''' </summary>
    Friend Function RotatedBounds() As Size
        Dim boundsHeight As Integer
        Dim boundsWidth As Integer = CInt(2 * (Math.Abs(Me.SizePixel.Width / 2 * Math.Cos(Me.AngleInRadians())) + Math.Abs(Me.SizePixel.Height / 2 * Math.Sin(Me.AngleInRadians()))))
        boundsHeight = CInt(2 * (Math.Abs(Me.SizePixel.Width / 2 * Math.Sin(Me.AngleInRadians())) + Math.Abs(Me.SizePixel.Height / 2 * Math.Cos(Me.AngleInRadians()))))
        Return New Size(boundsWidth, boundsHeight)
    End Function

    ''' <summary>
    ''' Maps Angle to a corner code for the quarter it lies in (1 bottom-left, 3 bottom-right, 9
    ''' top-right, 7 top-left, as GetHandlePosition places them). The ranges are inclusive and
    ''' tested in order, so exactly 90 gives 1, 180 gives 3 and 270 gives 9. Anything above 270,
    ''' including 360, and any negative angle fall to 7.
    ''' </summary>
    Friend Function GetHandleCode() As Integer
        Select Case Me.Angle
            Case 0 To 90
                Return 1
            Case 90 To 180
                Return 3
            Case 180 To 270
                Return 9
            Case Else
                Return 7
        End Select
    End Function

    ''' <summary>
    ''' Uses the same quarters and boundary rules as GetHandleCode but returns the diagonally
    ''' opposite corner: 9 where that gives 1, 7 for 3, 1 for 9 and 3 for 7.
    ''' </summary>
    Friend Function GetHandleCodeFlipped() As Integer
        Select Case Me.Angle
            Case 0 To 90
                Return 9
            Case 90 To 180
                Return 7
            Case 180 To 270
                Return 1
            Case Else
                Return 3
        End Select
    End Function

    ''' <summary>
    ''' Uses the same quarters and returns the corner sharing a side with GetHandleCode's answer: 7
    ''' for 1 (left), 1 for 3 (bottom), 3 for 9 (right) and 9 for 7 (top).
    ''' </summary>
    Friend Function GetHandleCodeCounterClockwise() As Integer
        Select Case Me.Angle
            Case 0 To 90
                Return 7
            Case 90 To 180
                Return 1
            Case 180 To 270
                Return 3
            Case Else
                Return 9
        End Select
    End Function

    ''' <summary>
    ''' Uses the same quarters and returns the other neighbouring corner: 3 for 1 (bottom), 9 for 3
    ''' (right), 7 for 9 (top) and 1 for 7 (left).
    ''' </summary>
    Friend Function GetHandleCodeClockwise() As Integer
        Select Case Me.Angle
            Case 0 To 90
                Return 3
            Case 90 To 180
                Return 9
            Case 180 To 270
                Return 7
            Case Else
                Return 1
        End Select
    End Function

    ''' <summary>
    ''' Places the handle on the unrotated box centred on CPosPixel with size SizePixel. Codes 7, 8,
    ''' 9 sit on the top edge (Y − H/2), 4 and 6 at the middle of the left and right edges, and 1,
    ''' 2, 3 on the bottom edge (Y + H/2). Any other code, such as 5, leaves pos at (0, 0). Example:
    ''' centre (100, 50), size 40 x 20, code 9 gives (120, 40) before rotation.
    ''' </summary>
    Friend Function GetHandlePosition(ByVal handleCode As Integer) As Point
        Dim pos As Point
        Select Case handleCode
            Case 1
                pos = New Point(CInt(Me.CPosPixel.X - Me.SizePixel.Width / 2), CInt(Me.CPosPixel.Y + Me.SizePixel.Height / 2))
            Case 2
                pos = New Point(Me.CPosPixel.X, CInt(Me.CPosPixel.Y + Me.SizePixel.Height / 2))
            Case 3
                pos = New Point(CInt(Me.CPosPixel.X + Me.SizePixel.Width / 2), CInt(Me.CPosPixel.Y + Me.SizePixel.Height / 2))
            Case 4
                pos = New Point(CInt(Me.CPosPixel.X - Me.SizePixel.Width / 2), Me.CPosPixel.Y)
            Case 6
                pos = New Point(CInt(Me.CPosPixel.X + Me.SizePixel.Width / 2), Me.CPosPixel.Y)
            Case 7
                pos = New Point(CInt(Me.CPosPixel.X - Me.SizePixel.Width / 2), CInt(Me.CPosPixel.Y - Me.SizePixel.Height / 2))
            Case 8
                pos = New Point(Me.CPosPixel.X, CInt(Me.CPosPixel.Y - Me.SizePixel.Height / 2))
            Case 9
                pos = New Point(CInt(Me.CPosPixel.X + Me.SizePixel.Width / 2), CInt(Me.CPosPixel.Y - Me.SizePixel.Height / 2))
        End Select

        ' At zero angle the unrotated point is final and the rotation helper is skipped.
        If Me.Angle = 0 Then
            Return pos
        End If

        Dim rotatedPos As Point
        ' Rotates about the centre by Angle degrees. If the helper reports failure, the result is
        ' an empty Point (0, 0), not the unrotated pos.
        If GeometryHelper.TryRotatePoint(Me.CPosPixel, pos, Me.Angle, rotatedPos) Then
            Return rotatedPos
        End If
        Return New Point
    End Function

    Enum ge_Item_Type
        Text
        Stamp
    End Enum
    Public Type As ge_Item_Type

#Region "テキスト情報"
    ''' <summary>
    ''' テキスト情報
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
Public Structure gs_Text
        Public Text As String
        Public Font_Name As String
        ''' <summary>
        ''' Font size in unzoomed pixels (GraphicsUnit.Pixel); RenderText multiplies it by
        ''' AppState.Zoom.
        ''' </summary>
        Public Font_Size As Single
        Public Font_Bold As Boolean
        Public Font_Italic As Boolean
        Public Font_Underline As Boolean
        ''' <summary>
        ''' When True, the text is laid out in vertical columns read right to left, and VAlign
        ''' rather than Align chooses its placement.
        ''' </summary>
        Public Font_V As Boolean

        Enum gs_Text_Align
            Left
            Center
            Right
            Fit
        End Enum
        ''' <summary>
        ''' Read only for horizontal text, where RenderText places Left, Center and Right.
        ''' </summary>
        Public Align As gs_Text_Align

        Enum gs_Text_VAlign
            Top
            Middle
            Bottom
            VFit
        End Enum
        ''' <summary>
        ''' Read only for vertical text, where Top, Middle and Bottom place the text along the
        ''' column.
        ''' </summary>
        Public VAlign As gs_Text_VAlign

        '余白
        Public Margin_Left As Single
        Public Margin_Top As Single
        Public Margin_Right As Single
        Public Margin_Bottom As Single

        '行間
        Public Space_Char As Single
        Public Space_Line As Single
    End Structure
#End Region
    Public TextInfo As gs_Text

#Region "スタンプ情報"
    ''' <summary>
    ''' スタンプ情報
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Structure gs_Stamp
        Enum ge_Stamp_Type
            Text
            Rectangle
            Ellipse
        End Enum
        ''' <summary>
        ''' Chooses the renderer: Text goes to RenderText and any other value to RenderShape, where
        ''' Rectangle and Ellipse set the clip, outline and mask shape.
        ''' </summary>
        Public Type As ge_Stamp_Type
    End Structure

#End Region
    Public StampInfo As gs_Stamp

#Region "ペン情報"
    ''' <summary>
    ''' ペン情報
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Structure PenStyle
        Enum ge_Pen_Type
            ''' <summary>
            ''' null (-1) means no outline. Every size and placement calculation adds the pen weight
            ''' only for other types.
            ''' </summary>
            null = -1
            Solid
            Dash
            Dot
            DashDot
            DashDotDot
        End Enum
        Public Type As ge_Pen_Type
        ''' <summary>
        ''' A percent turned into alpha as 255 − 255·per/100, clamped, so 0 is opaque and 100 is
        ''' fully transparent.
        ''' </summary>
        Public TransparencyPer As Integer
        ''' <summary>
        ''' A packed ARGB integer read through Color.FromArgb.
        ''' </summary>
        Public Color As Integer

        ''' <summary>
        ''' Line width in unzoomed pixels; drawing multiplies it by AppState.Zoom.
        ''' </summary>
        Public Weight As Single

    End Structure
#End Region

#Region "ブラシ情報"
    ''' <summary>
    ''' ブラシ情報
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
     Structure gs_Brush

        Enum ge_Brush_Type
            ''' <summary>
            ''' null (-1) means the text outline path in RenderText is stroked but not filled.
            ''' </summary>
            null = -1
            Solid = 0
            Hatch = 1
            Texture = 2
            LinearGradient = 4
        End Enum
        Public Type As ge_Brush_Type
        ''' <summary>
        ''' For text, this sets the fill alpha when AppState.AlphaFromTransparency is set. For
        ''' shapes, any non-zero value scales the source picture's alpha by 1 − per/100.
        ''' </summary>
        Public TransparencyPer As Integer
        Public Color As Integer
        Public Color2 As Integer

        Enum gs_Brush_HatchPattern
            Horizontal
            Vertical
            ForwardDiagonal
            BackwardDiagonal
            Cross
            DiagonalCross
        End Enum
        Public HatchPattern As gs_Brush_HatchPattern

        Public SourceImageBuf() As Byte

        Enum gs_Brush_LinearGradientMode
            Horizontal
            Vertical
            ForwardDiagonal
            BackwardDiagonal
        End Enum
        Public LinearGradientMode As gs_Brush_LinearGradientMode
    End Structure
#End Region
    Public BrushInfo As gs_Brush
    Public PenInfo As PenStyle

    '座標
    Public CPosPixel As Point

    'サイズ
    Public SizePixel As Size

    '角度
    Public Angle As Single = 0

    Public Selected As Boolean = False

    Friend gblnCopying As Boolean = False

    'ソースイメージ？
    Friend Property SourceImage As Image
        Get
            ' -1 marks "no image" for this index.
            If mintItemSourceImageIndex = -1 Then Return Nothing
            Return AppState.ItemImages.ItemSourceImage(mintItemSourceImageIndex)
        End Get
        Set(ByVal value As Image)
            If value Is Nothing Then
                mintItemSourceImageIndex = -1
            Else
                AppState.ItemImages.ItemSourceImage.Add(value)
                mintItemSourceImageIndex = AppState.ItemImages.ItemSourceImage.Count - 1
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only an index into AppState.ItemImages.ItemSourceImage is kept. MemberwiseClone copies
    ''' therefore share the same image, and serialization stores just the index, which means
    ''' something only against the same list. Each non-Nothing set appends a new entry that is never
    ''' removed; setting Nothing only clears the index.
    ''' </summary>
    Dim mintItemSourceImageIndex As Integer = -1
    'ビューメタイメージ？
    Friend Property MetaImage As Image
        Get
            ' Uses the same index scheme as SourceImage, against
            ' AppState.ItemImages.ItemViewMetaImage, and is set by both renderers on every call.
            If mintItemMetaImage = -1 Then Return Nothing
            Return AppState.ItemImages.ItemViewMetaImage(mintItemMetaImage)
        End Get
        Set(ByVal value As Image)
            If value Is Nothing Then
                mintItemMetaImage = -1
            Else
                AppState.ItemImages.ItemViewMetaImage.Add(value)
                mintItemMetaImage = AppState.ItemImages.ItemViewMetaImage.Count - 1
            End If
        End Set
    End Property
    Dim mintItemMetaImage As Integer = -1

    'ビューマスクイメージ
    Friend Property MaskImage As Image
        Get
            ' Uses the same index scheme against ItemViewMaskImage and holds the black mask drawn
            ' alongside the view image.
            If mintItemMaskImage = -1 Then Return Nothing
            Return AppState.ItemImages.ItemViewMaskImage(mintItemMaskImage)
        End Get
        Set(ByVal value As Image)
            If value Is Nothing Then
                mintItemMaskImage = -1
            Else
                AppState.ItemImages.ItemViewMaskImage.Add(value)
                mintItemMaskImage = AppState.ItemImages.ItemViewMaskImage.Count - 1
            End If
        End Set
    End Property
    Dim mintItemMaskImage As Integer = -1

    ''' <summary>
    ''' メタストリーム
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Property MetaStream As IO.MemoryStream
        Get
            ' Uses the same index scheme against ItemViewMetaMs. Only RenderText sets it, to the
            ' stream its metafile was recorded into, so RenderShape leaves whatever index was
            ' already there.
            If mintItemMetaMs = -1 Then Return Nothing
            Return AppState.ItemImages.ItemViewMetaMs(mintItemMetaMs)
        End Get
        Set(ByVal value As IO.MemoryStream)
            If value Is Nothing Then
                mintItemMetaMs = -1
            Else
                AppState.ItemImages.ItemViewMetaMs.Add(value)
                mintItemMetaMs = AppState.ItemImages.ItemViewMetaMs.Count - 1
            End If
        End Set
    End Property
    Dim mintItemMetaMs As Integer = -1
    ''' <summary>
    ''' Rebuilds the view images at the current AppState.Zoom. The choice rests on StampInfo.Type
    ''' alone, not on the item's Type field.
    ''' </summary>
    Friend Sub Render()
        Select Case Me.StampInfo.Type
            Case gs_Stamp.ge_Stamp_Type.Text
                Me.RenderText()
            Case Else
                Me.RenderShape()
        End Select

    End Sub
    ''' <summary>
    ''' Builds the zoomed text image. It measures the text, grows the canvas by the zoomed margins
    ''' and pen, picks an anchor point and StringFormat alignment, records the text into a metafile,
    ''' and draws a black mask of the same size. The text is recorded either as plain glyphs or as a
    ''' filled and stroked outline path. Example: a measured 120 x 30 at Zoom 2, with margins of 5
    ''' and pen Weight 2, gives a canvas of 120 + 20 + 8 = 148 by 30 + 20 + 8 = 58.
    ''' </summary>
    Friend Sub RenderText()
        Dim FontName As String = Me.TextInfo.Font_Name
        ' The font is scaled by Zoom here, so measuring and drawing are already in view pixels.
        Dim strFont As New Font(FontName, Me.TextInfo.Font_Size * AppState.Zoom, FontStyle.Regular, GraphicsUnit.Pixel)

        Dim FontBrush As Brush = Nothing
        Dim blackBrush As Brush
        Dim resultPanelBmp As Bitmap
        Dim resultPanelMetaImage As Image
        Dim resultPanelMetaMs As MemoryStream

        'brush
        If AppState.AlphaFromTransparency Then
            ' Alpha comes from a 0–100 percent, clamped to 0–255; 40% gives 255−102 = 153. Without
            ' AlphaFromTransparency the colour's own stored alpha byte is used.
            Dim intAlpha As Integer = 255 - Math.Max(0, Math.Min(255, 255 * Me.BrushInfo.TransparencyPer / 100))
            FontBrush = New SolidBrush(Color.FromArgb(intAlpha, Color.FromArgb(Me.BrushInfo.Color)))
        Else
            FontBrush = New SolidBrush(Color.FromArgb(Me.BrushInfo.Color))
        End If
        ' The mask is always drawn in opaque black, whatever the brush colour or transparency.
        blackBrush = New SolidBrush(Color.Black)

        Dim strFormat As New StringFormat
        If Me.TextInfo.Font_V Then
            strFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft Or StringFormatFlags.DirectionVertical
        End If

        Dim bmp As New Bitmap(1, 1)
        Dim g As Graphics = Graphics.FromImage(bmp)

        Dim stringSizef As SizeF = g.MeasureString(Me.TextInfo.Text, _
                                                   strFont, _
                                                   0, _
                                                   strFormat)
        g.Dispose() : g = Nothing
        bmp.Dispose() : bmp = Nothing

        ' The canvas starts at the measured text size, converted from Single to Integer by
        ' rounding.
        Dim returnWidth As Integer = stringSizef.Width
        Dim returnHeight As Integer = stringSizef.Height

        returnWidth += CInt((Me.TextInfo.Margin_Left + Me.TextInfo.Margin_Right) * AppState.Zoom)
        returnHeight += CInt((Me.TextInfo.Margin_Top + Me.TextInfo.Margin_Bottom) * AppState.Zoom)

        ' The pen allowance is the full weight on each side, so twice the weight in total, zoomed.
        If Me.PenInfo.Type <> c_Item.PenStyle.ge_Pen_Type.null Then
            returnWidth += CInt((Me.PenInfo.Weight * 2) * AppState.Zoom)
            returnHeight += CInt((Me.PenInfo.Weight * 2) * AppState.Zoom)
        End If

        Dim charpos As Point
        charpos = New Point

        If Me.TextInfo.Font_V Then

            strFormat.LineAlignment = StringAlignment.Far

            ' For vertical text, X of charpos is always the zoomed left inset (pen plus margin). Y
            ' is the top inset, half the canvas height, or the canvas height minus the bottom
            ' inset, matching Near, Center and Far.
            Select Case Me.TextInfo.VAlign
                Case c_Item.gs_Text.gs_Text_VAlign.Top

                    strFormat.Alignment = StringAlignment.Near
                    If Me.PenInfo.Type = c_Item.PenStyle.ge_Pen_Type.null Then
                        charpos = New Point(Me.TextInfo.Margin_Left * AppState.Zoom, Me.TextInfo.Margin_Top * AppState.Zoom)
                    Else
                        charpos = New Point((Me.PenInfo.Weight + Me.TextInfo.Margin_Left) * AppState.Zoom, (Me.PenInfo.Weight + Me.TextInfo.Margin_Top) * AppState.Zoom)
                    End If
                Case c_Item.gs_Text.gs_Text_VAlign.Middle

                    strFormat.Alignment = StringAlignment.Center
                    If Me.PenInfo.Type = c_Item.PenStyle.ge_Pen_Type.null Then
                        charpos = New Point((Me.TextInfo.Margin_Left) * AppState.Zoom, returnHeight / 2)
                    Else
                        charpos = New Point((Me.PenInfo.Weight + Me.TextInfo.Margin_Left) * AppState.Zoom, returnHeight / 2)
                    End If

                Case c_Item.gs_Text.gs_Text_VAlign.Bottom

                    strFormat.Alignment = StringAlignment.Far
                    If Me.PenInfo.Type = c_Item.PenStyle.ge_Pen_Type.null Then
                        charpos = New Point((Me.TextInfo.Margin_Left) * AppState.Zoom, returnHeight - Me.TextInfo.Margin_Bottom * AppState.Zoom)
                    Else
                        charpos = New Point((Me.PenInfo.Weight + Me.TextInfo.Margin_Left) * AppState.Zoom, returnHeight - (Me.PenInfo.Weight + Me.TextInfo.Margin_Bottom) * AppState.Zoom)
                    End If
                Case Else
                    MsgBox("err")
            End Select
        Else
            ' For horizontal text, Near keeps lines from the top, while Align chooses Alignment
            ' and charpos.X: the left inset, half the canvas width, or the width minus the right
            ' inset.
            strFormat.LineAlignment = StringAlignment.Near

            Select Case Me.TextInfo.Align
                Case c_Item.gs_Text.gs_Text_Align.Left

                    strFormat.Alignment = StringAlignment.Near
                    If Me.PenInfo.Type = c_Item.PenStyle.ge_Pen_Type.null Then
                        charpos = New Point(Me.TextInfo.Margin_Left * AppState.Zoom, Me.TextInfo.Margin_Top * AppState.Zoom)
                    Else
                        charpos = New Point((Me.PenInfo.Weight + Me.TextInfo.Margin_Left) * AppState.Zoom, (Me.PenInfo.Weight + Me.TextInfo.Margin_Top) * AppState.Zoom)
                    End If

                Case c_Item.gs_Text.gs_Text_Align.Center

                    strFormat.Alignment = StringAlignment.Center
                    If Me.PenInfo.Type = c_Item.PenStyle.ge_Pen_Type.null Then
                        charpos = New Point(returnWidth / 2, (Me.TextInfo.Margin_Top) * AppState.Zoom)
                    Else
                        charpos = New Point(returnWidth / 2, (Me.PenInfo.Weight + Me.TextInfo.Margin_Top) * AppState.Zoom)
                    End If

                ' Example from the sizes above: charpos.X = 148 − (2 + 5)·2 = 134. The layout box
                ' later moves back by the full measured width of 120 to X 14, which is exactly the
                ' left pen-plus-margin inset.
                Case c_Item.gs_Text.gs_Text_Align.Right

                    strFormat.Alignment = StringAlignment.Far
                    If Me.PenInfo.Type = c_Item.PenStyle.ge_Pen_Type.null Then
                        charpos = New Point(returnWidth - Me.TextInfo.Margin_Right * AppState.Zoom, Me.TextInfo.Margin_Top * AppState.Zoom)
                    Else
                        charpos = New Point(returnWidth - (Me.PenInfo.Weight + Me.TextInfo.Margin_Right) * AppState.Zoom, (Me.PenInfo.Weight + Me.TextInfo.Margin_Top) * AppState.Zoom)

                    End If
                Case Else
                    MsgBox("err")
            End Select
        End If

        ' This bitmap only lends a device context for the Metafile constructor's reference device.
        ' It is released and disposed once the metafile and its Graphics exist.
        resultPanelBmp = New Bitmap(returnWidth, returnHeight)
        Dim subG As Graphics
        subG = Graphics.FromImage(resultPanelBmp)
        Dim subBmpHDC As IntPtr = subG.GetHdc()

        resultPanelMetaMs = New MemoryStream

        ' Recording goes into resultPanelMetaMs with a pixel frame the size of the canvas;
        ' EmfPlusDual stores both EMF+ and plain EMF records.
        resultPanelMetaImage = New Metafile(resultPanelMetaMs, _
                                            subBmpHDC, _
                                            New Rectangle(0, 0, returnWidth, returnHeight), _
                                            MetafileFrameUnit.Pixel, _
                                            EmfType.EmfPlusDual)
        ' libgdiplus (Mono) records nothing into a Metafile, so there the view image is a bitmap.
        If System.Type.GetType("Mono.Runtime") IsNot Nothing Then resultPanelMetaImage = New Bitmap(returnWidth, returnHeight)
        g = Graphics.FromImage(resultPanelMetaImage)

        ' The HDC is released before its Graphics is disposed. The metafile's own Graphics g stays
        ' open for drawing.
        subG.ReleaseHdc(subBmpHDC)
        subG.Dispose() : subG = Nothing
        resultPanelBmp.Dispose() : resultPanelBmp = Nothing

        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        g.CompositingMode = Drawing2D.CompositingMode.SourceOver
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        ' The mask is a transparent canvas of the same size, drawn with shape smoothing off.
        Dim maskBmp As New Bitmap(returnWidth, returnHeight)
        Dim maskG As Graphics = Graphics.FromImage(maskBmp)
        maskG.SmoothingMode = Drawing2D.SmoothingMode.None
        maskG.CompositingQuality = Drawing2D.CompositingQuality.Invalid

        ' resultPath holds the text outline, used both for outlined drawing and to widen the mask.
        Dim resultPath As New System.Drawing.Drawing2D.GraphicsPath
        Dim fam As New FontFamily(FontName)
        Dim fontSize As Single = Me.TextInfo.Font_Size * AppState.Zoom

        ' libgdiplus ignores the alignment at a point, so the text goes into a box of its measured
        ' size whose start, centre or end along the line (Alignment) is at charpos, as in GDI+.
        Dim layoutRect As New RectangleF(charpos, stringSizef)
        Dim layoutFormat As StringFormat = strFormat
        Dim turn As New Drawing2D.Matrix
        ' Near, Center and Far have the values 0, 1 and 2, so the box moves back by none, half or
        ' all of its measured length. This puts its start, centre or end at charpos, along Y for
        ' vertical text and along X otherwise. Example: Center with width 80 and charpos.X 60
        ' gives X 20.
        If Me.TextInfo.Font_V Then
            layoutRect.Y -= stringSizef.Height * strFormat.Alignment / 2
            ' libgdiplus misplaces vertical layout, so there the lines are laid out across and the
            ' box is turned a quarter clockwise onto layoutRect: the first line is the right column.
            If System.Type.GetType("Mono.Runtime") IsNot Nothing Then
                layoutFormat = New StringFormat(strFormat)
                layoutFormat.FormatFlags = 0
                ' Translate then Rotate places the across layout's origin on the box's top-right
                ' corner, and the swapped width and height make it fill layoutRect after the
                ' quarter turn.
                turn.Translate(layoutRect.Right, layoutRect.Y)
                turn.Rotate(90)
                layoutRect = New RectangleF(0, 0, stringSizef.Height, stringSizef.Width)
            End If
        Else
            layoutRect.X -= stringSizef.Width * strFormat.Alignment / 2
        End If
        resultPath.AddString(Me.TextInfo.Text, fam, FontStyle.Regular, fontSize, layoutRect, layoutFormat)
        ' turn is the identity except in the Mono vertical case, so this moves the path only
        ' there; the same matrix is applied to g for plain text.
        resultPath.Transform(turn)

        ' Without a pen, the text is drawn as glyphs with the fill brush. With a Solid pen, the
        ' outline path is filled when the brush is Solid and then stroked at Weight × Zoom.
        If Me.PenInfo.Type = c_Item.PenStyle.ge_Pen_Type.null Then
            g.Transform = turn
            g.DrawString(Me.TextInfo.Text, strFont, FontBrush, layoutRect, layoutFormat)
            g.ResetTransform()
        Else

            If Me.PenInfo.Type = c_Item.PenStyle.ge_Pen_Type.Solid Then
                If Me.BrushInfo.Type <> c_Item.gs_Brush.ge_Brush_Type.null Then
                    If Me.BrushInfo.Type = c_Item.gs_Brush.ge_Brush_Type.Solid Then
                        g.FillPath(FontBrush, resultPath)
                    Else
                        MsgBox("err")
                    End If
                End If

                ' The pen alpha follows the same percent rule as the brush, again only when
                ' AlphaFromTransparency is set.
                If AppState.AlphaFromTransparency Then
                    Dim intAlpha As Integer = 255 - Math.Max(0, Math.Min(255, 255 * Me.PenInfo.TransparencyPer / 100))
                    Using myPen As New Pen(System.Drawing.Color.FromArgb(intAlpha, System.Drawing.Color.FromArgb(Me.PenInfo.Color)), _
                                       Me.PenInfo.Weight * AppState.Zoom)
                        g.DrawPath(myPen, resultPath)
                    End Using
                Else
                    Using myPen As New Pen(System.Drawing.Color.FromArgb(Me.PenInfo.Color), _
                                       Me.PenInfo.Weight * AppState.Zoom)
                        g.DrawPath(myPen, resultPath)
                    End Using
                End If
            Else
                MsgBox("未")
            End If
        End If

        ' The mask draws the text at charpos with strFormat, then strokes the outline path with a
        ' pen one zoomed font size wide. The black area therefore reaches half a font size beyond
        ' the outline on every side.
        maskG.DrawString(Me.TextInfo.Text, strFont, blackBrush, charpos, strFormat)

        Using myPen As New Pen(System.Drawing.Color.Black, Me.TextInfo.Font_Size * AppState.Zoom)
            maskG.DrawPath(myPen, resultPath)
        End Using

        fam.Dispose() : fam = Nothing
        resultPath.Dispose() : resultPath = Nothing
        turn.Dispose() : turn = Nothing

        g.Dispose() : g = Nothing
        strFont.Dispose() : strFont = Nothing
        FontBrush.Dispose() : FontBrush = Nothing
        ' layoutFormat is a separate object only in the Mono vertical case; this check keeps
        ' strFormat from being disposed twice.
        If layoutFormat IsNot strFormat Then layoutFormat.Dispose()
        strFormat.Dispose() : strFormat = Nothing
        blackBrush.Dispose() : blackBrush = Nothing
        maskG.Dispose() : maskG = Nothing

        ' Each assignment appends to an AppState.ItemImages list and repoints this item's index,
        ' and earlier entries stay in the lists. The stream is stored as well because the metafile
        ' was recorded into it.
        Me.MetaImage = resultPanelMetaImage
        Me.MaskImage = maskBmp
        Me.MetaStream = resultPanelMetaMs
    End Sub

    ''' <summary>
    ''' Builds the zoomed view of a stamp from SourceImage, which must be set. The canvas is the
    ''' image times Zoom, plus 2·Zoom, plus Weight·Zoom when there is a pen. Example: a 100 x 60
    ''' image at Zoom 2 with Weight 4 gives 212 by 132. The picture is drawn at (picX, picY),
    ''' clipped to an ellipse for Ellipse and faded when requested, then outlined, and the mask
    ''' fills the whole canvas in the stamp's shape.
    ''' </summary>
    Friend Sub RenderShape()
        Dim maskBrush As Brush = New SolidBrush(Color.Black)
        'ビューサイズ
        Dim subDC As IntPtr
        Dim maskBmp As Image
        Dim subBmp As Bitmap
        Dim subG As Graphics
        Dim g As Graphics
        'panelからリサイズされた画像を作成

        Dim PanelImageWidth As Integer = Me.SourceImage.Width * AppState.Zoom
        Dim PanelImageHeight As Integer = Me.SourceImage.Height * AppState.Zoom

        PanelImageWidth += 2 * AppState.Zoom
        PanelImageHeight += 2 * AppState.Zoom

        If Me.PenInfo.Type <> c_Item.PenStyle.ge_Pen_Type.null Then
            PanelImageWidth += CInt(Me.PenInfo.Weight * AppState.Zoom)
            PanelImageHeight += CInt(Me.PenInfo.Weight * AppState.Zoom)
        End If
        ' Uses the same reference-device pattern as RenderText, but this Metafile records to
        ' memory with no stream, so MetaStream is not touched here.
        subBmp = New Bitmap(PanelImageWidth, PanelImageHeight)
        subG = Graphics.FromImage(subBmp)
        subDC = subG.GetHdc()

        Dim subMetaImage As Image = New Imaging.Metafile(subDC, _
    New Rectangle(0, 0, _
                  PanelImageWidth, _
                  PanelImageHeight), _
    MetafileFrameUnit.Pixel, _
    EmfType.EmfPlusDual)
        If System.Type.GetType("Mono.Runtime") IsNot Nothing Then subMetaImage = New Bitmap(PanelImageWidth, PanelImageHeight)

        g = Graphics.FromImage(subMetaImage)

        subG.ReleaseHdc(subDC)

        subG.Dispose() : subG = Nothing
        subBmp.Dispose() : subBmp = Nothing
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

        g.CompositingMode = Drawing2D.CompositingMode.SourceOver

        maskBmp = New Bitmap(PanelImageWidth, PanelImageHeight)
        subG = Graphics.FromImage(maskBmp)
        subG.SmoothingMode = Drawing2D.SmoothingMode.None
        subG.CompositingQuality = Drawing2D.CompositingQuality.Invalid

        Dim picX As Integer
        Dim picY As Integer

        ' The offset is one plus half the pen weight, rounded by CInt (banker's rounding) before
        ' zooming. Weight 4 gives 3 × 2 = 6 at Zoom 2, and Weight 3 gives CInt(2.5) = 2, so 4. In
        ' the 212-wide example the picture spans 6 to 206 and the 8-wide stroke reaches 2 to 210.
        picX = CInt(1 + Me.PenInfo.Weight / 2) * AppState.Zoom
        picY = CInt(1 + Me.PenInfo.Weight / 2) * AppState.Zoom
        ' Without an outline the canvas has no room for the pen, so the picture starts at (Zoom, Zoom).
        If Me.PenInfo.Type = c_Item.PenStyle.ge_Pen_Type.null Then picX = AppState.Zoom : picY = AppState.Zoom

        Dim panelW As Integer
        Dim panelH As Integer

        ' Picture size in view pixels; the picture, the ellipse clip and the outline all use this
        ' same rectangle.
        panelW = Me.SourceImage.Width * AppState.Zoom
        panelH = Me.SourceImage.Height * AppState.Zoom

        Dim clipRegion As Region = Nothing
        Select Case Me.StampInfo.Type
            Case gs_Stamp.ge_Stamp_Type.Rectangle
            Case gs_Stamp.ge_Stamp_Type.Ellipse

                Dim _path As New GraphicsPath()
                _path.AddEllipse(picX, picY, panelW, panelH)
                clipRegion = New Region(_path)
                _path.Dispose() : _path = Nothing

                ' The clip keeps picture pixels inside the ellipse. Rectangle gets no clip, so
                ' clipRegion stays Nothing for it.
                g.Clip = clipRegion

        End Select

        ' A non-zero TransparencyPer counts as True. The ColorMatrix keeps RGB and multiplies
        ' alpha by 1 − per/100, so 25 leaves 75 % of each pixel's alpha, and the source's full
        ' pixel rectangle is drawn into the zoomed one.
        If Me.BrushInfo.TransparencyPer Then
            Dim transColorMatrix As New ColorMatrix
            transColorMatrix.Matrix00 = 1
            transColorMatrix.Matrix11 = 1
            transColorMatrix.Matrix22 = 1
            transColorMatrix.Matrix33 = CSng(1 - Me.BrushInfo.TransparencyPer / 100)
            transColorMatrix.Matrix44 = 1

            Dim ia As New System.Drawing.Imaging.ImageAttributes()
            ia.SetColorMatrix(transColorMatrix)
            g.DrawImage(Me.SourceImage, New Rectangle(picX, picY, panelW, panelH), 0, 0, Me.SourceImage.Width, Me.SourceImage.Height, GraphicsUnit.Pixel, ia)
            ia.Dispose() : ia = Nothing
        Else
            g.DrawImage(Me.SourceImage, picX, picY, panelW, panelH)
        End If

        ' Every type other than Rectangle resets the clip and disposes clipRegion, which the
        ' Ellipse case created.
        If Me.StampInfo.Type <> c_Item.gs_Stamp.ge_Stamp_Type.Rectangle Then
            g.ResetClip()

            clipRegion.Dispose() : clipRegion = Nothing
        End If

        ' Unlike RenderText, the pen alpha here always comes from TransparencyPer, whatever
        ' AlphaFromTransparency says. The stroke is centred on the picture rectangle's edges.
        If Me.PenInfo.Type <> c_Item.PenStyle.ge_Pen_Type.null Then
            Dim intAlpha As Integer = 255 - Math.Max(0, Math.Min(255, 255 * Me.PenInfo.TransparencyPer / 100))
            Using myPen As New Pen(System.Drawing.Color.FromArgb(intAlpha, System.Drawing.Color.FromArgb(Me.PenInfo.Color)), _
                                   Me.PenInfo.Weight * AppState.Zoom)

                Select Case Me.StampInfo.Type
                    Case gs_Stamp.ge_Stamp_Type.Rectangle
                        g.DrawRectangle(myPen, picX, picY, panelW, panelH)
                    Case gs_Stamp.ge_Stamp_Type.Ellipse
                        g.DrawEllipse(myPen, picX, picY, panelW, panelH)
                End Select

            End Using
        End If
        ' The mask covers the whole canvas rather than the picture rectangle, as a full rectangle
        ' or as the ellipse inscribed in it.
        Select Case Me.StampInfo.Type
            Case gs_Stamp.ge_Stamp_Type.Rectangle
                subG.FillRectangle(maskBrush, 0, 0, PanelImageWidth, PanelImageHeight)
            Case gs_Stamp.ge_Stamp_Type.Ellipse
                subG.FillEllipse(maskBrush, 0, 0, PanelImageWidth, PanelImageHeight)
        End Select

        g.Dispose() : g = Nothing
        maskBrush.Dispose() : maskBrush = Nothing

        subG.Dispose() : subG = Nothing

        ' As in RenderText, these setters append to the shared lists and repoint this item's
        ' indices.
        Me.MetaImage = subMetaImage

        Me.MaskImage = maskBmp

    End Sub

End Class
