Imports PanelImages
Imports selroTia.c_Data
Imports selroTia.c_Data.PaperSize

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each paper has a plain and a C variant. Both go to the same C-layout action for that paper.
    ''' A paper type outside these ten cases does nothing.
    ''' </summary>
    Private Sub RouteStageOneByPaper(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture03.Click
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
    ''' Same paper grouping as RouteStageOneByPaper, but goes to the portrait action.
    ''' </summary>
    Private Sub RouteStageTwoByPaper(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture02.Click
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
    ''' Same paper grouping, but goes to the landscape action.
    ''' </summary>
    Private Sub RouteStageThreeByPaper(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture01.Click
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
    ''' Runs on MouseUp. It shows the selected picture whatever the current paper is.
    ''' </summary>
    Private Sub SetFirstPreviewImageOnHover(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SwatchPicture13.MouseUp
        SwatchPicture13.Image = ImageResources.SizeSSelected
    End Sub

    ''' <summary>
    ''' Runs on MouseDown and always shows the pressed picture.
    ''' </summary>
    Private Sub ResetFirstPreviewImageOnLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SwatchPicture13.MouseDown
        SwatchPicture13.Image = ImageResources.SizeSDown
    End Sub

    ''' <summary>
    ''' Runs on MouseEnter. When A4 or A4C is already the current paper, the selected picture is
    ''' kept instead of the hover one.
    ''' </summary>
    Private Sub UpdateFirstPreviewForNonA4(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture13.MouseEnter
        Select Case AppState.Document.PaperType
            ' Left empty on purpose, so the current paper keeps its selected look.
            Case A4, A4C
            Case Else
                SwatchPicture13.Image = ImageResources.SizeSHover
        End Select
    End Sub

    ''' <summary>
    ''' Runs on MouseLeave. It shows selected for the current paper and normal for any other.
    ''' </summary>
    Private Sub UpdateFirstPreviewByPaper(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture13.MouseLeave
        Select Case AppState.Document.PaperType
            Case A4, A4C
                SwatchPicture13.Image = ImageResources.SizeSSelected
            Case Else
                SwatchPicture13.Image = ImageResources.SizeSNormal
        End Select
    End Sub

    ''' <summary>
    ''' Same four-event pattern as SwatchPicture13, for B4 and B4C.
    ''' </summary>
    Private Sub SetSecondPreviewImageOnHover(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SwatchPicture12.MouseUp
        SwatchPicture12.Image = ImageResources.SizeMSelected
    End Sub

    Private Sub ResetSecondPreviewImageOnLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SwatchPicture12.MouseDown
        SwatchPicture12.Image = ImageResources.SizeMDown
    End Sub

    Private Sub UpdateSecondPreviewForNonB4(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture12.MouseEnter
        Select Case AppState.Document.PaperType
            Case B4, B4C
            Case Else
                SwatchPicture12.Image = ImageResources.SizeMHover
        End Select
    End Sub

    Private Sub UpdateSecondPreviewByPaper(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture12.MouseLeave
        Select Case AppState.Document.PaperType
            Case B4, B4C
                SwatchPicture12.Image = ImageResources.SizeMSelected
            Case Else
                SwatchPicture12.Image = ImageResources.SizeMNormal
        End Select
    End Sub

    ''' <summary>
    ''' Same four-event pattern as SwatchPicture13, for A3 and A3C.
    ''' </summary>
    Private Sub SetThirdPreviewImageOnHover(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SwatchPicture11.MouseUp
        SwatchPicture11.Image = ImageResources.SizeLSelected
    End Sub

    Private Sub ResetThirdPreviewImageOnLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SwatchPicture11.MouseDown
        SwatchPicture11.Image = ImageResources.SizeLDown
    End Sub

    Private Sub UpdateThirdPreviewForNonA3(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture11.MouseEnter
        Select Case AppState.Document.PaperType
            Case A3, A3C
            Case Else
                SwatchPicture11.Image = ImageResources.SizeLHover
        End Select
    End Sub

    Private Sub UpdateThirdPreviewByPaper(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture11.MouseLeave
        Select Case AppState.Document.PaperType
            Case A3, A3C
                SwatchPicture11.Image = ImageResources.SizeLSelected
            Case Else
                SwatchPicture11.Image = ImageResources.SizeLNormal
        End Select
    End Sub

    ''' <summary>
    ''' Same four-event pattern as SwatchPicture13, for A2 and A2C.
    ''' </summary>
    Private Sub SetFourthPreviewImageOnHover(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SwatchPicture14.MouseUp
        SwatchPicture14.Image = ImageResources.Size2LSelected
    End Sub

    Private Sub ResetFourthPreviewImageOnLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SwatchPicture14.MouseDown
        SwatchPicture14.Image = ImageResources.Size2LDown
    End Sub

    Private Sub UpdateFourthPreviewForNonA2(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture14.MouseEnter
        Select Case AppState.Document.PaperType
            Case A2, A2C
            Case Else
                SwatchPicture14.Image = ImageResources.Size2LHover
        End Select
    End Sub

    Private Sub UpdateFourthPreviewByPaper(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture14.MouseLeave
        Select Case AppState.Document.PaperType
            Case A2, A2C
                SwatchPicture14.Image = ImageResources.Size2LSelected
            Case Else
                SwatchPicture14.Image = ImageResources.Size2LNormal
        End Select
    End Sub

    ''' <summary>
    ''' Same four-event pattern as SwatchPicture13, for A2N and A2NC.
    ''' </summary>
    Private Sub SetFifthPreviewImageOnHover(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SwatchPicture15.MouseUp
        SwatchPicture15.Image = ImageResources.Size3LSelected
    End Sub

    Private Sub ResetFifthPreviewImageOnLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SwatchPicture15.MouseDown
        SwatchPicture15.Image = ImageResources.Size3LDown
    End Sub

    Private Sub UpdateFifthPreviewForNonA2N(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture15.MouseEnter
        Select Case AppState.Document.PaperType
            Case A2N, A2NC
            Case Else
                SwatchPicture15.Image = ImageResources.Size3LHover
        End Select
    End Sub

    Private Sub UpdateFifthPreviewByPaper(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture15.MouseLeave
        Select Case AppState.Document.PaperType
            Case A2N, A2NC
                SwatchPicture15.Image = ImageResources.Size3LSelected
            Case Else
                SwatchPicture15.Image = ImageResources.Size3LNormal
        End Select
    End Sub

    ''' <summary>
    ''' Pressed picture for the C-layout button, chosen by paper. Both variants of a paper share one
    ''' case, and the inner test skips the C variant so its selected picture stays. Example: A3
    ''' shows LayoutA3CDown, while A3C leaves the image unchanged.
    ''' </summary>
    Private Sub ShowOrientedPreviewOnHover(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SwatchPicture03.MouseDown
        Select Case AppState.Document.PaperType
            Case A4, A4C
                If AppState.Document.PaperType <> A4C Then
                    SwatchPicture03.Image = ImageResources.LayoutA4CDown
                End If
            Case B4, B4C
                If AppState.Document.PaperType <> B4C Then
                    SwatchPicture03.Image = ImageResources.LayoutB4CDown
                End If
            Case A3, A3C
                If AppState.Document.PaperType <> A3C Then
                    SwatchPicture03.Image = ImageResources.LayoutA3CDown
                End If
            Case A2, A2C
                If AppState.Document.PaperType <> A2C Then
                    SwatchPicture03.Image = ImageResources.LayoutA2CDown
                End If
            Case A2N, A2NC
                If AppState.Document.PaperType <> A2NC Then
                    SwatchPicture03.Image = ImageResources.LayoutA2NcDown
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Hover picture for the C-layout button, with the same rule: nothing changes while the C
    ''' variant is current.
    ''' </summary>
    Private Sub UpdateOrientedPreviewFallback(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture03.MouseEnter
        Select Case AppState.Document.PaperType
            Case A4, A4C
                If AppState.Document.PaperType <> A4C Then
                    SwatchPicture03.Image = ImageResources.LayoutA4CHover
                End If
            Case B4, B4C
                If AppState.Document.PaperType <> B4C Then
                    SwatchPicture03.Image = ImageResources.LayoutB4CHover
                End If
            Case A3, A3C
                If AppState.Document.PaperType <> A3C Then
                    SwatchPicture03.Image = ImageResources.LayoutA3CHover
                End If
            Case A2, A2C
                If AppState.Document.PaperType <> A2C Then
                    SwatchPicture03.Image = ImageResources.LayoutA2CHover
                End If
            Case A2N, A2NC
                If AppState.Document.PaperType <> A2NC Then
                    SwatchPicture03.Image = ImageResources.LayoutA2NcHover
                End If
        End Select
    End Sub

    ''' <summary>
    ''' On leave, the C variant shows selected and the plain paper shows normal.
    ''' </summary>
    Private Sub UpdateOrientedPreviewByColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture03.MouseLeave
        Select Case AppState.Document.PaperType
            Case A4, A4C
                If AppState.Document.PaperType = A4C Then
                    SwatchPicture03.Image = ImageResources.LayoutA4CSelected
                Else
                    SwatchPicture03.Image = ImageResources.LayoutA4CNormal
                End If
            Case B4, B4C
                If AppState.Document.PaperType = B4C Then
                    SwatchPicture03.Image = ImageResources.LayoutB4CSelected
                Else
                    SwatchPicture03.Image = ImageResources.LayoutB4CNormal
                End If
            Case A3, A3C
                If AppState.Document.PaperType = A3C Then
                    SwatchPicture03.Image = ImageResources.LayoutA3CSelected
                Else
                    SwatchPicture03.Image = ImageResources.LayoutA3CNormal
                End If
            Case A2, A2C
                If AppState.Document.PaperType = A2C Then
                    SwatchPicture03.Image = ImageResources.LayoutA2CSelected
                Else
                    SwatchPicture03.Image = ImageResources.LayoutA2CNormal
                End If
            Case A2N, A2NC
                If AppState.Document.PaperType = A2NC Then
                    SwatchPicture03.Image = ImageResources.LayoutA2NcSelected
                Else
                    SwatchPicture03.Image = ImageResources.LayoutA2NcNormal
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Pressed picture for the portrait button. It changes unless the paper is a plain one that is
    ''' already in portrait, the only state in which this button counts as selected. Any C variant
    ''' always counts as not selected here, whatever the orientation.
    ''' </summary>
    Private Sub ShowNonPortraitPreviewOnHover(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SwatchPicture02.MouseDown
        If (AppState.Document.PaperType = A4C) Or (AppState.Document.PaperType = B4C) Or (AppState.Document.PaperType = A3C) Or (AppState.Document.PaperType = A2C) Or (AppState.Document.PaperType = A2NC) Or _
            ((AppState.Document.PaperType = A4 Or AppState.Document.PaperType = B4 Or AppState.Document.PaperType = A3 Or AppState.Document.PaperType = A2 Or AppState.Document.PaperType = A2N) And _
            Not AppState.Document.PaperOrientation = ge_PaperOrientation.Portrait) Then
            Select Case AppState.Document.PaperType
                Case A4, A4C
                    SwatchPicture02.Image = ImageResources.LayoutA4PortraitDown
                Case B4, B4C
                    SwatchPicture02.Image = ImageResources.LayoutB4PortraitDown
                Case A3, A3C
                    SwatchPicture02.Image = ImageResources.LayoutA3PortraitDown
                Case A2, A2C
                    SwatchPicture02.Image = ImageResources.LayoutA2PortraitDown
                Case A2N, A2NC
                    SwatchPicture02.Image = ImageResources.LayoutA2NPortraitDown
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Hover picture for the portrait button, using the same condition as the MouseDown handler.
    ''' </summary>
    Private Sub UpdateNonPortraitPreview(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture02.MouseEnter
        If (AppState.Document.PaperType = A4C) Or (AppState.Document.PaperType = B4C) Or (AppState.Document.PaperType = A3C) Or (AppState.Document.PaperType = A2C) Or (AppState.Document.PaperType = A2NC) Or _
            ((AppState.Document.PaperType = A4 Or AppState.Document.PaperType = B4 Or AppState.Document.PaperType = A3 Or AppState.Document.PaperType = A2 Or AppState.Document.PaperType = A2N) And _
            Not AppState.Document.PaperOrientation = ge_PaperOrientation.Portrait) Then
            Select Case AppState.Document.PaperType
                Case A4, A4C
                    SwatchPicture02.Image = ImageResources.LayoutA4PortraitHover
                Case B4, B4C
                    SwatchPicture02.Image = ImageResources.LayoutB4PortraitHover
                Case A3, A3C
                    SwatchPicture02.Image = ImageResources.LayoutA3PortraitHover
                Case A2, A2C
                    SwatchPicture02.Image = ImageResources.LayoutA2PortraitHover
                Case A2N, A2NC
                    SwatchPicture02.Image = ImageResources.LayoutA2NPortraitHover
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Plain papers show selected only in portrait orientation.
    ''' </summary>
    Private Sub UpdatePortraitPreviewByPaper(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture02.MouseLeave
        Select Case AppState.Document.PaperType
            Case A4
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Portrait Then
                    SwatchPicture02.Image = ImageResources.LayoutA4PortraitSelected
                Else
                    SwatchPicture02.Image = ImageResources.LayoutA4PortraitNormal
                End If
            ' The C variants always show normal, even when the orientation is portrait, because
            ' the C-layout button holds the selection then.
            Case A4C
                SwatchPicture02.Image = ImageResources.LayoutA4PortraitNormal
            Case B4
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Portrait Then
                    SwatchPicture02.Image = ImageResources.LayoutB4PortraitSelected
                Else
                    SwatchPicture02.Image = ImageResources.LayoutB4PortraitNormal
                End If
            Case B4C
                SwatchPicture02.Image = ImageResources.LayoutB4PortraitNormal
            Case A3
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Portrait Then
                    SwatchPicture02.Image = ImageResources.LayoutA3PortraitSelected
                Else
                    SwatchPicture02.Image = ImageResources.LayoutA3PortraitNormal
                End If
            Case A3C
                SwatchPicture02.Image = ImageResources.LayoutA3PortraitNormal
            Case A2
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Portrait Then
                    SwatchPicture02.Image = ImageResources.LayoutA2PortraitSelected
                Else
                    SwatchPicture02.Image = ImageResources.LayoutA2PortraitNormal
                End If
            Case A2C
                SwatchPicture02.Image = ImageResources.LayoutA2PortraitNormal
            Case A2N
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Portrait Then
                    SwatchPicture02.Image = ImageResources.LayoutA2NPortraitSelected
                Else
                    SwatchPicture02.Image = ImageResources.LayoutA2NPortraitNormal
                End If
            Case A2NC
                SwatchPicture02.Image = ImageResources.LayoutA2NPortraitNormal
        End Select
    End Sub

    ''' <summary>
    ''' Pressed picture for the landscape button. This mirrors the portrait rule: no change only for
    ''' a plain paper already in landscape.
    ''' </summary>
    Private Sub ShowNonLandscapePreviewOnHover(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SwatchPicture01.MouseDown
        If (AppState.Document.PaperType = A4C) Or (AppState.Document.PaperType = B4C) Or (AppState.Document.PaperType = A3C) Or (AppState.Document.PaperType = A2C) Or (AppState.Document.PaperType = A2NC) Or _
            ((AppState.Document.PaperType = A4 Or AppState.Document.PaperType = B4 Or AppState.Document.PaperType = A3 Or AppState.Document.PaperType = A2 Or AppState.Document.PaperType = A2N) And _
            Not AppState.Document.PaperOrientation = ge_PaperOrientation.Landscape) Then
            Select Case AppState.Document.PaperType
                Case A4, A4C
                    SwatchPicture01.Image = ImageResources.LayoutA4LandscapeDown
                Case B4, B4C
                    SwatchPicture01.Image = ImageResources.LayoutB4LandscapeDown
                Case A3, A3C
                    SwatchPicture01.Image = ImageResources.LayoutA3LandscapeDown
                Case A2, A2C
                    SwatchPicture01.Image = ImageResources.LayoutA2LandscapeDown
                Case A2N, A2NC
                    SwatchPicture01.Image = ImageResources.LayoutA2NLandscapeDown
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Hover picture for the landscape button, using the same condition as the MouseDown handler.
    ''' </summary>
    Private Sub UpdateNonLandscapePreview(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture01.MouseEnter
        If (AppState.Document.PaperType = A4C) Or (AppState.Document.PaperType = B4C) Or (AppState.Document.PaperType = A3C) Or (AppState.Document.PaperType = A2C) Or (AppState.Document.PaperType = A2NC) Or _
            ((AppState.Document.PaperType = A4 Or AppState.Document.PaperType = B4 Or AppState.Document.PaperType = A3 Or AppState.Document.PaperType = A2 Or AppState.Document.PaperType = A2N) And _
            Not AppState.Document.PaperOrientation = ge_PaperOrientation.Landscape) Then
            Select Case AppState.Document.PaperType
                Case A4, A4C
                    SwatchPicture01.Image = ImageResources.LayoutA4LandscapeHover
                Case B4, B4C
                    SwatchPicture01.Image = ImageResources.LayoutB4LandscapeHover
                Case A3, A3C
                    SwatchPicture01.Image = ImageResources.LayoutA3LandscapeHover
                Case A2, A2C
                    SwatchPicture01.Image = ImageResources.LayoutA2LandscapeHover
                Case A2N, A2NC
                    SwatchPicture01.Image = ImageResources.LayoutA2NLandscapeHover
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Plain papers show selected only in landscape orientation. The C variants always show normal.
    ''' </summary>
    Private Sub UpdateLandscapePreviewByPaper(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture01.MouseLeave
        Select Case AppState.Document.PaperType
            Case A4
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Landscape Then
                    SwatchPicture01.Image = ImageResources.LayoutA4LandscapeSelected
                Else
                    SwatchPicture01.Image = ImageResources.LayoutA4LandscapeNormal
                End If
            Case A4C
                SwatchPicture01.Image = ImageResources.LayoutA4LandscapeNormal
            Case B4
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Landscape Then
                    SwatchPicture01.Image = ImageResources.LayoutB4LandscapeSelected
                Else
                    SwatchPicture01.Image = ImageResources.LayoutB4LandscapeNormal
                End If
            Case B4C
                SwatchPicture01.Image = ImageResources.LayoutB4LandscapeNormal
            Case A3
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Landscape Then
                    SwatchPicture01.Image = ImageResources.LayoutA3LandscapeSelected
                Else
                    SwatchPicture01.Image = ImageResources.LayoutA3LandscapeNormal
                End If
            Case A3C
                SwatchPicture01.Image = ImageResources.LayoutA3LandscapeNormal
            Case A2
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Landscape Then
                    SwatchPicture01.Image = ImageResources.LayoutA2LandscapeSelected
                Else
                    SwatchPicture01.Image = ImageResources.LayoutA2LandscapeNormal
                End If
            Case A2C
                SwatchPicture01.Image = ImageResources.LayoutA2LandscapeNormal
            Case A2N
                If AppState.Document.PaperOrientation = ge_PaperOrientation.Landscape Then
                    SwatchPicture01.Image = ImageResources.LayoutA2NLandscapeSelected
                Else
                    SwatchPicture01.Image = ImageResources.LayoutA2NLandscapeNormal
                End If
            Case A2NC
                SwatchPicture01.Image = ImageResources.LayoutA2NLandscapeNormal
        End Select
    End Sub

    ''' <summary>
    ''' Without an image in the document, the add-text button keeps its disabled picture through
    ''' hover, leave and press.
    ''' </summary>
    Private Sub UpdateThirdPreviewByFlagA(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture17.MouseEnter
        If AppState.Document.HasImage = False Then
            SwatchPicture17.Image = ImageResources.AddTextDisable
        Else
            SwatchPicture17.Image = ImageResources.AddTextHover
        End If
    End Sub

    ''' <summary>
    ''' On leave it shows the disabled picture when there is no image, and the normal picture
    ''' otherwise.
    ''' </summary>
    Private Sub UpdateThirdPreviewByFlagB(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture17.MouseLeave
        If AppState.Document.HasImage = False Then
            SwatchPicture17.Image = ImageResources.AddTextDisable
        Else
            SwatchPicture17.Image = ImageResources.AddTextNormal
        End If
    End Sub

    ''' <summary>
    ''' On press it shows the disabled picture when there is no image, and the pressed picture
    ''' otherwise.
    ''' </summary>
    Private Sub UpdateThirdPreviewByFlagC(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwatchPicture17.MouseDown
        If AppState.Document.HasImage = False Then
            SwatchPicture17.Image = ImageResources.AddTextDisable
        Else
            SwatchPicture17.Image = ImageResources.AddTextDown
        End If
    End Sub

    ''' <summary>
    ''' The context menu has no items of its own. They are taken from ToolMenuItem08's drop-down
    ''' just before it opens, and handed back in CloseFirstDropDown.
    ''' </summary>
    Private Sub ValidateFirstDropDownOpening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SwatchContextMenu.Opening
        Me.UpdateSwatchMenuState(Nothing, Nothing)
        If Me.AssignDropDownOwner(Me.SwatchContextMenu, ToolMenuItem08.DropDown) Then
            ' Windows Forms sets Cancel to True when a context menu is empty as Opening is raised.
            ' Clearing it lets the menu show the items that were just moved in.
            e.Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' Borrows the items of StampMenuItem's drop-down and swaps in the context-menu variants of the
    ''' insert-text and paste entries. CloseSecondDropDownAndRestoreMenus undoes every change made
    ''' here.
    ''' </summary>
    Private Sub ShowMainMenuAndHideDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles StampContextMenu.Opening
        UpdateStampMenuState(Nothing, Nothing)
        If Me.AssignDropDownOwner(StampContextMenu, StampMenuItem.DropDown) Then
            e.Cancel = False
        End If
        ' These visibility changes affect the moved items themselves, so they must be reversed on
        ' Closing or the main menu would show the context versions.
        StampInsertTextMenuItem.Visible = False
        StampInsertTextFromContextMenuItem.Visible = True
        StampPasteMenuItem.Visible = False
        StampPasteFromContextMenuItem.Visible = True
        StampSeparator4.Visible = False
        StampListViewMenuItem.Visible = False
    End Sub

    Private Sub ValidateSecondDropDownOpening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ImageEditContextMenu.Opening
        UpdateImageEditMenuState(Nothing, Nothing)
        If Me.AssignDropDownOwner(Me.ImageEditContextMenu, ImageEditMenuItem.DropDown) Then
            e.Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' Gives the borrowed items back to ToolMenuItem08. Without this the main menu item would be
    ''' left empty after the context menu closes.
    ''' </summary>
    Private Sub CloseFirstDropDown(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs) Handles SwatchContextMenu.Closing
        Me.AssignDropDownOwner(ToolMenuItem08.DropDown, Me.SwatchContextMenu)
        ResetMenuItemDropDown(ToolMenuItem08, Nothing)
    End Sub

    ''' <summary>
    ''' Returns the items to StampMenuItem's drop-down and restores the main-menu entries that the
    ''' Opening handler swapped out.
    ''' </summary>
    Private Sub CloseSecondDropDownAndRestoreMenus(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs) Handles StampContextMenu.Closing
        Me.AssignDropDownOwner(StampMenuItem.DropDown, StampContextMenu)
        ResetMenuItemDropDown(StampMenuItem, Nothing)
        StampInsertTextMenuItem.Visible = True
        StampInsertTextFromContextMenuItem.Visible = False
        StampPasteMenuItem.Visible = True
        StampPasteFromContextMenuItem.Visible = False
        ' The separator and list-view entry come back only when ShowStampListInMenu is set. Otherwise they
        ' stay hidden, as Opening left them.
        If AppState.ShowStampListInMenu Then
            StampSeparator4.Visible = True
            StampListViewMenuItem.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Gives the borrowed items back to ImageEditMenuItem's drop-down.
    ''' </summary>
    Private Sub CloseThirdDropDown(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs) Handles ImageEditContextMenu.Closing
        Me.AssignDropDownOwner(ImageEditMenuItem.DropDown, Me.ImageEditContextMenu)
        ResetMenuItemDropDown(ImageEditMenuItem, Nothing)
    End Sub

    ''' <summary>
    ''' Moves every item of source into target by setting each item's Owner, so the same menu items
    ''' can appear in either the main menu or a context menu.
    ''' </summary>
    Private Function AssignDropDownOwner(ByVal target As System.Windows.Forms.ToolStripDropDown, ByVal source As System.Windows.Forms.ToolStripDropDown) As Boolean

        Dim first As Integer = 0
        ' The count is read once before the loop. Setting Owner takes the item out of
        ' source.Items, so the collection shrinks on every pass. An empty source gives last = -1
        ' and the loop does not run.
        Dim last As Integer = source.Items.Count - 1
        For index As Integer = first To last
            ' Always index 0. Each move shifts the rest forward, so indexing by the loop variable
            ' would skip every second item and then run past the end.
            source.Items(0).Owner = target
        Next
        ' Always True. The callers' If tests therefore always pass.
        Return True
    End Function

End Class
