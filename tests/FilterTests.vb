''' <summary>
''' The picture adjustments of the canvas menu, each on a small flat bitmap.
''' </summary>
Public Class FilterTests

    ''' <summary>
    ''' A 4 by 4 bitmap of one colour gives every pixel the same input, so any one pixel shows the
    ''' result.
    ''' </summary>
    Private Shared Function Flat(ByVal c As Color) As Bitmap
        Dim bmp As New Bitmap(4, 4)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(c)
        End Using
        Return bmp
    End Function

    Private Shared Function Pixel(ByVal img As Image) As Color
        ' Reads the inner pixel (2, 2); the cast expects each filter to return a Bitmap.
        Return CType(img, Bitmap).GetPixel(2, 2)
    End Function

    <Fact>
    Public Sub BrightnessLiftsAndClamps()
        ' An offset of 128 is added per channel: 20 + 128 = 148 and 40 + 128 = 168, give or take
        ' 2, while 200 + 128 = 328 clamps to 255.
        Dim up As Color = Pixel(ImageBrightness.AdjustBrightness(Flat(Color.FromArgb(20, 40, 200)), 128))
        Assert.InRange(CInt(up.R), 146, 150)
        Assert.InRange(CInt(up.G), 166, 170)
        Assert.Equal(255, CInt(up.B))
        ' Negative offsets subtract: 100 - 64 = 36 and 200 - 64 = 136.
        Dim down As Color = Pixel(ImageBrightness.AdjustBrightness(Flat(Color.FromArgb(100, 40, 200)), -64))
        Assert.InRange(CInt(down.R), 34, 38)
        Assert.InRange(CInt(down.B), 134, 138)
    End Sub

    <Fact>
    Public Sub ContrastSpreadsAroundTheMiddle()
        ' A positive amount pushes 100 down and 160 up; a negative amount pulls 60 up.
        Dim dark As Color = Pixel(ImageContrast.AdjustContrast(Flat(Color.FromArgb(100, 100, 100)), 20))
        Dim light As Color = Pixel(ImageContrast.AdjustContrast(Flat(Color.FromArgb(160, 160, 160)), 20))
        Assert.True(dark.R < 100)
        Assert.True(light.R > 160)
        Dim flatter As Color = Pixel(ImageContrast.AdjustContrast(Flat(Color.FromArgb(60, 60, 60)), -20))
        Assert.True(flatter.R > 60)
    End Sub

    <Fact>
    Public Sub SaturationKeepsGrayAndDesaturatesColour()
        ' Equal channels must stay equal, within one step, under factor 1.5.
        Dim gray As Color = Pixel(ImageSaturation.AdjustSaturation(Flat(Color.FromArgb(90, 90, 90)), 1.5F))
        Assert.InRange(CInt(gray.R), 89, 91)
        Assert.InRange(CInt(gray.G), 89, 91)
        Assert.InRange(CInt(gray.B), 89, 91)
        Dim none As Color = Pixel(ImageSaturation.AdjustSaturation(Flat(Color.FromArgb(200, 40, 40)), 0))
        Assert.InRange(CInt(none.R) - CInt(none.G), -1, 1)
        Assert.InRange(CInt(none.G) - CInt(none.B), -1, 1)
    End Sub

    <Fact>
    Public Sub DarkChannelsStopAtZero()
        ' The menu's darker, stronger contrast and vivid on (200, 100, 50); libgdiplus alone wraps these.
        Dim src As Bitmap = Flat(Color.FromArgb(200, 100, 50))
        ' Green 100 - 128 = -28 must clamp to 0, as must blue 50 under strong contrast or doubled
        ' saturation.
        Assert.Equal(0, CInt(Pixel(ImageBrightness.AdjustBrightness(src, -128)).G))
        Assert.Equal(0, CInt(Pixel(ImageContrast.AdjustContrast(src, 50.0F)).B))
        Assert.Equal(0, CInt(Pixel(ImageSaturation.AdjustSaturation(src, 2.0F)).B))
    End Sub

    <Fact>
    Public Sub GrayscaleAndSepiaFollowTheirWeights()
        Dim g As Color = Pixel(GrayscaleFilter.ApplyGrayscale(Flat(Color.FromArgb(200, 100, 50))))
        ' 0.299*200 + 0.587*100 + 0.114*50 = 124.2
        Assert.InRange(CInt(g.R), 123, 125)
        Assert.Equal(g.R, g.G)
        Assert.Equal(g.G, g.B)
        ' The weights sum to 1, so gray 100 stays at level 100, giving 135.1, 120.3 and 93.7; with
        ' precision 1 the integers compare as Doubles, so red must be exactly 135.
        Dim s As Color = Pixel(SepiaFilter.ApplySepia(Flat(Color.FromArgb(100, 100, 100))))
        ' Sepia rows: R 1.351, G 1.203, B 0.937 of the gray level.
        Assert.Equal(135, CInt(s.R), 1)
        Assert.InRange(CInt(s.G), 119, 121)
        Assert.InRange(CInt(s.B), 92, 95)
    End Sub

    <Fact>
    Public Sub StrongBlurRampsSmoothlyAcrossAnEdge()
        Dim edge As New Bitmap(64, 16)
        Using g As Graphics = Graphics.FromImage(edge)
            g.Clear(Color.Black)
            g.FillRectangle(Brushes.White, 32, 0, 32, 16)
        End Using
        Dim blurred As Bitmap = CType(ImageScaler.BlurLarge(edge, 8), Bitmap)
        ' Row 8 keeps clear of the top and bottom borders; the edge column must land near half of
        ' 255, and the loop requires the row never to fall anywhere on its way from black to
        ' white.
        Assert.InRange(CInt(blurred.GetPixel(32, 8).R), 100, 160)
        For x As Integer = 1 To 63
            Assert.True(blurred.GetPixel(x, 8).R >= blurred.GetPixel(x - 1, 8).R, "falls at x = " & x)
        Next
    End Sub

End Class
