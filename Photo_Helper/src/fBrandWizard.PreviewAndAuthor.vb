' Drives the preview and the Author/Title side of the branding wizard. Clicks on tabs and options
' write choices into photoHelper.ProcessingInfo, then call SynchTabSelection. SynchTabSelection
' reads those settings back into the panels, check images, radio buttons and location markers, and
' finally calls LoadPreview. LoadPreview copies the base photo to a temp file, draws the overlay
' from ProcessingInfo at the rectangle given by GetOverlayOptions, and shows a copy in picPreview.
' BrandingType is the shared state that selects the panel: 1 author, 2 title, 3 custom text, 4
' image. Other handlers drag the form by a label, close it and enlarge icons on hover.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports EXIF_Helper
Imports CommonLibrary


Partial Public Class fBrandWizard
    Inherits System.Windows.Forms.Form

#Region " ReInit, Show/Hide Tool Label, Help Tooltips, Dragging "

    ''' <summary>
    ''' Resets the help labels on all three option panels to the same default prompt.
    ''' SynchTabSelection calls it last, so each tab switch clears any roll-over text left over from
    ''' before. Errors are swallowed.
    ''' </summary>
    Private Sub ClearToolLabel()
        Try
            lbATToolHelp.Text = "Please 'Roll-Over' any option to see more help"
            lbCTToolHelp.Text = "Please 'Roll-Over' any option to see more help"
            lbImgToolHelp.Text = "Please 'Roll-Over' any option to see more help"
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Lets the user pick the author/title text colour. It stores the colour in ProcessingInfo,
    ''' then resynchronizes the Author tab so the swatch, its label contrast and the preview all
    ''' show the new colour. Cancelling the dialog changes nothing.
    ''' </summary>
    Private Sub lbAuthorFontColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbATFontColor.Click
        Try
            Dim oColorFontColor As New ColorDialog

            If oColorFontColor.ShowDialog = Windows.Forms.DialogResult.OK Then
                photoHelper.ProcessingInfo.AuthorFontColor = oColorFontColor.Color
                SynchTabSelection(lbTabAuthor)
            End If
            ' The dialog is disposed whether or not OK was chosen; an exception before this point
            ' skips the dispose and only sets the status bar message.
            oColorFontColor.Dispose()

        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' When the form is shown with ShowDialog, setting DialogResult closes it and returns Cancel to
    ''' the caller.
    ''' </summary>
    Private Sub picExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Moves the form by the same screen distance the cursor has travelled since MouseDown.
    ''' Example: the press was at screen (100,100) with the form at (50,40); moving the cursor to
    ''' (130,90) gives offsets +30 and -10, so the form goes to (80,30).
    ''' </summary>
    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                ' Screen coordinates are used because the label moves with the form, so client
                ' coordinates would shift under the cursor while dragging.
                Dim pntCurr As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                Dim intPointX As Integer = pntCurr.X - pntMStart.X
                Me.Left = pntFStart.X + intPointX
                Dim intPointY As Integer = pntCurr.Y - pntMStart.Y
                Me.Top = pntFStart.Y + intPointY
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ends the drag; the flag is cleared even in the catch so a failure cannot leave the form
    ''' following the mouse.
    ''' </summary>
    Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
        Catch ex As Exception
            bDrag = False
        End Try
    End Sub
    ''' <summary>
    ''' Only a left-button press starts a drag. The cursor's screen position and the form's location
    ''' are captured together as the fixed origin that MouseMove offsets from.
    ''' </summary>
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseDown
        If e.Button = MouseButtons.Left Then
            bDrag = True
            pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
            pntFStart = Me.Location
        End If
    End Sub

    ''' <summary>
    ''' Shared by the exit and refresh-preview icons to grow them to 38 pixels on hover. MouseLeave
    ''' restores 34. If the sender is not a PictureBox, the cast fails and the error is ignored.
    ''' </summary>
    Private Sub picExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExit.MouseEnter, picRefreshPreview.MouseEnter
        Try
            Dim obj As PictureBox = sender
            obj.Height = 38
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExit.MouseLeave, picRefreshPreview.MouseLeave
        Try
            Dim obj As PictureBox = sender
            obj.Height = 34
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Preview "

    ''' <summary>
    ''' Builds the preview. It copies sBaseSource to a new temp .jpg, loads it, and draws the
    ''' overlay image into the rectangle that GetOverlayOptions computes for that file and the
    ''' overlay's size. It assigns a clone to picPreview, then disposes everything and deletes the
    ''' temp file. On any failure, the status bar shows the message and the preview falls back to
    ''' the NoImage background with no image.
    ''' </summary>
    Public Sub LoadPreview()
        Dim fsPreviewBase As System.IO.FileStream = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim g As Graphics
            Dim bitTempPreviewBase As Bitmap
            ' The temp name comes from NextFileName in the system temp folder with a "~PHelp"
            ' prefix. Doubled backslashes are collapsed so the path is usable by File.Copy.
            Dim pSourceTitledFile As String = helperClasses.commLib.NextFileName(System.IO.Path.GetTempPath, "~PHelp", ".jpg", 0).Replace("\\", "\")
            System.IO.File.Copy(sBaseSource, pSourceTitledFile)
            Dim overlayImage As Bitmap = photoHelper.ProcessingInfo.GetOverlayImage
            ' Placement is computed from the temp copy's path and the overlay's pixel size, and it
            ' is computed before the copy is opened.
            Dim overlayOptions As clsOverlayOptions = photoHelper.GetOverlayOptions(overlayImage.Width, overlayImage.Height, pSourceTitledFile, photoHelper.ProcessingInfo)

            fsPreviewBase = System.IO.File.Open(pSourceTitledFile, IO.FileMode.Open, IO.FileAccess.Read)
            ' The image is read from an open stream without embedded colour management or data
            ' validation. A GDI+ image loaded this way needs its stream for its whole lifetime,
            ' which is why a Clone, not this bitmap, is shown before the stream is closed and the
            ' file is deleted.
            bitTempPreviewBase = System.Drawing.Image.FromStream(fsPreviewBase, False, False)
            g = Graphics.FromImage(bitTempPreviewBase)

            ' Below 100, the overlay is first redrawn at its own size into a 32-bit ARGB bitmap
            ' with its alpha scaled, then that bitmap is stretched into the target rectangle. At
            ' 100 or more, it is drawn directly.
            If photoHelper.ProcessingInfo.BrandingOpacity < 100 Then
                Dim bitTempPreview As New Bitmap(overlayImage.Width, overlayImage.Height, Imaging.PixelFormat.Format32bppArgb)
                Dim p0 As Point = New Point(0, 0)
                Dim pRX As Point = New Point(bitTempPreview.Width, 0)
                Dim pDY As Point = New Point(0, bitTempPreview.Height)
                ' The three points are the destination's top-left, top-right and bottom-left
                ' corners, which DrawImage uses as a parallelogram. Here they form an unscaled
                ' rectangle the size of the overlay.
                Dim pParams() As Point = {p0, pRX, pDY}
                Dim coreRect As New Rectangle(0, 0, overlayImage.Width, overlayImage.Height)
                ' VB's "/" is floating-point division, so an opacity of 40 gives 0.4 rather than
                ' 0.
                Dim dOpacity As Single = photoHelper.ProcessingInfo.BrandingOpacity / 100
                Dim pUnit As GraphicsUnit = GraphicsUnit.Pixel

                ' Identity colour matrix except the alpha diagonal, which multiplies each pixel's
                ' alpha by dOpacity. A fully opaque pixel (alpha 255) at 0.4 comes out at about
                ' 102, while RGB are unchanged.
                Dim cmArray As Single()() = { _
             New Single() {1, 0, 0, 0, 0}, _
             New Single() {0, 1, 0, 0, 0}, _
             New Single() {0, 0, 1, 0, 0}, _
             New Single() {0, 0, 0, dOpacity, 0}, _
             New Single() {0, 0, 0, 0, 1}}
                Dim cMatrix As New ColorMatrix(cmArray)
                Dim ia As New ImageAttributes

                ia.SetColorMatrix(cMatrix)

                Dim gMatrix As Graphics = Graphics.FromImage(bitTempPreview)
                gMatrix.DrawImage(overlayImage, pParams, coreRect, pUnit, ia)

                gMatrix.Dispose()
                g.DrawImage(bitTempPreview, New Rectangle(overlayOptions.OverlayX, overlayOptions.OverlayY, overlayOptions.OverlayWidth, overlayOptions.OverlayHeight))
                bitTempPreview.Dispose()
            Else
                g.DrawImage(overlayImage, New Rectangle(overlayOptions.OverlayX, overlayOptions.OverlayY, overlayOptions.OverlayWidth, overlayOptions.OverlayHeight))
            End If

            ' Displays a copy; the previous picPreview.Image is not disposed here, and
            ' SynchTabSelection clears it before calling this method.
            picPreview.Image = bitTempPreviewBase.Clone

            overlayImage.Dispose()
            g.Dispose()
            bitTempPreviewBase.Dispose()

            fsPreviewBase.Close()
            fsPreviewBase.Dispose()
            ' The stream must be closed before the delete, or the file is still locked.
            System.IO.File.Delete(pSourceTitledFile)

            Me.Cursor = Cursors.Default
        Catch exLoadPrev As Exception
            Me.Cursor = Cursors.Default
            ' Releases the temp file handle if the failure happened after the stream was opened.
            If fsPreviewBase IsNot Nothing Then fsPreviewBase.Close()
            sbarExMsg.Text = exLoadPrev.Message
            Try
                picPreview.BackgroundImage = My.Resources.NoImage
                If IsNothing(picPreview.Image) = False Then
                    picPreview.Image.Dispose()
                    picPreview.Image = Nothing
                End If
            Catch exPreviewB As Exception
                ' The secondary error is appended to the first so both messages appear in the
                ' status bar.
                sbarExMsg.Text = exLoadPrev.Message & " - " & exPreviewB.Message & " (733)"
            End Try
        End Try
    End Sub

#End Region

#Region " File FX Page Sliding "

    ''' <summary>
    ''' One handler for all three tab labels; the clicked label is passed on so SynchTabSelection
    ''' can pick the panel by its Name.
    ''' </summary>
    Private Sub lbTabAuthor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbTabAuthor.Click, _
                                                                                               lbTabImage.Click, _
                                                                                               lbTabCustomText.Click
        Try
            Dim tTab As Label = sender
            SynchTabSelection(tTab)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Central refresh for the option tabs. It switches the visible panel and BrandingType for the
    ''' tab given, copies every stored setting for that type back into the controls, and rebuilds
    ''' the preview. Nearly every option handler calls it after changing ProcessingInfo, so the
    ''' controls are always redrawn from the stored values rather than from what was clicked.
    ''' </summary>
    Private Sub SynchTabSelection(ByVal tTab As Label)
        Try

            ClearSelMouseOver()
            ' The old preview is released and a waiting background is shown. DoEvents lets that
            ' repaint happen before the slower preview build starts.
            If IsNothing(picPreview.Image) = False Then
                picPreview.Image.Dispose()
                picPreview.Image = Nothing
            End If
            picPreview.BackgroundImage = My.Resources.WaitBack
            Application.DoEvents()

            Select Case tTab.Name
                Case lbTabAuthor.Name
                    ' The Author tab re-picks a type only when the current one is neither author
                    ' (1) nor title (2). Author wins if it is non-empty, otherwise title. If both
                    ' are empty, a message is shown and BrandingType stays as it was. When the
                    ' type is already 1 or 2, the panels and tab images are left as they are.
                    If photoHelper.ProcessingInfo.BrandingType <> 2 And photoHelper.ProcessingInfo.BrandingType <> 1 Then
                        If photoHelper.ProcessingInfo.OriginalAuthor.Length > 0 Then
                            photoHelper.ProcessingInfo.BrandingType = 1
                        ElseIf photoHelper.ProcessingInfo.OriginalTitle.Length > 0 Then
                            photoHelper.ProcessingInfo.BrandingType = 2
                        Else
                            'Both Author and Title fields are empty and cannot be used for the Watermark
                            MsgBox("Option Not Available" & ControlChars.CrLf & ControlChars.CrLf & "Both 'Author' and 'Title' fields are empty and cannot be used for the Watermark")
                        End If
                        ' All three panels are hidden before the chosen one is placed at Left 6
                        ' and shown, so exactly one panel is visible afterwards.
                        panImgOptions.Visible = False
                        panAuthorOptions.Visible = False
                        panCTOptions.Visible = False
                        panAuthorOptions.Left = 6
                        panAuthorOptions.Visible = True
                        Application.DoEvents()

                        ' Types 1 and 2 give the same tab highlight; any other value left after an
                        ' empty author and title leaves the tab images untouched.
                        Select Case photoHelper.ProcessingInfo.BrandingType
                            Case 1
                                tabAuthor.BackgroundImage = My.Resources.tabBack135ShadowSelected01
                                tabCustomText.BackgroundImage = My.Resources.tabBack135Shadow
                                tabImage.BackgroundImage = My.Resources.tabBack135Shadow
                            Case 2
                                tabAuthor.BackgroundImage = My.Resources.tabBack135ShadowSelected01
                                tabCustomText.BackgroundImage = My.Resources.tabBack135Shadow
                                tabImage.BackgroundImage = My.Resources.tabBack135Shadow
                        End Select
                    End If

                Case lbTabCustomText.Name
                    ' Custom text and image tabs set their type unconditionally, unlike the Author
                    ' tab.
                    photoHelper.ProcessingInfo.BrandingType = 3
                    tabCustomText.BackgroundImage = My.Resources.tabBack135ShadowSelected01
                    tabAuthor.BackgroundImage = My.Resources.tabBack135Shadow
                    tabImage.BackgroundImage = My.Resources.tabBack135Shadow
                    panImgOptions.Visible = False
                    panAuthorOptions.Visible = False
                    panCTOptions.Visible = False
                    panCTOptions.Left = 6
                    panCTOptions.Visible = True
                    Application.DoEvents()

                Case lbTabImage.Name
                    photoHelper.ProcessingInfo.BrandingType = 4
                    tabImage.BackgroundImage = My.Resources.tabBack135ShadowSelected01
                    tabAuthor.BackgroundImage = My.Resources.tabBack135Shadow
                    tabCustomText.BackgroundImage = My.Resources.tabBack135Shadow
                    panImgOptions.Visible = False
                    panAuthorOptions.Visible = False
                    panCTOptions.Visible = False
                    panImgOptions.Left = 6
                    panImgOptions.Visible = True
                    Application.DoEvents()
            End Select

            With photoHelper.ProcessingInfo
                Select Case .BrandingType
                    Case 1, 2
                        ' Each check option is enabled only if its source text is non-empty.
                        panDrawAuthor.Enabled = photoHelper.ProcessingInfo.OriginalAuthor.Length > 0
                        panDrawTitle.Enabled = photoHelper.ProcessingInfo.OriginalTitle.Length > 0

                        ' The author box is checked only for type 1 with a non-empty author. Every
                        ' other case, including type 2, checks the title box.
                        If .BrandingType = 1 And .OriginalAuthor.Length > 0 Then
                            picDrawAuthor.BackgroundImage = My.Resources.ChkBoxChecked
                            picDrawTitle.BackgroundImage = My.Resources.ChkBoxUnChecked
                        Else
                            picDrawAuthor.BackgroundImage = My.Resources.ChkBoxUnChecked
                            picDrawTitle.BackgroundImage = My.Resources.ChkBoxChecked
                        End If

                        ' Selects the stored font in the combo; if its name is not in the list,
                        ' the first entry is used instead.
                        If cmbAuthorFont.Items.IndexOf(.AuthorTitleFont.Name) > -1 Then
                            cmbAuthorFont.SelectedIndex = cmbAuthorFont.Items.IndexOf(.AuthorTitleFont.Name)
                        Else
                            cmbAuthorFont.SelectedIndex = 0
                        End If

                        If .AuthorTitleFont.Bold Then
                            picATBold.BackgroundImage = My.Resources.ChkBoxChecked
                        Else
                            picATBold.BackgroundImage = My.Resources.ChkBoxUnChecked
                        End If

                        If .AuthorTitleFont.Italic Then
                            picATItalic.BackgroundImage = My.Resources.ChkBoxChecked
                        Else
                            picATItalic.BackgroundImage = My.Resources.ChkBoxUnChecked
                        End If

                        panAuthorFontColor.BackColor = .AuthorFontColor
                        ' Picks readable label text over the colour swatch: if R+G+B is below 380,
                        ' the text is white, otherwise black. Pure red (255,0,0) sums to 255 and
                        ' gets white; yellow (255,255,0) sums to 510 and gets black. CInt widens
                        ' the first Byte so the sum is Integer arithmetic and cannot overflow a
                        ' Byte.
                        If CInt(.AuthorFontColor.R) + .AuthorFontColor.G + .AuthorFontColor.B < 380 Then
                            lbATFontColor.ForeColor = Color.White
                        Else
                            lbATFontColor.ForeColor = Color.Black
                        End If

                        If .AuthorGlowEffect = True Then
                            picATGlow.BackgroundImage = My.Resources.ChkBoxChecked
                        Else
                            picATGlow.BackgroundImage = My.Resources.ChkBoxUnChecked
                        End If

                        panATGlowColor.BackColor = .AuthorGlowColor
                        ' Same brightness rule as the font colour, applied to the glow swatch.
                        If CInt(.AuthorGlowColor.R) + .AuthorGlowColor.G + .AuthorGlowColor.B < 380 Then
                            lbATGlowColor.ForeColor = Color.White
                        Else
                            lbATGlowColor.ForeColor = Color.Black
                        End If

                        ''' <remarks>
                        ''' New Size, Max, Location
                        ''' </remarks>
                        Select Case .BrandSize
                            ' BrandSize codes map 1001 to max, 1002 to large, 1003 to medium and
                            ' 1004 to small; any other value shows medium. Each radio button is
                            ' set only when it is not already checked.
                            Case 1001
                                If optATMax.Checked = False Then optATMax.Checked = True
                            Case 1002
                                If optATLarge.Checked = False Then optATLarge.Checked = True
                            Case 1003
                                If optATMedium.Checked = False Then optATMedium.Checked = True
                            Case 1004
                                If optATSmall.Checked = False Then optATSmall.Checked = True
                            Case Else
                                If optATMedium.Checked = False Then optATMedium.Checked = True
                        End Select

                    Case 3
                        ' Stores the textbox text as the custom text when they differ. After that
                        ' they are equal, so the next line always hides the refresh icon.
                        If photoHelper.ProcessingInfo.CustomText <> txCustomText.Text Then photoHelper.ProcessingInfo.CustomText = txCustomText.Text
                        picRefreshPreview.Visible = (txCustomText.Text <> .CustomText)

                        ' Same font fallback as the author combo: an unknown name selects index 0.
                        If cmbCTFont.Items.IndexOf(.CustomTextFont.Name) > -1 Then
                            cmbCTFont.SelectedIndex = cmbCTFont.Items.IndexOf(.CustomTextFont.Name)
                        Else
                            cmbCTFont.SelectedIndex = 0
                        End If

                        If .CustomTextFont.Bold Then
                            picCTBold.BackgroundImage = My.Resources.ChkBoxChecked
                        Else
                            picCTBold.BackgroundImage = My.Resources.ChkBoxUnChecked
                        End If

                        If .CustomTextFont.Italic Then
                            picCTItalic.BackgroundImage = My.Resources.ChkBoxChecked
                        Else
                            picCTItalic.BackgroundImage = My.Resources.ChkBoxUnChecked
                        End If

                        panCTFontColor.BackColor = .CustomTextFontColor
                        ' Same R+G+B below 380 rule chooses white or black text for the custom
                        ' text colour swatch.
                        If CInt(.CustomTextFontColor.R) + .CustomTextFontColor.G + .CustomTextFontColor.B < 380 Then
                            lbCTFontColor.ForeColor = Color.White
                        Else
                            lbCTFontColor.ForeColor = Color.Black
                        End If

                        If .CustomTextGlowEffect Then
                            picCTGlow.BackgroundImage = My.Resources.ChkBoxChecked
                        Else
                            picCTGlow.BackgroundImage = My.Resources.ChkBoxUnChecked
                        End If

                        panCTGlowColor.BackColor = .CustomTextGlowColor
                        ' Same brightness rule, applied to the custom text glow swatch.
                        If CInt(.CustomTextGlowColor.R) + .CustomTextGlowColor.G + .CustomTextGlowColor.B < 380 Then
                            lbCTGlowColor.ForeColor = Color.White
                        Else
                            lbCTGlowColor.ForeColor = Color.Black
                        End If

                        ''' <remarks>
                        ''' New Size, Max, Location
                        ''' </remarks>
                        Select Case .BrandSize
                            ' Same BrandSize mapping as the Author tab, applied to the custom text
                            ' radio buttons.
                            Case 1001
                                If optCTMax.Checked = False Then optCTMax.Checked = True
                            Case 1002
                                If optCTLarge.Checked = False Then optCTLarge.Checked = True
                            Case 1003
                                If optCTMedium.Checked = False Then optCTMedium.Checked = True
                            Case 1004
                                If optCTSmall.Checked = False Then optCTSmall.Checked = True
                            Case Else
                                If optCTMedium.Checked = False Then optCTMedium.Checked = True
                        End Select

                    Case 4
                        ' The overlay path is compared case-insensitively and ignoring surrounding
                        ' spaces; it is written back trimmed only when it actually differs.
                        If photoHelper.ProcessingInfo.OverlayImagePath.Trim.ToUpper <> txOverlayPath.Text.Trim.ToUpper Then photoHelper.ProcessingInfo.OverlayImagePath = txOverlayPath.Text.Trim

                        ' Same BrandSize mapping, applied to the image radio buttons.
                        Select Case .BrandSize
                            Case 1001
                                If optImgMax.Checked = False Then optImgMax.Checked = True
                            Case 1002
                                If optImgLarge.Checked = False Then optImgLarge.Checked = True
                            Case 1003
                                If optImgMedium.Checked = False Then optImgMedium.Checked = True
                            Case 1004
                                If optImgSmall.Checked = False Then optImgSmall.Checked = True
                            Case Else
                                If optImgMedium.Checked = False Then optImgMedium.Checked = True
                        End Select
                End Select

                ' BrandingLocation codes 2001 to 2008 mark top-left through bottom-centre in
                ' reading order; any other value marks bottom-right. Only the selected marker's
                ' image is set here.
                Select Case .BrandingLocation
                    Case 2001
                        picSelTL.Image = My.Resources.SelLocSelected
                    Case 2002
                        picSelTC.Image = My.Resources.SelLocSelected
                    Case 2003
                        picSelTR.Image = My.Resources.SelLocSelected
                    Case 2004
                        picSelML.Image = My.Resources.SelLocSelected
                    Case 2005
                        picSelMC.Image = My.Resources.SelLocSelected
                    Case 2006
                        picSelMR.Image = My.Resources.SelLocSelected
                    Case 2007
                        picSelBL.Image = My.Resources.SelLocSelected
                    Case 2008
                        picSelBC.Image = My.Resources.SelLocSelected
                    Case Else
                        picSelBR.Image = My.Resources.SelLocSelected
                End Select

                ' The trackbar is moved to the stored opacity first, so the tooltip below reports
                ' that stored value.
                If trackOpacity.Value <> .BrandingOpacity Then trackOpacity.Value = .BrandingOpacity

                ' The stored opacity is then set to 100 before LoadPreview runs, so a preview
                ' built from here takes the direct-draw branch, not the alpha-matrix branch.
                .BrandingOpacity = 100
                ToolTip1.SetToolTip(trackOpacity, "Watermark Opacity" & ControlChars.CrLf & ControlChars.CrLf & "New Watermark Opacity will be set to " & trackOpacity.Value.ToString & "%" & ControlChars.CrLf & "This feature is available only in PRO version. For more info please contact us via www.brandwizard.example")

            End With

            ' The preview is rebuilt last so it uses every setting written above; the helper
            ' resets after it leave hover and help state cleared.
            LoadPreview()
            ClearBlueBacks()
            ClearSelMouseOver()
            ClearToolLabel()

        Catch exSelTB As Exception
            ' On failure, the message is shown and the preview is reset to the NoImage background,
            ' mirroring LoadPreview's own fallback.
            Try
                sbarExMsg.Text = exSelTB.Message
                picPreview.BackgroundImage = My.Resources.NoImage
                If IsNothing(picPreview.Image) = False Then
                    picPreview.Image.Dispose()
                    picPreview.Image = Nothing
                End If
            Catch exSelTBB As Exception
                sbarExMsg.Text = exSelTB.Message & " - " & exSelTBB.Message & " (906)"
            End Try
        End Try
    End Sub

  
#End Region

#Region "Author & Title ============================================================================================= Author & Title"

    ''' <summary>
    ''' Selects author branding and swaps the two check images directly. Unlike the title handlers,
    ''' it does not call SynchTabSelection, so the preview is not rebuilt here.
    ''' </summary>
    Private Sub picDrawAuthor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picDrawAuthor.Click
        Try
            If photoHelper.ProcessingInfo.BrandingType <> 1 Then photoHelper.ProcessingInfo.BrandingType = 1
            picDrawAuthor.BackgroundImage = My.Resources.ChkBoxChecked
            picDrawTitle.BackgroundImage = My.Resources.ChkBoxUnChecked
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clicking the author label resynchronizes only when the type actually changes, so repeated
    ''' clicks do not rebuild the preview.
    ''' </summary>
    Private Sub lbDrawAuthor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbDrawAuthor.Click
        Try
            If photoHelper.ProcessingInfo.BrandingType <> 1 Then
                photoHelper.ProcessingInfo.BrandingType = 1
                SynchTabSelection(lbTabAuthor)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Switching to title branding goes through SynchTabSelection, which sets the check images from
    ''' BrandingType and rebuilds the preview. A click when the type is already 2 does nothing.
    ''' </summary>
    Private Sub picDrawTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picDrawTitle.Click
        Try
            If photoHelper.ProcessingInfo.BrandingType <> 2 Then
                photoHelper.ProcessingInfo.BrandingType = 2
                SynchTabSelection(lbTabAuthor)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same behaviour as the title check image, for clicks on its label.
    ''' </summary>
    Private Sub lbDrawTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbDrawTitle.Click
        Try
            If photoHelper.ProcessingInfo.BrandingType <> 2 Then
                photoHelper.ProcessingInfo.BrandingType = 2
                SynchTabSelection(lbTabAuthor)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

    
#Region "Author Font ============================================================================================= Author Font"

    ''' <summary>
    ''' Passes 1 and 0 to SetAuthorFont, then resynchronizes. The Bold check image is read back from
    ''' AuthorTitleFont.Bold during that refresh.
    ''' </summary>
    Private Sub panATBold_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles panATBold.Click
        Try
            SetAuthorFont(1, 0)
            SynchTabSelection(lbTabAuthor)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Passes 0 and 1 to SetAuthorFont, then resynchronizes so the Italic check image follows
    ''' AuthorTitleFont.Italic.
    ''' </summary>
    Private Sub panATItalic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles panATItalic.Click
        Try
            SetAuthorFont(0, 1)
            SynchTabSelection(lbTabAuthor)
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Flips the stored glow flag. The refresh then sets the glow check image from the new value
    ''' and redraws the preview.
    ''' </summary>
    Private Sub panAuthorGlow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles panATGlow.Click
        Try
            photoHelper.ProcessingInfo.AuthorGlowEffect = Not photoHelper.ProcessingInfo.AuthorGlowEffect
            SynchTabSelection(lbTabAuthor)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clicking anywhere on the title option panel acts like its check image: it switches to type 2
    ''' and refreshes, but only if the type changes.
    ''' </summary>
    Private Sub panDrawTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles panDrawTitle.Click
        Try
            If photoHelper.ProcessingInfo.BrandingType <> 2 Then
                photoHelper.ProcessingInfo.BrandingType = 2
                SynchTabSelection(lbTabAuthor)
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region


End Class
