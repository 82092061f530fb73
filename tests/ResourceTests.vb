''' <summary>
''' Reads every static Bitmap-typed property of ImageResources by reflection, public or not,
''' requires at least one to exist, and checks that each yields an actual Bitmap rather than
''' Nothing.
''' </summary>
Public Class ResourceTests

    <Fact>
    Public Sub EveryImageResourceIsABitmap()
        Dim names = GetType(PanelImages.ImageResources).GetProperties(Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).
            Where(Function(p) p.PropertyType Is GetType(Bitmap)).ToList()
        Assert.NotEmpty(names)
        For Each p In names
            Assert.True(TypeOf p.GetValue(Nothing) Is Bitmap, p.Name)
        Next
    End Sub

End Class
