Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

''' <summary>
''' Blur and resize for the canvas picture menu and for dropped stamps. Each call returns a new
''' image and leaves the source as it was.
''' </summary>
Module ImageScaler

    ''' <summary>
    ''' Box blur: every pixel becomes the mean of the square of the given radius around it, run as
    ''' a horizontal and then a vertical pass.
    ''' </summary>
    Public Function Blur(ByVal source As Image, ByVal radius As Integer) As Image
        Return ChangePixels(source, Function(pixels, width, height) BoxPass(BoxPass(pixels, width, height, radius, 1, width), height, width, radius, width, 1))
    End Function

    ''' <summary>
    ''' Applies a colour matrix to every pixel as GDI+ does, each channel clamped to 0..255;
    ''' libgdiplus's DrawImage with ImageAttributes wraps results below 0 instead.
    ''' </summary>
    Friend Function ApplyColorMatrix(ByVal source As Image, ByVal matrix As ColorMatrix) As Bitmap
        Dim m(4, 3) As Single
        For row As Integer = 0 To 4
            For column As Integer = 0 To 3
                m(row, column) = matrix(row, column)
            Next
        Next
        Return ChangePixels(source, Function(pixels, width, height) Array.ConvertAll(pixels, Function(argb) MatrixPixel(argb, m)))
    End Function

    ''' <summary>
    ''' Draws the picture into a new 32-bit bitmap and replaces its pixels, one ARGB value each row
    ''' by row, with what change returns for them and the width and height.
    ''' </summary>
    Private Function ChangePixels(ByVal source As Image, ByVal change As Func(Of Integer(), Integer, Integer, Integer())) As Bitmap
        Dim result As New Bitmap(source.Width, source.Height, PixelFormat.Format32bppArgb)
        Using g As Graphics = Graphics.FromImage(result)
            g.DrawImage(source, New Rectangle(0, 0, source.Width, source.Height))
        End Using
        Dim rect As New Rectangle(0, 0, result.Width, result.Height)
        Dim data As BitmapData = result.LockBits(rect, ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb)
        Dim pixels(result.Width * result.Height - 1) As Integer
        Marshal.Copy(data.Scan0, pixels, 0, pixels.Length)
        pixels = change(pixels, result.Width, result.Height)
        Marshal.Copy(pixels, 0, data.Scan0, pixels.Length)
        result.UnlockBits(data)
        Return result
    End Function

    ''' <summary>
    ''' The strong blur: the box blur of the given radius. Shrinking and enlarging with smoothing
    ''' gave flat blocks under libgdiplus, whose enlargement ramps over 2 px only.
    ''' </summary>
    Public Function BlurLarge(ByVal source As Image, ByVal radius As Integer) As Image
        Return Blur(source, radius)
    End Function

    ''' <summary>
    ''' A copy of the picture scaled to fit inside maxWidth by maxHeight with its proportions kept.
    ''' </summary>
    Public Function ResizeToFit(ByVal source As Image, ByVal maxWidth As Integer, ByVal maxHeight As Integer) As Image
        Dim rate As Double = Math.Min(maxWidth / source.Width, maxHeight / source.Height)
        Dim result As New Bitmap(Math.Max(1, CInt(source.Width * rate)), Math.Max(1, CInt(source.Height * rate)))
        Using g As Graphics = Graphics.FromImage(result)
            g.InterpolationMode = InterpolationMode.HighQualityBicubic
            g.DrawImage(source, New Rectangle(0, 0, result.Width, result.Height))
        End Using
        Return result
    End Function

    ''' <summary>
    ''' Averages each line of pixels over a window of 2·radius+1; lines run with the given strides
    ''' and the window is clamped at the ends.
    ''' </summary>
    Private Function BoxPass(ByVal pixels() As Integer, ByVal length As Integer, ByVal lines As Integer, ByVal radius As Integer, ByVal stepAlong As Integer, ByVal stepAcross As Integer) As Integer()
        Dim output(pixels.Length - 1) As Integer
        For line As Integer = 0 To lines - 1
            Dim start As Integer = line * stepAcross
            Dim sums(3) As Long
            Dim count As Integer = 0
            For i As Integer = 0 To Math.Min(radius, length - 1)
                AddPixel(sums, pixels(start + i * stepAlong), 1)
                count += 1
            Next
            For i As Integer = 0 To length - 1
                output(start + i * stepAlong) = ((CInt(sums(0) \ count) << 24) Or (CInt(sums(1) \ count) << 16) Or (CInt(sums(2) \ count) << 8) Or CInt(sums(3) \ count))
                Dim leaving As Integer = i - radius
                If leaving >= 0 Then
                    AddPixel(sums, pixels(start + leaving * stepAlong), -1)
                    count -= 1
                End If
                Dim entering As Integer = i + radius + 1
                If entering < length Then
                    AddPixel(sums, pixels(start + entering * stepAlong), 1)
                    count += 1
                End If
            Next
        Next
        Return output
    End Function

    ''' <summary>
    ''' One ARGB pixel through m, whose rows are R, G, B, A and the offset and whose columns are the
    ''' output R, G, B and A; channels run from 0 to 255.
    ''' </summary>
    Private Function MatrixPixel(ByVal argb As Integer, ByVal m(,) As Single) As Integer
        Dim shifts() As Integer = {16, 8, 0, 24}
        Dim result As Integer = 0
        For column As Integer = 0 To 3
            Dim sum As Single = m(4, column) * 255
            For row As Integer = 0 To 3
                sum += ((argb >> shifts(row)) And &HFF) * m(row, column)
            Next
            result = result Or (CInt(Math.Max(0, Math.Min(255, sum))) << shifts(column))
        Next
        Return result
    End Function

    Private Sub AddPixel(ByVal sums() As Long, ByVal argb As Integer, ByVal sign As Integer)
        sums(0) += sign * ((argb >> 24) And &HFF)
        sums(1) += sign * ((argb >> 16) And &HFF)
        sums(2) += sign * ((argb >> 8) And &HFF)
        sums(3) += sign * (argb And &HFF)
    End Sub

End Module
