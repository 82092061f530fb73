' Brightens or darkens an image by adding the same offset to the red, green and blue channels
' through a color matrix applied by ImageScaler.ApplyColorMatrix. Any exception yields Nothing.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging

Module ImageBrightness
    Public Function AdjustBrightness(ByVal sourceImage As System.Drawing.Image, ByVal brightness As Integer) As System.Drawing.Image
        Dim result As Bitmap = Nothing
        Try
            Dim matrix As Imaging.ColorMatrix
            Dim offset As Single
            ' The offset is on a 0 to 1 scale: brightness 51 gives 0.2, adding a fifth of full
            ' intensity to each channel, and negative values darken.
            offset = brightness / 255.0!
            matrix = New Imaging.ColorMatrix(New Single()() _
             {
              New Single() {1, 0, 0, 0, 0},
              New Single() {0, 1, 0, 0, 0},
              New Single() {0, 0, 1, 0, 0},
              New Single() {0, 0, 0, 1, 0},
              New Single() {offset, offset, offset, 0, 1}
             })
            result = ImageScaler.ApplyColorMatrix(sourceImage, matrix)

        Catch ex As Exception

        End Try
        Return result
    End Function

End Module
