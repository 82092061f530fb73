' Drives the main form's picture-box buttons and three context menus. On mouse events each picture
' box swaps its Image among the Normal, Hover, Down, Selected and Disable resources in
' ImageResources. The choice rests on AppState.Document.PaperType, PaperOrientation and HasImage,
' so that shared document state decides what each box shows at the moment the pointer moves.
' Clicks on the three layout boxes pass to a layout action for each paper size. The context menus
' own no items: on Opening each takes the items of a main menu item's drop-down through
' AssignDropDownOwner, and on Closing it hands them back, so the Closing handler is what keeps the
' main menu whole.
Imports PanelImages
Imports selroTia.c_Data
Imports selroTia.c_Data.PaperSize

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paper types come in pairs, a base size and its C variant, and each Case sends both members
    ''' of a pair to the same C-layout action; for example, A3 and A3C both reach SelectA3CLayout.
    ''' The action is called as a plain method with Nothing for sender and e, so it gets no event
    ''' data. A PaperType outside the ten listed values matches no Case and nothing happens.
    ''' </summary>
    Private Sub LayoutCPictureBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayoutCPictureBox.Click
        Select Case AppState.Document.PaperType
            Case A4, A4C
                SelectA4CLayout(Nothing, Nothing)
            Case B4, B4C
                SelectB4CLayout(Nothing, Nothing)
            Case A3, A3C
                SelectA3CLayout(Nothing, Nothing)
            Case A2, A2C
                SelectA2CLayout(Nothing, Nothing)
            Case A2N, A2NC
                SelectA2NCLayout(Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Same paper grouping as LayoutCPictureBox_Click, but goes to the portrait action.
    ''' </summary>
    Private Sub LayoutPortraitPictureBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayoutPortraitPictureBox.Click
        Select Case AppState.Document.PaperType
            Case A4, A4C
                SelectA4PortraitLayout(Nothing, Nothing)
            Case B4, B4C
                SelectB4PortraitLayout(Nothing, Nothing)
            Case A3, A3C
                SelectA3PortraitLayout(Nothing, Nothing)
            Case A2, A2C
                SelectA2PortraitLayout(Nothing, Nothing)
            Case A2N, A2NC
                SelectA2NPortraitLayout(Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Landscape counterpart of the two click handlers above, with the same pairing; a PaperType
    ''' outside the listed values does nothing.
    ''' </summary>
    Private Sub LayoutLandscapePictureBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayoutLandscapePictureBox.Click
        Select Case AppState.Document.PaperType
            Case A4, A4C
                SelectA4LandscapeLayout(Nothing, Nothing)
            Case B4, B4C
                SelectB4LandscapeLayout(Nothing, Nothing)
            Case A3, A3C
                SelectA3LandscapeLayout(Nothing, Nothing)
            Case A2, A2C
                SelectA2LandscapeLayout(Nothing, Nothing)
            Case A2N, A2NC
                SelectA2NLandscapeLayout(Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Shows the selected image on release without checking PaperType. MouseLeave later derives the
    ''' image from PaperType again, so unless the paper is then A4 or A4C, the box falls back to its
    ''' normal image when the pointer leaves.
    ''' </summary>
    Private Sub SizeA4PictureBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SizeA4PictureBox.MouseUp
        SizeA4PictureBox.Image = ImageResources.SizeSSelected
    End Sub

    ''' <summary>
    ''' The pressed image is set without checking PaperType, so it also shows when A4 or A4C is
    ''' already current.
    ''' </summary>
    Private Sub SizeA4PictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SizeA4PictureBox.MouseDown
        SizeA4PictureBox.Image = ImageResources.SizeSDown
    End Sub

    Private Sub SizeA4PictureBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeA4PictureBox.MouseEnter
        ' The empty A4, A4C branch leaves the image unchanged, so a box already showing its
        ' selected image keeps it while hovered; every other paper type gets the hover image.
        Select Case AppState.Document.PaperType
            Case A4, A4C
            Case Else
                SizeA4PictureBox.Image = ImageResources.SizeSHover
        End Select
    End Sub

    Private Sub SizeA4PictureBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeA4PictureBox.MouseLeave
        ' Restores the resting image: Selected when the paper is A4 or its C variant A4C, and
        ' Normal for every other value, including any type not listed here.
        Select Case AppState.Document.PaperType
            Case A4, A4C
                SizeA4PictureBox.Image = ImageResources.SizeSSelected
            Case Else
                SizeA4PictureBox.Image = ImageResources.SizeSNormal
        End Select
    End Sub

    ''' <summary>
    ''' Same four-event pattern as SizeA4PictureBox, for B4 and B4C.
    ''' </summary>
    Private Sub SizeB4PictureBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SizeB4PictureBox.MouseUp
        ' The B4 box uses the SizeM image set; its logic matches the A4 box line for line.
        SizeB4PictureBox.Image = ImageResources.SizeMSelected
    End Sub

    Private Sub SizeB4PictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SizeB4PictureBox.MouseDown
        SizeB4PictureBox.Image = ImageResources.SizeMDown
    End Sub

    Private Sub SizeB4PictureBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeB4PictureBox.MouseEnter
        Select Case AppState.Document.PaperType
            Case B4, B4C
            Case Else
                SizeB4PictureBox.Image = ImageResources.SizeMHover
        End Select
    End Sub

    Private Sub SizeB4PictureBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeB4PictureBox.MouseLeave
        Select Case AppState.Document.PaperType
            Case B4, B4C
                SizeB4PictureBox.Image = ImageResources.SizeMSelected
            Case Else
                SizeB4PictureBox.Image = ImageResources.SizeMNormal
        End Select
    End Sub

    ''' <summary>
    ''' Same four-event pattern as SizeA4PictureBox, for A3 and A3C.
    ''' </summary>
    Private Sub SizeA3PictureBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SizeA3PictureBox.MouseUp
        ' The A3 box uses the SizeL image set with the same rules as the A4 box.
        SizeA3PictureBox.Image = ImageResources.SizeLSelected
    End Sub

    Private Sub SizeA3PictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SizeA3PictureBox.MouseDown
        SizeA3PictureBox.Image = ImageResources.SizeLDown
    End Sub

    Private Sub SizeA3PictureBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeA3PictureBox.MouseEnter
        Select Case AppState.Document.PaperType
            Case A3, A3C
            Case Else
                SizeA3PictureBox.Image = ImageResources.SizeLHover
        End Select
    End Sub

    Private Sub SizeA3PictureBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeA3PictureBox.MouseLeave
        Select Case AppState.Document.PaperType
            Case A3, A3C
                SizeA3PictureBox.Image = ImageResources.SizeLSelected
            Case Else
                SizeA3PictureBox.Image = ImageResources.SizeLNormal
        End Select
    End Sub

    ''' <summary>
    ''' Same four-event pattern as SizeA4PictureBox, for A2 and A2C.
    ''' </summary>
    Private Sub SizeA2PictureBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SizeA2PictureBox.MouseUp
        ' The A2 box uses the Size2L image set with the same rules as the A4 box.
        SizeA2PictureBox.Image = ImageResources.Size2LSelected
    End Sub

    Private Sub SizeA2PictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SizeA2PictureBox.MouseDown
        SizeA2PictureBox.Image = ImageResources.Size2LDown
    End Sub

    Private Sub SizeA2PictureBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeA2PictureBox.MouseEnter
        Select Case AppState.Document.PaperType
            Case A2, A2C
            Case Else
                SizeA2PictureBox.Image = ImageResources.Size2LHover
        End Select
    End Sub

    Private Sub SizeA2PictureBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeA2PictureBox.MouseLeave
        Select Case AppState.Document.PaperType
            Case A2, A2C
                SizeA2PictureBox.Image = ImageResources.Size2LSelected
            Case Else
                SizeA2PictureBox.Image = ImageResources.Size2LNormal
        End Select
    End Sub

    ''' <summary>
    ''' Same four-event pattern as SizeA4PictureBox, for A2N and A2NC.
    ''' </summary>
    Private Sub SizeA2NPictureBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SizeA2NPictureBox.MouseUp
        ' The A2N box uses the Size3L image set; A2N and A2NC are the pair treated as current in
        ' Enter and Leave below.
        SizeA2NPictureBox.Image = ImageResources.Size3LSelected
    End Sub

    Private Sub SizeA2NPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SizeA2NPictureBox.MouseDown
        SizeA2NPictureBox.Image = ImageResources.Size3LDown
    End Sub

    Private Sub SizeA2NPictureBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeA2NPictureBox.MouseEnter
        Select Case AppState.Document.PaperType
            Case A2N, A2NC
            Case Else
                SizeA2NPictureBox.Image = ImageResources.Size3LHover
        End Select
    End Sub

    Private Sub SizeA2NPictureBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeA2NPictureBox.MouseLeave
        Select Case AppState.Document.PaperType
            Case A2N, A2NC
                SizeA2NPictureBox.Image = ImageResources.Size3LSelected
            Case Else
                SizeA2NPictureBox.Image = ImageResources.Size3LNormal
        End Select
    End Sub

    ''' <summary>
    ''' The outer Case picks the image family and the inner If leaves out the C variant, so only a
    ''' pair's base type shows the pressed image. With A4 the box shows LayoutA4CDown; with A4C
    ''' nothing changes, so an active C layout keeps its selected image while pressed.
    ''' </summary>
    Private Sub LayoutCPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LayoutCPictureBox.MouseDown
        Select Case AppState.Document.PaperType
            Case A4, A4C
                If AppState.Document.PaperType <> A4C Then
                    LayoutCPictureBox.Image = ImageResources.LayoutA4CDown
                End If
            Case B4, B4C
                If AppState.Document.PaperType <> B4C Then
                    LayoutCPictureBox.Image = ImageResources.LayoutB4CDown
                End If
            Case A3, A3C
                If AppState.Document.PaperType <> A3C Then
                    LayoutCPictureBox.Image = ImageResources.LayoutA3CDown
                End If
            Case A2, A2C
                If AppState.Document.PaperType <> A2C Then
                    LayoutCPictureBox.Image = ImageResources.LayoutA2CDown
                End If
            Case A2N, A2NC
                If AppState.Document.PaperType <> A2NC Then
                    LayoutCPictureBox.Image = ImageResources.LayoutA2NcDown
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same rule as MouseDown, using the hover images. Hovering while PaperType is B4 shows
    ''' LayoutB4CHover, while B4C leaves the image untouched.
    ''' </summary>
    Private Sub LayoutCPictureBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayoutCPictureBox.MouseEnter
        Select Case AppState.Document.PaperType
            Case A4, A4C
                If AppState.Document.PaperType <> A4C Then
                    LayoutCPictureBox.Image = ImageResources.LayoutA4CHover
                End If
            Case B4, B4C
                If AppState.Document.PaperType <> B4C Then
                    LayoutCPictureBox.Image = ImageResources.LayoutB4CHover
                End If
            Case A3, A3C
                If AppState.Document.PaperType <> A3C Then
                    LayoutCPictureBox.Image = ImageResources.LayoutA3CHover
                End If
            Case A2, A2C
                If AppState.Document.PaperType <> A2C Then
                    LayoutCPictureBox.Image = ImageResources.LayoutA2CHover
                End If
            Case A2N, A2NC
                If AppState.Document.PaperType <> A2NC Then
                    LayoutCPictureBox.Image = ImageResources.LayoutA2NcHover
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Resting image for the C-layout box: Selected when the C variant itself is current, Normal
    ''' when the base size is. For example, A2C gives LayoutA2CSelected and A2 gives
    ''' LayoutA2CNormal. A PaperType outside the listed values leaves whatever image MouseEnter or
    ''' MouseDown last set.
    ''' </summary>
    Private Sub LayoutCPictureBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayoutCPictureBox.MouseLeave
        Select Case AppState.Document.PaperType
            Case A4, A4C
                If AppState.Document.PaperType = A4C Then
                    LayoutCPictureBox.Image = ImageResources.LayoutA4CSelected
                Else
                    LayoutCPictureBox.Image = ImageResources.LayoutA4CNormal
                End If
            Case B4, B4C
                If AppState.Document.PaperType = B4C Then
                    LayoutCPictureBox.Image = ImageResources.LayoutB4CSelected
                Else
                    LayoutCPictureBox.Image = ImageResources.LayoutB4CNormal
                End If
            Case A3, A3C
                If AppState.Document.PaperType = A3C Then
                    LayoutCPictureBox.Image = ImageResources.LayoutA3CSelected
                Else
                    LayoutCPictureBox.Image = ImageResources.LayoutA3CNormal
                End If
            Case A2, A2C
                If AppState.Document.PaperType = A2C Then
                    LayoutCPictureBox.Image = ImageResources.LayoutA2CSelected
                Else
                    LayoutCPictureBox.Image = ImageResources.LayoutA2CNormal
                End If
            Case A2N, A2NC
                If AppState.Document.PaperType = A2NC Then
                    LayoutCPictureBox.Image = ImageResources.LayoutA2NcSelected
                Else
                    LayoutCPictureBox.Image = ImageResources.LayoutA2NcNormal
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The condition passes for every C variant whatever the orientation, and for a base type only
    ''' when its orientation is not Portrait. Traced: A3 in Portrait fails and the box keeps its
    ''' image; A3 in Landscape passes and shows LayoutA3PortraitDown; A3C passes whatever
    ''' PaperOrientation holds. VB's Or and And do not short-circuit, so every comparison in the
    ''' condition is evaluated.
    ''' </summary>
    Private Sub LayoutPortraitPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LayoutPortraitPictureBox.MouseDown
        If (AppState.Document.PaperType = A4C) Or (AppState.Document.PaperType = B4C) Or (AppState.Document.PaperType = A3C) Or (AppState.Document.PaperType = A2C) Or (AppState.Document.PaperType = A2NC) Or _
            ((AppState.Document.PaperType = A4 Or AppState.Document.PaperType = B4 Or AppState.Document.PaperType = A3 Or AppState.Document.PaperType = A2 Or AppState.Document.PaperType = A2N) And _
            Not AppState.Document.PaperOrientation = ge_PaperOrientation.Portrait) Then
            ' Once past the check, both members of a pair map to the same Down image; for example,
            ' A2N and A2NC both give LayoutA2NPortraitDown.
            Select Case AppState.Document.PaperType
                Case A4, A4C
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA4PortraitDown
                Case B4, B4C
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutB4PortraitDown
                Case A3, A3C
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA3PortraitDown
                Case A2, A2C
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA2PortraitDown
                Case A2N, A2NC
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA2NPortraitDown
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same check as MouseDown, so hover feedback appears only where pressing would also show the
    ''' pressed image. It never appears on a base size that is already in portrait.
    ''' </summary>
    Private Sub LayoutPortraitPictureBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayoutPortraitPictureBox.MouseEnter
        If (AppState.Document.PaperType = A4C) Or (AppState.Document.PaperType = B4C) Or (AppState.Document.PaperType = A3C) Or (AppState.Document.PaperType = A2C) Or (AppState.Document.PaperType = A2NC) Or _
            ((AppState.Document.PaperType = A4 Or AppState.Document.PaperType = B4 Or AppState.Document.PaperType = A3 Or AppState.Document.PaperType = A2 Or AppState.Document.PaperType = A2N) And _
            Not AppState.Document.PaperOrientation = ge_PaperOrientation.Portrait) Then
            Select Case AppState.Document.PaperType
                Case A4, A4C
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA4PortraitHover
                Case B4, B4C
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutB4PortraitHover
                Case A3, A3C
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA3PortraitHover
                Case A2, A2C
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA2PortraitHover
                Case A2N, A2NC
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA2NPortraitHover
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Unlike the C-layout box, each paper type has its own Case here. A base type shows Selected
    ''' only when PaperOrientation is Portrait, while a C variant always shows Normal and ignores
    ''' PaperOrientation. So A4 in Portrait gives LayoutA4PortraitSelected, and A4C in Portrait
    ''' gives LayoutA4PortraitNormal.
    ''' </summary>
    Private Sub LayoutPortraitPictureBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayoutPortraitPictureBox.MouseLeave
        Select Case AppState.Document.PaperType
            Case A4
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Portrait Then
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA4PortraitSelected
                Else
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA4PortraitNormal
                End If
            ' A C variant never marks the portrait button as selected, whatever its orientation.
            Case A4C
                LayoutPortraitPictureBox.Image = ImageResources.LayoutA4PortraitNormal
            Case B4
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Portrait Then
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutB4PortraitSelected
                Else
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutB4PortraitNormal
                End If
            Case B4C
                LayoutPortraitPictureBox.Image = ImageResources.LayoutB4PortraitNormal
            Case A3
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Portrait Then
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA3PortraitSelected
                Else
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA3PortraitNormal
                End If
            Case A3C
                LayoutPortraitPictureBox.Image = ImageResources.LayoutA3PortraitNormal
            Case A2
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Portrait Then
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA2PortraitSelected
                Else
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA2PortraitNormal
                End If
            Case A2C
                LayoutPortraitPictureBox.Image = ImageResources.LayoutA2PortraitNormal
            Case A2N
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Portrait Then
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA2NPortraitSelected
                Else
                    LayoutPortraitPictureBox.Image = ImageResources.LayoutA2NPortraitNormal
                End If
            Case A2NC
                LayoutPortraitPictureBox.Image = ImageResources.LayoutA2NPortraitNormal
        End Select
    End Sub

    ''' <summary>
    ''' Mirror of the portrait check, using Landscape: it passes for any C variant, and for a base
    ''' type not already in Landscape. B4 in Landscape is skipped; B4 in Portrait shows
    ''' LayoutB4LandscapeDown.
    ''' </summary>
    Private Sub LayoutLandscapePictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LayoutLandscapePictureBox.MouseDown
        If (AppState.Document.PaperType = A4C) Or (AppState.Document.PaperType = B4C) Or (AppState.Document.PaperType = A3C) Or (AppState.Document.PaperType = A2C) Or (AppState.Document.PaperType = A2NC) Or _
            ((AppState.Document.PaperType = A4 Or AppState.Document.PaperType = B4 Or AppState.Document.PaperType = A3 Or AppState.Document.PaperType = A2 Or AppState.Document.PaperType = A2N) And _
            Not AppState.Document.PaperOrientation = ge_PaperOrientation.Landscape) Then
            Select Case AppState.Document.PaperType
                Case A4, A4C
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA4LandscapeDown
                Case B4, B4C
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutB4LandscapeDown
                Case A3, A3C
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA3LandscapeDown
                Case A2, A2C
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA2LandscapeDown
                Case A2N, A2NC
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA2NLandscapeDown
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same check as MouseDown, so a base size already in landscape gets no hover image.
    ''' </summary>
    Private Sub LayoutLandscapePictureBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayoutLandscapePictureBox.MouseEnter
        If (AppState.Document.PaperType = A4C) Or (AppState.Document.PaperType = B4C) Or (AppState.Document.PaperType = A3C) Or (AppState.Document.PaperType = A2C) Or (AppState.Document.PaperType = A2NC) Or _
            ((AppState.Document.PaperType = A4 Or AppState.Document.PaperType = B4 Or AppState.Document.PaperType = A3 Or AppState.Document.PaperType = A2 Or AppState.Document.PaperType = A2N) And _
            Not AppState.Document.PaperOrientation = ge_PaperOrientation.Landscape) Then
            Select Case AppState.Document.PaperType
                Case A4, A4C
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA4LandscapeHover
                Case B4, B4C
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutB4LandscapeHover
                Case A3, A3C
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA3LandscapeHover
                Case A2, A2C
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA2LandscapeHover
                Case A2N, A2NC
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA2NLandscapeHover
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Base types show Selected only in Landscape, and C variants always show Normal. A2N in
    ''' Landscape gives LayoutA2NLandscapeSelected, while A2NC gives LayoutA2NLandscapeNormal.
    ''' </summary>
    Private Sub LayoutLandscapePictureBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayoutLandscapePictureBox.MouseLeave
        Select Case AppState.Document.PaperType
            Case A4
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Landscape Then
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA4LandscapeSelected
                Else
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA4LandscapeNormal
                End If
            Case A4C
                LayoutLandscapePictureBox.Image = ImageResources.LayoutA4LandscapeNormal
            Case B4
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Landscape Then
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutB4LandscapeSelected
                Else
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutB4LandscapeNormal
                End If
            Case B4C
                LayoutLandscapePictureBox.Image = ImageResources.LayoutB4LandscapeNormal
            Case A3
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Landscape Then
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA3LandscapeSelected
                Else
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA3LandscapeNormal
                End If
            Case A3C
                LayoutLandscapePictureBox.Image = ImageResources.LayoutA3LandscapeNormal
            Case A2
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Landscape Then
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA2LandscapeSelected
                Else
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA2LandscapeNormal
                End If
            Case A2C
                LayoutLandscapePictureBox.Image = ImageResources.LayoutA2LandscapeNormal
            Case A2N
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Landscape Then
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA2NLandscapeSelected
                Else
                    LayoutLandscapePictureBox.Image = ImageResources.LayoutA2NLandscapeNormal
                End If
            Case A2NC
                LayoutLandscapePictureBox.Image = ImageResources.LayoutA2NLandscapeNormal
        End Select
    End Sub

    ''' <summary>
    ''' With no image in the document, the insert-text box keeps its disabled image through enter,
    ''' leave and press, so it never shows hover or pressed feedback. With an image present, the
    ''' three handlers move it through Hover, Normal and Down.
    ''' </summary>
    Private Sub InsertTextPictureBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles InsertTextPictureBox.MouseEnter
        If AppState.Document.HasImage = False Then
            InsertTextPictureBox.Image = ImageResources.AddTextDisable
        Else
            InsertTextPictureBox.Image = ImageResources.AddTextHover
        End If
    End Sub

    Private Sub InsertTextPictureBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InsertTextPictureBox.MouseLeave
        If AppState.Document.HasImage = False Then
            InsertTextPictureBox.Image = ImageResources.AddTextDisable
        Else
            InsertTextPictureBox.Image = ImageResources.AddTextNormal
        End If
    End Sub

    ''' <summary>
    ''' Declared with EventArgs rather than MouseEventArgs; VB's relaxed delegate conversion still
    ''' lets it handle MouseDown, because MouseEventArgs derives from EventArgs.
    ''' </summary>
    Private Sub InsertTextPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles InsertTextPictureBox.MouseDown
        If AppState.Document.HasImage = False Then
            InsertTextPictureBox.Image = ImageResources.AddTextDisable
        Else
            InsertTextPictureBox.Image = ImageResources.AddTextDown
        End If
    End Sub

    ''' <summary>
    ''' The context menu has no items of its own. They are taken from FileNewMenuItem's drop-down
    ''' just before it opens, and handed back in FileNewContextMenu_Closing.
    ''' </summary>
    Private Sub FileNewContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles FileNewContextMenu.Opening
        ' UpdateFileNewMenuState runs first, while the items still sit in FileNewMenuItem's
        ' drop-down.
        Me.UpdateFileNewMenuState(Nothing, Nothing)
        ' Moves every item into the context menu. A context menu with no items of its own can
        ' arrive at Opening with Cancel set; AssignDropDownOwner always returns True, so Cancel is
        ' always cleared here and the menu opens with the borrowed items.
        If Me.AssignDropDownOwner(Me.FileNewContextMenu, FileNewMenuItem.DropDown) Then
            e.Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' Borrows the items of StampMenuItem's drop-down and swaps in the context-menu variants of the
    ''' insert-text and paste entries. StampContextMenu_Closing undoes every change made
    ''' here.
    ''' </summary>
    Private Sub StampContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles StampContextMenu.Opening
        UpdateStampMenuState(Nothing, Nothing)
        If Me.AssignDropDownOwner(StampContextMenu, StampMenuItem.DropDown) Then
            e.Cancel = False
        End If
        ' After the move, the insert-text and paste entries are swapped for their FromContext
        ' variants. The separator and list-view entry are hidden on every opening, whatever
        ' ShowStampListInMenu holds.
        StampInsertTextMenuItem.Visible = False
        StampInsertTextFromContextMenuItem.Visible = True
        StampPasteMenuItem.Visible = False
        StampPasteFromContextMenuItem.Visible = True
        StampSeparator4.Visible = False
        StampListViewMenuItem.Visible = False
    End Sub

    Private Sub ImageEditContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ImageEditContextMenu.Opening
        ' Same borrow-on-open steps as the File New menu, applied to the ImageEditMenuItem
        ' drop-down.
        UpdateImageEditMenuState(Nothing, Nothing)
        If Me.AssignDropDownOwner(Me.ImageEditContextMenu, ImageEditMenuItem.DropDown) Then
            e.Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' Gives the borrowed items back to FileNewMenuItem. Without this the main menu item would be
    ''' left empty after the context menu closes.
    ''' </summary>
    Private Sub FileNewContextMenu_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs) Handles FileNewContextMenu.Closing
        ' The arguments are reversed from Opening: the target is the main drop-down and the source
        ' is the context menu, so every borrowed item moves back. ResetMenuItemDropDown runs only
        ' after the items are back in place.
        Me.AssignDropDownOwner(FileNewMenuItem.DropDown, Me.FileNewContextMenu)
        ResetMenuItemDropDown(FileNewMenuItem, Nothing)
    End Sub

    Private Sub StampContextMenu_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs) Handles StampContextMenu.Closing
        ' Items go back first, then the visibility changes made in Opening are reversed for the
        ' main menu.
        Me.AssignDropDownOwner(StampMenuItem.DropDown, StampContextMenu)
        ResetMenuItemDropDown(StampMenuItem, Nothing)
        StampInsertTextMenuItem.Visible = True
        StampInsertTextFromContextMenuItem.Visible = False
        StampPasteMenuItem.Visible = True
        StampPasteFromContextMenuItem.Visible = False
        ' The separator and list-view entry come back only when ShowStampListInMenu is set.
        ' Otherwise they stay hidden, as Opening left them.
        If AppState.ShowStampListInMenu Then
            StampSeparator4.Visible = True
            StampListViewMenuItem.Visible = True
        End If
    End Sub

    Private Sub ImageEditContextMenu_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs) Handles ImageEditContextMenu.Closing
        ' Returns the image-edit items to ImageEditMenuItem before ResetMenuItemDropDown runs, in
        ' the same order as the other two Closing handlers.
        Me.AssignDropDownOwner(ImageEditMenuItem.DropDown, Me.ImageEditContextMenu)
        ResetMenuItemDropDown(ImageEditMenuItem, Nothing)
    End Sub

    ''' <summary>
    ''' Moves every item of source into target by setting each item's Owner; assigning Owner removes
    ''' a ToolStripItem from its old Items collection and adds it to the new one. Both drop-downs
    ''' must be non-null. The result is always True, and the Opening handlers use it to clear
    ''' e.Cancel.
    ''' </summary>
    Private Function AssignDropDownOwner(ByVal target As System.Windows.Forms.ToolStripDropDown, ByVal source As System.Windows.Forms.ToolStripDropDown) As Boolean

        Dim first As Integer = 0
        ' The count is taken once, before the loop, because each pass shrinks source.Items. Traced
        ' with three items: last is 2 and the loop runs for 0, 1 and 2. Each pass moves whatever
        ' item is first at that moment, so the items reach target in their original order and
        ' source ends empty. An empty source gives last = -1 and the loop does not run.
        Dim last As Integer = source.Items.Count - 1
        For index As Integer = first To last
            ' The code reads index 0 rather than index because after each move the next item has
            ' shifted to the front; reading source.Items(index) would skip every other item and
            ' then run past the end.
            source.Items(0).Owner = target
        Next
        Return True
    End Function

End Class
