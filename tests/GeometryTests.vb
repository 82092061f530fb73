''' <summary>
''' Checks the rounding helpers against worked values, and checks the angle and signed line distance
''' helpers, including degenerate inputs for which a Try method reports False or a zero result.
''' </summary>
Public Class GeometryTests

    <Fact>
    Public Sub RoundingIsHalfAwayFromZero()
        Assert.Equal(2.35, GeometryHelper.RoundHalfAway(2.345, 2), 6)
        ' Default banker's rounding would give -2 here; half away gives -3, and -1 digits rounds
        ' to tens.
        Assert.Equal(-3.0, GeometryHelper.RoundHalfAway(-2.5))
        Assert.Equal(1230.0, GeometryHelper.RoundHalfAway(1234, -1))
        Assert.Equal(1.3, GeometryHelper.RoundUp(1.21, 1), 6)
        ' Up moves away from zero and Down moves toward it, so -1.29 becomes -1.2, not -1.3.
        Assert.Equal(-1.2, GeometryHelper.RoundDown(-1.29, 1), 6)
    End Sub

    <Fact>
    Public Sub RoundingToAStep()
        Assert.Equal(10.0, GeometryHelper.RoundToStep(7.5, 5))
        ' By the same rule, -7 with a step of 5 goes to -10 when rounded up and to -5 when rounded
        ' down.
        Assert.Equal(-10.0, GeometryHelper.RoundUpToStep(-7, 5))
        Assert.Equal(350.0, GeometryHelper.RoundDownToStep(359, 10))
        Assert.Equal(-5.0, GeometryHelper.RoundDownToStep(-7, 5))
    End Sub

    <Fact>
    Public Sub AnglesAndLineDistance()
        Dim a As Double
        Assert.True(GeometryHelper.TryGetAngle(New Point(0, 0), New Point(1, 0), New Point(0, 1), a))
        Assert.Equal(90.0, a, 6)
        Assert.False(GeometryHelper.TryGetAngle(New Point(0, 0), New Point(0, 0), New Point(0, 1), a))
        ' Collinear points whose cosine rounds just above 1.
        Assert.True(GeometryHelper.TryGetAngle(New Point(0, 0), New Point(1, 5), New Point(2, 10), a))
        Assert.Equal(0.0, a)
        Assert.True(GeometryHelper.TryGetSignedAngle(New Point(0, 0), New Point(1, 0), New Point(0, -1), a))
        Assert.Equal(270.0, a, 6)
        Assert.True(GeometryHelper.TryGetSignedAngle(New Point(0, 0), New Point(0, 0), New Point(0, 1), a))
        Assert.Equal(0.0, a)
        Dim d As Double
        Assert.True(GeometryHelper.TryGetLineDistance(New Point(0, 2), New Point(0, 0), New Point(1, 1), d))
        Assert.Equal(1.414, d, 3)
        ' The sign tells the side: (0, 2) and (2, 0) both lie 2 / √2 from the line y = x, on
        ' opposite sides.
        Assert.True(GeometryHelper.TryGetLineDistance(New Point(2, 0), New Point(0, 0), New Point(1, 1), d))
        Assert.Equal(-1.414, d, 3)
        Assert.False(GeometryHelper.TryGetLineDistance(New Point(2, 0), New Point(1, 0), New Point(1, 5), d))
    End Sub

End Class
