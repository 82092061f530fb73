' Fills an owner-drawn combo box with the named colors of KnownColor, leaving out system colors
' and Transparent, and starts it on Black. Each entry is painted as a color swatch followed by its
' name. Rows of the open list get a bordered 16-pixel swatch and a focus rectangle, while the
' closed edit box gets a borderless swatch as tall as the item. The control's height is kept equal
' to the combo's height on every resize.
Option Explicit On
Option Strict On

Imports System.IO.FileInfo
Imports System.Runtime.InteropServices

Partial Public Class ColorListControl
#Region "Color list"
    Friend Delegate Sub ColorChangedHandler(sender As Object, e As EventArgs)
    Friend Event ColorChanged As ColorChangedHandler

    Private Sub ColorListControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With Me.ComboBox1
            .DrawMode = DrawMode.OwnerDrawFixed
            .ItemHeight = 20
            .DropDownWidth = 200
        End With
        Dim vMemberName As String
        ' KnownColor also names system colors such as control and window colors, so each name is
        ' turned into a Color to test IsSystemColor.
        For Each vMemberName In System.Enum.GetNames(GetType(KnownColor))
            Dim vColor As Color = Color.FromName(vMemberName)
            If Not vColor.IsSystemColor Then
                ' Both sides are upper-cased, so the match ignores case; a Transparent swatch
                ' would paint nothing over the background.
                If Not vColor.Name.ToUpper() = "Transparent".ToUpper Then
                    Me.ComboBox1.Items.Add(vColor.Name)
                End If

            End If
        Next
        Me.ComboBox1.Text = "Black"
    End Sub

    Private Sub ColorListControl_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Me.Height = Me.ComboBox1.Height
    End Sub

    Private Sub ComboBox1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ComboBox1.DrawItem
        e.DrawBackground()
        Dim isListRow As Boolean = False
        If Not e.Index = -1 Then
            Dim colorName As String = Me.ComboBox1.Items(e.Index).ToString
            If Me.ComboBox1.DroppedDown Then
                ' While the list is open, a row at Y 0 or at Y 10 or more counts as a list row;
                ' any other offset is treated as the closed edit box.
                If e.Bounds.Y >= 10 OrElse e.Bounds.Y = 0 Then
                    isListRow = True
                End If
            End If
            Dim boxSize As Int32 = 0
            If isListRow Then
                boxSize = 16
            Else
                boxSize = e.Bounds.Height
            End If

            ' Centers the swatch vertically: an item 20 high with a 16-pixel swatch gives an
            ' offset of (20 - 16) / 2 = 2, and in the edit box the swatch fills the height, so the
            ' offset is 0.
            Dim boxRect As New Rectangle(e.Bounds.X + 2, CInt(e.Bounds.Y + ((e.Bounds.Height - boxSize) / 2)), boxSize, boxSize)


            Dim fillBrush As Brush = New SolidBrush(Color.FromName(colorName))

            e.Graphics.FillRectangle(fillBrush, boxRect)
            If isListRow Then
                e.Graphics.DrawRectangle(Pens.Black, boxRect)
            End If
            fillBrush.Dispose()
            fillBrush = Nothing

            Dim itemFont As Font = Me.ComboBox1.Font
            Dim strFrmt As New StringFormat

            ' A layout width of 0 sets no wrap width, and only the measured height is used, to
            ' center the text.
            Dim szStr As SizeF = e.Graphics.MeasureString(colorName, itemFont, 0, strFrmt)
            strFrmt.Dispose()
            strFrmt = Nothing

            ' The text starts 4 pixels past the swatch width, which leaves a 2-pixel gap after the
            ' swatch drawn at X + 2.
            e.Graphics.DrawString(colorName, Me.ComboBox1.Font, Brushes.Black, e.Bounds.X + boxSize + 4, e.Bounds.Y + (e.Bounds.Height - szStr.Height) / 2.0F)

        End If
        If isListRow Then
            e.DrawFocusRectangle()
        End If
    End Sub

#End Region

End Class
