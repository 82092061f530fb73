''' <summary>
''' The text stamp format that the stamp dialogs' 既定の書式 menu saves in My.Settings.
''' </summary>
Module StampDefaultFormat

    ''' <summary>
    ''' A text stamp without text in the saved default format. The dialogs store each alpha as 255
    ''' minus the transparency trackbar, so 255 - alpha is the transparency percent again. An empty
    ''' font name is kept; the dialogs show the FontListControl's DefaultFontName for it.
    ''' </summary>
    Friend Function DefaultTextItem() As c_Item
        Dim item As New c_Item
        With My.Settings
            item.TextInfo.Font_Name = .DefFormat_Stamp_Font_Name
            item.TextInfo.Font_Size = .DefFormat_Stamp_Font_Size
            item.TextInfo.Font_V = .DefFormat_Stamp_Font_V
            item.TextInfo.Align = CType(.DefFormat_Stamp_Align, c_Item.gs_Text.gs_Text_Align)
            item.TextInfo.VAlign = CType(.DefFormat_Stamp_VAlign, c_Item.gs_Text.gs_Text_VAlign)
            item.BrushInfo.Type = If(.DefFormat_Stamp_Brush_Checked, c_Item.gs_Brush.ge_Brush_Type.Solid, c_Item.gs_Brush.ge_Brush_Type.null)
            item.BrushInfo.Color = .DefFormat_Stamp_Brush_Color
            item.BrushInfo.TransparencyPer = 255 - .DefFormat_Stamp_Brush_Alpha
            item.PenInfo.Type = If(.DefFormat_Stamp_Pen_Checked, c_Item.PenStyle.ge_Pen_Type.Solid, c_Item.PenStyle.ge_Pen_Type.null)
            item.PenInfo.Color = .DefFormat_Stamp_Pen_Color
            item.PenInfo.Weight = .DefFormat_Stamp_Pen_Weight
            item.PenInfo.TransparencyPer = 255 - .DefFormat_Stamp_Pen_Alpha
        End With
        Return item
    End Function

    ''' <summary>
    ''' Fills the controls that all four text stamp dialogs share from the item. Font size, pen
    ''' weight and placed size stay with each dialog, whose controls for them differ.
    ''' </summary>
    Friend Sub ShowTextFormat(ByVal item As c_Item, ByVal text As TextBox, ByVal fontName As FontListControl, ByVal vertical As CheckBox, ByVal aligns() As RadioButton, ByVal brush As CheckBox, ByVal brushColor As Button, ByVal brushTransparency As TrackBar, ByVal pen As CheckBox, ByVal penColor As Button, ByVal penTransparency As TrackBar)
        With item
            text.Text = .TextInfo.Text
            fontName.Text = If(.TextInfo.Font_Name = "", fontName.DefaultFontName, .TextInfo.Font_Name)
            vertical.Checked = .TextInfo.Font_V
            ' The buttons show VAlign for vertical text and Align for horizontal text.
            Dim align As Integer = If(.TextInfo.Font_V, CInt(.TextInfo.VAlign), CInt(.TextInfo.Align))
            For i As Integer = 0 To 2
                aligns(i).Checked = (align = i)
            Next
            brush.Checked = (.BrushInfo.Type <> c_Item.gs_Brush.ge_Brush_Type.null)
            brushColor.BackColor = Color.FromArgb(.BrushInfo.Color)
            brushTransparency.Value = .BrushInfo.TransparencyPer
            pen.Checked = (.PenInfo.Type <> c_Item.PenStyle.ge_Pen_Type.null)
            penColor.BackColor = Color.FromArgb(.PenInfo.Color)
            penTransparency.Value = .PenInfo.TransparencyPer
        End With
    End Sub

    ''' <summary>
    ''' Writes the shared controls into the item, the reverse of ShowTextFormat. The trackbars hold
    ''' the transparency percent, which is what TransparencyPer means.
    ''' </summary>
    Friend Sub WriteTextFormat(ByVal item As c_Item, ByVal text As TextBox, ByVal fontName As FontListControl, ByVal vertical As CheckBox, ByVal aligns() As RadioButton, ByVal brush As CheckBox, ByVal brushColor As Button, ByVal brushTransparency As TrackBar, ByVal pen As CheckBox, ByVal penColor As Button, ByVal penTransparency As TrackBar)
        Dim align As Integer = If(aligns(1).Checked, 1, If(aligns(2).Checked, 2, 0))
        With item
            .TextInfo.Text = text.Text
            .TextInfo.Font_Name = fontName.Text
            .TextInfo.Font_V = vertical.Checked
            If vertical.Checked Then .TextInfo.VAlign = align Else .TextInfo.Align = align
            .BrushInfo.Type = If(brush.Checked, c_Item.gs_Brush.ge_Brush_Type.Solid, c_Item.gs_Brush.ge_Brush_Type.null)
            .BrushInfo.Color = brushColor.BackColor.ToArgb
            .BrushInfo.TransparencyPer = brushTransparency.Value
            .PenInfo.Type = If(pen.Checked, c_Item.PenStyle.ge_Pen_Type.Solid, c_Item.PenStyle.ge_Pen_Type.null)
            .PenInfo.Color = penColor.BackColor.ToArgb
            .PenInfo.TransparencyPer = penTransparency.Value
        End With
    End Sub

End Module
