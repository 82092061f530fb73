''' <summary>
''' Provides shared numeric and plane-geometry helpers. It rounds to decimal digits or to a step
''' size, measures the angle between two points seen from a base point, gives the signed distance
''' from a point to a line, and rotates a point about a centre. The rounding functions return 0 for
''' a zero input and otherwise treat positive and negative values symmetrically, so results mirror
''' around zero. The geometry functions write their result into a ByRef argument and return False
''' instead of throwing.
''' </summary>
Public Class GeometryHelper

#Region "端数処理"

    ''' <summary>
    ''' Rounds half away from zero at the given decimal digits, and a negative digits value rounds
    ''' to tens, hundreds and so on. For example, 2.5 gives 3 and -2.5 gives -3, while 1234 with
    ''' digits -2 scales to 12.34, floors 12.84 to 12 and returns 1200.
    ''' </summary>
    Friend Shared Function RoundHalfAway(ByVal value As Double, Optional ByVal digits As Integer = 0) As Double

        If value = 0 Then
            Return 0
        End If

        '10のべき乗数
        Dim d_Dec As Double = (10 ^ digits)

        If value > 0 Then
            Return Math.Floor(value * d_Dec + 0.5) / d_Dec
        Else
            Return Math.Ceiling(value * d_Dec - 0.5) / d_Dec
        End If

    End Function

    ''' <summary>
    ''' Rounds away from zero: 1.21 with one digit scales to 12.1, ceils to 13 and returns 1.3, and
    ''' -1.21 floors to -13 and returns -1.3.
    ''' </summary>
    Friend Shared Function RoundUp(ByVal value As Double, Optional ByVal digits As Integer = 0) As Double

        If value = 0 Then
            Return 0
        End If

        '10のべき乗数
        Dim d_Dec As Double = (10 ^ digits)

        If value > 0 Then
            Return System.Math.Ceiling(value * d_Dec) / d_Dec
        Else
            Return System.Math.Floor(value * d_Dec) / d_Dec
        End If

    End Function

    ''' <summary>
    ''' Truncates toward zero, so 1.29 with one digit gives 1.2 and -1.29 gives -1.2.
    ''' </summary>
    Friend Shared Function RoundDown(ByVal value As Double, Optional ByVal digits As Integer = 0) As Double

        If value = 0 Then
            Return 0
        End If

        '10のべき乗数
        Dim d_Dec As Double = (10 ^ digits)

        If value > 0 Then
            Return Math.Floor(value * d_Dec) / d_Dec
        Else
            Return Math.Ceiling(value * d_Dec) / d_Dec
        End If

    End Function

#End Region

#Region "端数処理 単位指定"

    ''' <summary>
    ''' Uses the same half-away rule but rounds to a multiple of unitStep: 7 with step 5 is 1.4
    ''' steps, which gives 5, and 7.5 is 1.5 steps, which gives 10.
    ''' </summary>
    Friend Shared Function RoundToStep(ByVal value As Double, Optional ByVal unitStep As Double = 0) As Double

        If value = 0 Then
            Return 0
        End If

        If value > 0 Then
            Return Math.Floor(value / unitStep + 0.5) * unitStep
        Else
            Return Math.Ceiling(value / unitStep - 0.5) * unitStep
        End If

    End Function


    Friend Shared Function RoundUpToStep(ByVal value As Double, Optional ByVal unitStep As Double = 0) As Double

        If value = 0 Then
            Return 0
        End If

        If value > 0 Then
            Return Math.Ceiling(value / unitStep) * unitStep
        Else
            Return Math.Floor(value / unitStep) * unitStep
        End If

    End Function

    ''' <summary>
    ''' Truncates toward zero to a multiple of unitStep, so 10 with step 3 gives Floor(3.33) * 3 =
    ''' 9; UnitNumericUpDown uses this for its wrap-around value.
    ''' </summary>
    Friend Shared Function RoundDownToStep(ByVal value As Double, Optional ByVal unitStep As Double = 0) As Double

        If value = 0 Then
            Return 0
        End If

        If value > 0 Then
            Return Math.Floor(value / unitStep) * unitStep
        Else
            Return Math.Ceiling(value / unitStep) * unitStep
        End If

    End Function

