''' <summary>
''' Hosts the font list in a shown form so that it fills its single combo box, then checks the
''' listed families for duplicates and order, and checks that setting Text selects a family and
''' raises SelectionChanged once.
''' </summary>
Public Class FontListTests

    <Fact>
    Public Sub ListsTheInstalledFamiliesOnceAndRaisesSelectionChanged()
        Using host As New Form
            Dim list As New FontListControl
            host.Controls.Add(list)
            host.Show()
            Dim combo As ComboBox = list.Controls.OfType(Of ComboBox)().Single()
            Dim names As List(Of String) = combo.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToList()
            Assert.Contains("DejaVu Sans", names)
            Assert.Contains("IPAGothic", names)
            ' Equal counts after Distinct mean that each family appears once.
            Assert.Equal(names.Count, names.Distinct().Count())
            ' Japanese families come first, grouped by charset.
            Assert.True(names.IndexOf("IPAGothic") < names.IndexOf("DejaVu Sans"))
            Dim raised As Integer = 0
            AddHandler list.SelectionChanged, Sub(s, e) raised += 1
            list.Text = "DejaVu Serif"
            Assert.Equal(1, raised)
            Assert.Equal("DejaVu Serif", list.Text)
        End Using
    End Sub

End Class
