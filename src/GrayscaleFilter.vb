' Returns a grayscale copy of an image, drawn onto a new same-size bitmap through a color matrix;
' the input is left untouched and the Graphics is released in every case.
Imports System.Drawing.Imaging

Module GrayscaleFilter

    Public Function ApplyGrayscale(ByVal image As Image, Optional ByVal redScale As Single = 1, Optional ByVal greenScale As Single = 1, Optional ByVal blueScale As Single = 1) As Image

        Dim bmpEdited As Bitmap = Nothing
        Dim g As Graphics = Nothing

        Try

            'adjust image's luminance
            bmpEdited = New Bitmap(image.Width, image.Height)
            g = Graphics.FromImage(bmpEdited)
            ' Each output channel is 0.299R+0.587G+0.114B times that channel's scale, so a pure
            ' red 255 pixel at default scales becomes about 76 in all three channels; alpha passes
            ' through unchanged.
            Dim matrix As ColorMatrix = New ColorMatrix(New Single()() {New Single() {0.299F * redScale, 0.299F * greenScale, 0.299F * blueScale, 0, 0}, New Single() {0.587F * redScale, 0.587F * greenScale, 0.587F * blueScale, 0, 0}, New Single() {0.114F * redScale, 0.114F * greenScale, 0.114F * blueScale, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {0, 0, 0, 0, 1}})
            Dim attributes As ImageAttributes = New ImageAttributes()
            attributes.SetColorMatrix(matrix)
            g.DrawImage(image, New Rectangle(0, 0, image.Width, image.Height), 0, 0, image.Width, image.Height, GraphicsUnit.Pixel, attributes)
            attributes.Dispose()

        Catch ex As Exception
            ' The exception is swallowed, and disposing here keeps the half-drawn bitmap from
            ' leaking.
            If bmpEdited IsNot Nothing Then bmpEdited.Dispose() : bmpEdited = Nothing
        Finally
            If Not g Is Nothing Then
                g.Dispose()
                g = Nothing
            End If
        End Try

        ' After any caught error this is Nothing.
        Return bmpEdited

    End Function

End Module
