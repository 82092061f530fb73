''' <summary>
''' Translates the current document's paper type and orientation into millimetre dimensions: the
''' sheet size, a print-area size and a border width. All three functions read the shared
''' AppState.Document on each call, so their answers follow whatever paper settings are current. The
''' A4C, B4C, A3C, A2C and A2NC cases are square and ignore orientation. The other types return
''' width and height swapped for any orientation other than Portrait. Unrecognised paper types fall
''' through to zero instead of raising an error.
''' </summary>
Module PaperSizeHelper

#Region "用紙サイズ取得 単位mm"

    ''' <summary>
    ''' Returns the full sheet as width × height. A4, B4, A3 and A2 use the ISO A and JIS B portrait
    ''' dimensions, so A4 Portrait is 210 × 297 and every other orientation gives 297 × 210.
    ''' </summary>
    Friend Function GetPaperSize() As System.Drawing.Size

        Select Case AppState.Document.PaperType

            Case c_Data.PaperSize.A4C
                Return New System.Drawing.Size(210, 210)

            Case c_Data.PaperSize.A4

                ' Only Portrait is matched explicitly, so every other orientation value gets the
                ' landscape size.
                Select Case AppState.Document.PaperOrientation
                    Case c_Data.ge_PaperOrientation.Portrait
                        Return New System.Drawing.Size(210, 297)
                    Case Else
                        Return New System.Drawing.Size(297, 210)
                End Select

            Case c_Data.PaperSize.B4C
                Return New System.Drawing.Size(257, 257)

            Case c_Data.PaperSize.B4
                Select Case AppState.Document.PaperOrientation
                    Case c_Data.ge_PaperOrientation.Portrait
                        Return New System.Drawing.Size(257, 364)
                    Case Else
                        Return New System.Drawing.Size(364, 257)
                End Select

            Case c_Data.PaperSize.A3C
                Return New System.Drawing.Size(297, 297)

            Case c_Data.PaperSize.A3
                Select Case AppState.Document.PaperOrientation
                    Case c_Data.ge_PaperOrientation.Portrait
                        Return New System.Drawing.Size(297, 420)
                    Case Else
                        Return New System.Drawing.Size(420, 297)
                End Select

            Case c_Data.PaperSize.A2C
                Return New System.Drawing.Size(420, 420)

            Case c_Data.PaperSize.A2
                Select Case AppState.Document.PaperOrientation
                    Case c_Data.ge_PaperOrientation.Portrait
                        Return New System.Drawing.Size(420, 594)
                    Case Else
                        Return New System.Drawing.Size(594, 420)
                End Select

            Case c_Data.PaperSize.A2NC
                Return New System.Drawing.Size(432, 432)

            Case c_Data.PaperSize.A2N
                Select Case AppState.Document.PaperOrientation
                    Case c_Data.ge_PaperOrientation.Portrait
                        Return New System.Drawing.Size(432, 610)
                    Case Else
                        Return New System.Drawing.Size(610, 432)
                End Select

            ' A zero size marks an unknown paper type, so anything scaled by this result collapses
            ' to nothing.
            Case Else
                Return New System.Drawing.Size(0, 0)

        End Select

    End Function

    ''' <summary>
    ''' Returns the printable area for the same type and orientation, with the same
    ''' portrait/landscape swap. Each recognised case is smaller than its sheet in both dimensions;
    ''' for example, A4 Portrait yields 135 × 220 inside 210 × 297.
    ''' </summary>
    Friend Function GetPrintAreaSize() As System.Drawing.Size

        Select Case AppState.Document.PaperType

            Case c_Data.PaperSize.A4C
                Return New System.Drawing.Size(140, 140)

            Case c_Data.PaperSize.A4

                Select Case AppState.Document.PaperOrientation
                    Case c_Data.ge_PaperOrientation.Portrait
                        Return New System.Drawing.Size(135, 220)
                    Case Else
                        Return New System.Drawing.Size(220, 135)
                End Select

            Case c_Data.PaperSize.B4C
                Return New System.Drawing.Size(180, 180)

            Case c_Data.PaperSize.B4
                Select Case AppState.Document.PaperOrientation
                    Case c_Data.ge_PaperOrientation.Portrait
                        Return New System.Drawing.Size(181, 287)
                    Case Else
                        Return New System.Drawing.Size(287, 181)
                End Select

            Case c_Data.PaperSize.A3C
                Return New System.Drawing.Size(220, 220)

            Case c_Data.PaperSize.A3
                Select Case AppState.Document.PaperOrientation
                    Case c_Data.ge_PaperOrientation.Portrait
                        Return New System.Drawing.Size(221, 343)
                    Case Else
                        Return New System.Drawing.Size(343, 221)
                End Select

            Case c_Data.PaperSize.A2C
                Return New System.Drawing.Size(343, 343)

            Case c_Data.PaperSize.A2
                Select Case AppState.Document.PaperOrientation
                    Case c_Data.ge_PaperOrientation.Portrait
                        Return New System.Drawing.Size(344, 517)
                    Case Else
                        Return New System.Drawing.Size(517, 344)
                End Select

            Case c_Data.PaperSize.A2NC
                Return New System.Drawing.Size(365, 365)

            Case c_Data.PaperSize.A2N
                Select Case AppState.Document.PaperOrientation
                    Case c_Data.ge_PaperOrientation.Portrait
                        Return New System.Drawing.Size(366, 543)
                    Case Else
                        Return New System.Drawing.Size(543, 366)
                End Select

            ' An unknown type gives an empty area, consistent with GetPaperSize.
            Case Else
                Return New System.Drawing.Size(0, 0)

        End Select

    End Function

#End Region

#Region "用紙マージン 単位mm"

    ''' <summary>
    ''' Returns one border width per paper type, the same for both orientations. Most types use 29,
    ''' A4C uses 25 and the A2N pair use 24.
    ''' </summary>
    Friend Function GetBorderWidth() As Single

        Select Case AppState.Document.PaperType

            Case c_Data.PaperSize.A4C
                Return 25

            Case c_Data.PaperSize.A4
                Return 29

            Case c_Data.PaperSize.B4C
                Return 29

            Case c_Data.PaperSize.B4
                Return 29

            Case c_Data.PaperSize.A3C
                Return 29

            Case c_Data.PaperSize.A3
                Return 29

            Case c_Data.PaperSize.A2C
                Return 29

            Case c_Data.PaperSize.A2
                Return 29

            Case c_Data.PaperSize.A2NC
                Return 24

            Case c_Data.PaperSize.A2N
                Return 24

            ' Unknown paper types get no border, in line with the zero sizes above.
            Case Else
                Return 0

        End Select

    End Function

#End Region

End Module