#End Region

#Region "角度"

    ''' <summary>
    ''' Gives the unsigned angle between the two rays in 0 to 180 degrees, from their dot product
    ''' over both lengths, so swapping point1 and point2 changes nothing.
    ''' </summary>
    Friend Shared Function TryGetAngle(ByVal basePoint As Point, ByVal point1 As Point, ByVal point2 As Point, ByRef angle As Double) As Boolean

        Try

            Dim dx1 As Double = point1.X - basePoint.X
            Dim dy1 As Double = point1.Y - basePoint.Y
            Dim dx2 As Double = point2.X - basePoint.X
            Dim dy2 As Double = point2.Y - basePoint.Y

            Dim cosValue As Double = (dx1 * dx2 + dy1 * dy2) / (Math.Sqrt(dx1 ^ 2 + dy1 ^ 2) * Math.Sqrt(dx2 ^ 2 + dy2 ^ 2))
            ' A point on basePoint has no direction; rounding can put collinear points just past ±1.
            If Double.IsNaN(cosValue) Then Return False
            Dim radian As Double = Math.Acos(Math.Max(-1, Math.Min(1, cosValue)))
            angle = radian * 180 / Math.PI
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Atan2 of the cross and dot products yields -180 to 180 degrees, and negatives are shifted by
    ''' 360. Relative to basePoint, point1 (1,0) and point2 (0,1) give 90, and swapping them gives
    ''' -90, returned as 270.
    ''' </summary>
    Friend Shared Function TryGetSignedAngle(ByVal basePoint As Point, ByVal point1 As Point, ByVal point2 As Point, ByRef angle As Double) As Boolean

        Try

            Dim dx1 As Double = point1.X - basePoint.X
            Dim dy1 As Double = point1.Y - basePoint.Y
            Dim dx2 As Double = point2.X - basePoint.X
            Dim dy2 As Double = point2.Y - basePoint.Y

            Dim radian As Double = System.Math.Atan2(dx1 * dy2 - dy1 * dx2, _
                                                   dx1 * dx2 + dy1 * dy2)

            angle = radian * 180 / Math.PI
            If angle < 0 Then
                angle = 360 + angle

            End If

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

#Region "点と線の距離"

    ''' <summary>
    ''' Measures the distance perpendicular to the line y = slope*x + intercept, positive when
    ''' target has a larger Y than the line at target.X. For example, the line (0,0)-(1,1) with
    ''' target (0,2) gives 2 / √2 ≈ 1.414.
    ''' </summary>
    Friend Shared Function TryGetLineDistance(ByVal target As Point, ByVal lineStart As Point, ByVal lineEnd As Point, ByRef distance As Double) As Boolean


        Try

            ' A vertical line has no Y at target.X, so it has no signed distance here.
            If lineEnd.X = lineStart.X Then Return False
            Dim slope As Double = (lineEnd.Y - lineStart.Y) / (lineEnd.X - lineStart.X)
            Dim intercept As Double = lineStart.Y - lineStart.X * slope

            distance = (target.Y - slope * target.X - intercept) / System.Math.Sqrt(1 + slope ^ 2)
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

#Region "回転"

    ''' <summary>
    ''' Turns point about centre by angle degrees, clockwise on the screen (Y grows downward) as
    ''' Graphics.RotateTransform does.
    ''' </summary>
    Friend Shared Function TryRotatePoint(ByVal centre As Point, ByVal point As Point, ByVal angle As Double, ByRef result As Point) As Boolean
        Try
            Dim radian As Double = angle * Math.PI / 180
            Dim dx As Double = point.X - centre.X
            Dim dy As Double = point.Y - centre.Y
            ' CInt rounds each coordinate to the nearest integer, with halves going to even.
            ' Centre (0,0), point (10,0) and angle 90 give (0,10).
            result = New Point(CInt(centre.X + dx * Math.Cos(radian) - dy * Math.Sin(radian)), _
                               CInt(centre.Y + dx * Math.Sin(radian) + dy * Math.Cos(radian)))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

End Class
