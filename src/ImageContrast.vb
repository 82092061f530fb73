' Scales contrast about mid-gray through a color matrix applied by ImageScaler.ApplyColorMatrix,
' leaving alpha unchanged; any exception yields Nothing.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging

Module ImageContrast
    Public Function AdjustContrast(ByVal sourceImage As System.Drawing.Image, ByVal contrast As Single) As System.Drawing.Image
        Dim result As Bitmap = Nothing
        Try
            Dim translate As Single
            Dim matrix As Imaging.ColorMatrix
            Dim scale As Single
            ' The factor is squared and then offset so that 0.5 stays fixed: contrast 20 gives 1.2
            ' squared = 1.44 and a translate of 0.5 * (1 - 1.44) = -0.22, so 0.5 maps to 0.72 -
            ' 0.22 = 0.5, while contrast -100 gives a scale of 0 and turns every channel into 0.5.
            scale = (100 + contrast) / 100
            scale *= scale
            translate = 0.5F * (1.0F - scale)
            'ColorMatrix
            '{scale,0,0,0,0,}
            '{0,scale,0,0,0,}
            '{0,0,scale,0,0,}
            '{0,0,0,1,0,}
            '{Trans,Trans,Trans,0,1}}
            matrix = New Imaging.ColorMatrix(New Single()() _
             {
              New Single() {scale, 0, 0, 0, 0},
              New Single() {0, scale, 0, 0, 0},
              New Single() {0, 0, scale, 0, 0},
              New Single() {0, 0, 0, 1, 0},
              New Single() {translate, translate, translate, 0, 1}
             })
            result = ImageScaler.ApplyColorMatrix(sourceImage, matrix)

        Catch ex As Exception

        End Try
        Return result
    End Function

End Module
