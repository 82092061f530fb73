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

End Module
