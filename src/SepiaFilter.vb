Imports System.Drawing.Imaging

''' <summary>
''' Makes a sepia-toned copy of an image by drawing it through a color matrix onto a new bitmap of
''' the same size, leaving the input unchanged. The caller owns the returned bitmap and must dispose
''' it.
''' </summary>
Module SepiaFilter

    Public Function ApplySepia(ByVal image As Image) As Image

        Dim bmpEdited As Bitmap = Nothing
        Dim g As Graphics = Nothing

        Try

            ' The new bitmap takes the default 32-bit ARGB format whatever the source's pixel
            ' format is.
            bmpEdited = New Bitmap(image.Width, image.Height)
            g = Graphics.FromImage(bmpEdited)
            ' The red and green columns sum above 1, so bright input clips: white becomes 255,
            ' 255, about 239. Alpha passes unchanged.
            Dim matrix As ColorMatrix = New ColorMatrix(New Single()() {New Single() {0.393F, 0.349F, 0.272F, 0, 0}, New Single() {0.769F, 0.686F, 0.534F, 0, 0}, New Single() {0.189F, 0.168F, 0.131F, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {0, 0, 0, 0, 1}})
            Dim attributes As ImageAttributes = New ImageAttributes()
            attributes.SetColorMatrix(matrix)
            ' The source and destination rectangles match in pixels, so each pixel maps one-to-one
            ' with no scaling.
            g.DrawImage(image, New Rectangle(0, 0, image.Width, image.Height), 0, 0, image.Width, image.Height, GraphicsUnit.Pixel, attributes)
            attributes.Dispose()

        Catch ex As Exception
            ' This frees the partly built bitmap so a failed draw does not leak it.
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
