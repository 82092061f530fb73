' Changes color saturation by blending each pixel toward its weighted-gray value through a color
' matrix applied by ImageScaler.ApplyColorMatrix, with alpha kept; any exception yields Nothing.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging

Module ImageSaturation

    Public Function AdjustSaturation(ByVal sourceImage As System.Drawing.Image, ByVal saturation As Single) As System.Drawing.Image
        Dim result As Bitmap = Nothing
        Try
            Dim matrix As Imaging.ColorMatrix
            matrix = New Imaging.ColorMatrix()

            ' Row i holds input channel i's contribution to each output channel. Each input
            ' channel adds (1 - saturation) times its gray weight to all three outputs, and
            ' saturation adds to its own output. Saturation 0 gives pure gray (0.3086 R + 0.6094 G
            ' + 0.082 B), 1 gives the identity, and values above 1 push colors apart.
            matrix.Matrix01 = ((1 - saturation) * 0.3086!)
            matrix.Matrix02 = matrix.Matrix01
            matrix.Matrix00 = matrix.Matrix01 + saturation
            matrix.Matrix10 = ((1 - saturation) * 0.6094!)
            matrix.Matrix12 = matrix.Matrix10
            matrix.Matrix11 = matrix.Matrix10 + saturation
            matrix.Matrix20 = ((1 - saturation) * 0.082!)
            matrix.Matrix21 = matrix.Matrix20
            matrix.Matrix22 = matrix.Matrix20 + saturation
            matrix.Matrix33 = 1.0F
            matrix.Matrix44 = 1.0F
            result = ImageScaler.ApplyColorMatrix(sourceImage, matrix)

        Catch ex As Exception

        End Try
        Return result
    End Function

End Module
