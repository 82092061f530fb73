' Holds lists of images and memory streams as Friend fields, each created empty per instance, with
' no logic of its own.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Public Class c_Images

    Friend SourceImage As New List(Of Image)

    Friend ItemSourceImage As New List(Of Image)
    Friend ItemViewMetaImage As New List(Of Image)
    Friend ItemViewMetaMs As New List(Of System.IO.MemoryStream)
    Friend ItemViewMaskImage As New List(Of Image)

End Class
