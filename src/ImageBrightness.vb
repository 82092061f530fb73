Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging

Module ImageBrightness
    ''' <summary>
    ''' Returns a new bitmap of the source size and leaves the source unchanged. Exceptions are
    ''' swallowed. The result is Nothing if the bitmap could not be created.
    ''' </summary>
    Public Function AdjustBrightness(ByVal sourceImage As System.Drawing.Image, ByVal brightness As Integer) As System.Drawing.Image
        Dim result As Bitmap = Nothing
        Dim g As Graphics = Nothing
        Try
            Dim matrix As Imaging.ColorMatrix
            Dim attributes As Imaging.ImageAttributes
            Dim offset As Single
            result = New Bitmap(sourceImage.Width, sourceImage.Height)
            g = Graphics.FromImage(CType(result, System.Drawing.Image))
            ' GDI+ colour channels run from 0 to 1. Example: brightness 51 adds 0.2 to R, G and B;
            ' -255 makes the image black. Alpha is unchanged.
            offset = brightness / 255.0!
            matrix = New Imaging.ColorMatrix(New Single()() _
             {
              New Single() {1, 0, 0, 0, 0},
              New Single() {0, 1, 0, 0, 0},
              New Single() {0, 0, 1, 0, 0},
              New Single() {0, 0, 0, 1, 0},
              New Single() {offset, offset, offset, 0, 1}
             })
            attributes = New Imaging.ImageAttributes()
            attributes.SetColorMatrix(matrix)
            g.DrawImage(sourceImage, _
                                   New Rectangle(0, 0, sourceImage.Width, sourceImage.Height), _
                                   0, 0, sourceImage.Width, sourceImage.Height, GraphicsUnit.Pixel, attributes)

        Catch ex As Exception

        Finally
            If g IsNot Nothing Then
                g.Dispose()
                g = Nothing
            End If
        End Try
        Return result
    End Function

End Module
