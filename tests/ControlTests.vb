''' <summary>
''' Checks UnitNumericUpDown's range handling: by default a value outside the range throws and
''' leaves the old value, and a lower maximum pulls the value down; with ExtendRange, values past
''' either end wrap around.
''' </summary>
Public Class ControlTests

    <Fact>
    Public Sub UnitNumericUpDownKeepsItsRangeAndRaisesValueChanged()
        Using box As New UnitNumericUpDown
            box.MinimumValue = 0
            box.MaximumValue = 100
            Dim raised As Integer = 0
            AddHandler box.ValueChanged, Sub(s, e) raised += 1
            box.Value = 40
            Assert.Equal(40D, box.Value)
            Assert.True(raised > 0)
            ' 150 is above the maximum of 100, so the setter throws and the value stays at 40.
            Assert.ThrowsAny(Of ArgumentException)(Sub() box.Value = 150)
            Assert.Equal(40D, box.Value)
            ' A lower maximum pulls the value inside it.
            box.MaximumValue = 30
            Assert.Equal(30D, box.Value)
        End Using
    End Sub

    <Fact>
    Public Sub UnitNumericUpDownWrapsWithExtendRange()
        Using box As New UnitNumericUpDown
            box.ExtendRange = True
            box.Increment = 10
            box.MinimumValue = 0
            box.MaximumValue = 359
            ' One past the maximum of 359 wraps to the minimum, 0.
            box.Value = 360
            Assert.Equal(0D, box.Value)
            ' 10 below the minimum wraps back from 360, giving 350.
            box.Value = -10
            Assert.Equal(350D, box.Value)
        End Using
    End Sub

End Class
