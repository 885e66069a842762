' Keeps the single-watermark dialog's controls and the shared WatermarkOptions object in step for
' font, colours, glow, custom text, size, position and opacity, and swaps the picture buttons
' between their idle, hover and pressed images. Each user action writes one change into
' WatermarkOptions and then calls SynchFormToOptions, which repaints the controls from the options
' (through SynchFont and SynchWMLocation) and, when asked, records the text in use and calls
' LoadPreview. WatermarkOptions is the state these methods share, and the controls are drawn back
' from it after each change. Every method catches and discards exceptions, so a step that throws
' ends that method with only the earlier controls updated.
Imports Photo_Helper.clsUtility
Imports helperClasses.clsWMarkOptions
Partial Public Class fSingleWatermark
    Inherits System.Windows.Forms.Form

    '-----[ Form Utility Functions ]-------------------------------------------------------------------------
    Private Sub SynchWMLocation()
        ' Shows the chosen watermark position as one highlighted icon in a three-by-three grid,
        ' numbered row by row from top-left (1) to bottom-centre (8), with bottom-right as the
        ' fallback.
        Try

            'Set all images to blank
            picTL.Image = Nothing : picTC.Image = Nothing : picTR.Image = Nothing
            picML.Image = Nothing : picMC.Image = Nothing : picMR.Image = Nothing
            picBL.Image = Nothing : picBC.Image = Nothing : picBR.Image = Nothing

            'Set the image for the selected icon
            Select Case WatermarkOptions.WatermarkLocation
                Case = 1
                    picTL.Image = My.Resources.picWM_TL_Select
                Case = 2
                    picTC.Image = My.Resources.picWM_TC_Select
                Case = 3
                    picTR.Image = My.Resources.picWM_TR_Select
                Case = 4
                    picML.Image = My.Resources.picWM_ML_Select
                Case = 5
                    picMC.Image = My.Resources.picWM_MC_Select
                Case = 6
                    picMR.Image = My.Resources.picWM_MR_Select
                Case = 7
                    picBL.Image = My.Resources.picWM_BL_Select
                Case = 8
                    picBC.Image = My.Resources.picWM_BC_Select
                ' Any value other than 1 to 8, for example 0 or 9, is written back as 0 and shown
                ' as bottom-right, so 0 is the stored form of the bottom-right position.
                Case Else
                    WatermarkOptions.WatermarkLocation = 0
                    picBR.Image = My.Resources.picWM_BR_Select 'Default
            End Select
        Catch ex As Exception

        End Try
    End Sub

    '-----[ UI Update Funstions ]-----------------------------------------------------------------------------
    Private Sub picFontSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFontSelect.Click
        ' The button is put back to its idle image before the modal font dialog opens, so it does
        ' not keep the pressed image while the dialog is up.
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.btnFont30

            Dim fntDialog As New FontDialog
            ' Min and max of 10 pin the dialog to a single size, so only face and style are really
            ' chosen; the label drawn in SynchFont tells the user the size is fitted to the
            ' watermark area.
            fntDialog.MinSize = 10 : fntDialog.MaxSize = 10
            ' The dialog opens on the current face and style at size 10, matching its own size
            ' limits.
            fntDialog.Font = New System.Drawing.Font(WatermarkOptions.fntFont.Name, 10, WatermarkOptions.fntFont.Style)

            ' On OK the dialog font, including its size of 10, replaces fntFont and a new preview
            ' is built; Cancel leaves the options and the form unchanged.
            If fntDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                WatermarkOptions.fntFont = fntDialog.Font
                SynchFormToOptions(True)

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pressed, hover and idle images of the font button; the same three-state pattern is used
    ''' below for the refresh, full-screen, save and cancel buttons.
    ''' </summary>
    Private Sub picFontSelect_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFontSelect.MouseDown
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.btnFont30_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picFontSelect_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFontSelect.MouseEnter
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.btnFont30_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picFontSelect_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFontSelect.MouseLeave
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.btnFont30
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the hover border set by the shared MouseEnter handler before the colour dialog opens.
    ''' </summary>
    Private Sub lbFontColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbFontColor.Click
        Try
            lbFontColor.BorderStyle = BorderStyle.None

            Dim cDialog As New ColorDialog


            ' Only OK stores the colour and repaints with a new preview; SynchFont then paints it
            ' into panFontColor.
            If cDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                WatermarkOptions.FontColor = cDialog.Color
                SynchFormToOptions(True)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Repaints the font, colour and glow controls from WatermarkOptions; with UseGraphicsFile on,
    ''' the font button, colour labels and glow box are disabled and the font caption is greyed.
    ''' </summary>
    Private Sub SynchFont()
        Try
            Dim myWMOptions = WatermarkOptions
            'Display the selected font under the font button
            'If we are using the GraphicsPath option, then we disable the font option
            If myWMOptions.UseGraphicsFile Then lbFont.ForeColor = Color.Silver Else lbFont.ForeColor = Color.DarkSlateGray
            ' Only face name and style are shown, for example "Arial Bold", because size is not a
            ' user setting on this form.
            lbFont.Text = myWMOptions.fntFont.Name & " " & myWMOptions.fntFont.Style.ToString & vbNewLine & "( Font size will be adjusted to fit the selected watermark area )"
            lbFontColor.Enabled = Not myWMOptions.UseGraphicsFile
            lbGlowColor.Enabled = Not myWMOptions.UseGraphicsFile
            panFontColor.BackColor = myWMOptions.FontColor
            panGlowColor.BackColor = myWMOptions.GlowColor

            ' Each channel becomes 255 - (128 + C \ 2), which lies in 0 to 127 for any byte, so
            ' the caption stays dark and is darkest on bright swatches: R=200 gives
            ' 255-(128+100)=27, R=0 gives 127, R=255 gives 0.
            lbFontColor.ForeColor = Color.FromArgb(255 - (128 + myWMOptions.FontColor.R \ 2), 255 - (128 + myWMOptions.FontColor.G \ 2), 255 - (128 + myWMOptions.FontColor.B \ 2))
            lbGlowColor.ForeColor = Color.FromArgb(255 - (128 + myWMOptions.GlowColor.R \ 2), 255 - (128 + myWMOptions.GlowColor.G \ 2), 255 - (128 + myWMOptions.GlowColor.B \ 2))
            ' Borders are cleared on every repaint so a hover border left from a colour-label
            ' click does not persist.
            lbFontColor.BorderStyle = BorderStyle.None
            lbGlowColor.BorderStyle = BorderStyle.None
            'If the GraphicFile option is selected, then we don't want the Glow to be available
            picUseGlow.Enabled = Not myWMOptions.UseGraphicsFile
            lbUseGlow.Enabled = Not myWMOptions.UseGraphicsFile
            ' With a graphics file the glow box shows the undecided image instead of the stored
            ' UseGlow, which itself is left unchanged in the options.
            If myWMOptions.UseGraphicsFile Then
                picUseGlow.Image = My.Resources.chkBox18NotSure
                picFontSelect.Enabled = Not myWMOptions.UseGraphicsFile
            Else
                If myWMOptions.UseGlow Then
                    picUseGlow.Image = My.Resources.chkBox18Check
                Else
                    picUseGlow.Image = My.Resources.chkBox18UnCheck
                End If
                picFontSelect.Enabled = Not myWMOptions.UseGraphicsFile
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared by both colour labels: a sunken border marks the label under the pointer, and casting
    ''' sender lets one handler serve both.
    ''' </summary>
    Private Sub lbFontColor_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbFontColor.MouseEnter, lbGlowColor.MouseEnter
        Try
            Dim myLabel As Label = sender
            myLabel.BorderStyle = Windows.Forms.BorderStyle.Fixed3D

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbFontColor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbFontColor.MouseLeave, lbGlowColor.MouseLeave
        Try
            Dim myLabel As Label = sender
            ' A new border re-creates the label's window (under Mono), which sends MouseLeave while the
            ' pointer is still over it: the border stays, or Enter and Leave would follow for ever.
            If myLabel.ClientRectangle.Contains(myLabel.PointToClient(Control.MousePosition)) Then Exit Sub
            myLabel.BorderStyle = Windows.Forms.BorderStyle.None

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the font colour label, but the chosen colour is written to GlowColor.
    ''' </summary>
    Private Sub lbGlowColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbGlowColor.Click
        Try
            lbGlowColor.BorderStyle = BorderStyle.None

            Dim cDialog As New ColorDialog


            If cDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                WatermarkOptions.GlowColor = cDialog.Color
                SynchFormToOptions(True)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Redraws the position grid from WatermarkLocation each time the pointer enters the form's own
    ''' surface.
    ''' </summary>
    Private Sub fSingleWatermark_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Try
            SynchWMLocation()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Flips UseAuthor and repaints with a new preview.
    ''' </summary>
    Private Sub picUseAuthor_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            WatermarkOptions.UseAuthor = Not WatermarkOptions.UseAuthor
            SynchFormToOptions(True)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' SynchFont and SynchWMLocation run first, then the graphics-file, custom-text, size and
    ''' opacity controls are set from WatermarkOptions. Pass True only when a preview should be
    ''' rebuilt, since that marks the current CustomText as used and calls LoadPreview; the opacity
    ''' slider passes False while dragging so the preview is not rebuilt on each step.
    ''' </summary>
    Private Sub SynchFormToOptions(Optional ByVal bUpdatePreview As Boolean = False)
        Try

            'Move data from the WMarkOptions to the form
            SynchFont()
            SynchWMLocation()

            With WatermarkOptions
                If .UseGraphicsFile Then
                    picUseBitmap.Image = My.Resources.chkBox18Check
                    ' The path is shown only if it is non-empty and names an existing file;
                    ' otherwise the prompt text appears, slate grey while the option is on and
                    ' silver while it is off.
                    If .GraphicsFilePath.Length > 0 AndAlso System.IO.File.Exists(.GraphicsFilePath) Then
                        txGrPath.ForeColor = Color.DarkSlateGray
                        txGrPath.Font = New Font(txGrPath.Font.Name, txGrPath.Font.Size, FontStyle.Italic)
                        txGrPath.Text = .GraphicsFilePath
                    Else
                        txGrPath.ForeColor = Color.SlateGray
                        txGrPath.Text = "[ Please make a folder selection ]"
                        txGrPath.Font = New Font(txGrPath.Font.Name, txGrPath.Font.Size, FontStyle.Italic)
                    End If
                Else
                    picUseBitmap.Image = My.Resources.chkBox18UnCheck
                    txGrPath.ForeColor = Color.Silver
                    txGrPath.Text = "[ Please make a folder selection ]"
                    txGrPath.Font = New Font(txGrPath.Font.Name, txGrPath.Font.Size, FontStyle.Italic)
                End If
                ' Custom text and its context menu are locked while a graphics file supplies the
                ' watermark.
                txCustomText.Enabled = Not .UseGraphicsFile
                cmnuCText.Enabled = Not .UseGraphicsFile
                If .UseGraphicsFile Then
                    txCustomText.ForeColor = Color.LightGray
                    txCustomText.BackColor = Color.White
                Else
                    txCustomText.ForeColor = Color.Black
                End If
                ' Writing Text raises txCustomText_TextChanged, which copies the text back into
                ' CustomText and refreshes the tooltip; the guard skips the write, and that event,
                ' when the box already matches.
                If .CustomText <> txCustomText.Text Then txCustomText.Text = .CustomText
                picRefreshCText.Visible = Not (.CustomText = txCustomText.Text)
                ' Exactly one of the four size images is checked; any value that is not Small,
                ' Medium or Max, Large included, falls to Case Else, which also writes Large back
                ' into the options.
                Select Case .WatermarkSize
                    Case wmSize.wmsSmall
                        picSMax.Image = My.Resources.optButtonUnChecked
                        picSLarg.Image = My.Resources.optButtonUnChecked
                        picSMedium.Image = My.Resources.optButtonUnChecked
                        picSSmall.Image = My.Resources.optButtonChecked
                    Case wmSize.wmsMedium
                        picSMax.Image = My.Resources.optButtonUnChecked
                        picSLarg.Image = My.Resources.optButtonUnChecked
                        picSMedium.Image = My.Resources.optButtonChecked
                        picSSmall.Image = My.Resources.optButtonUnChecked
                    Case wmSize.wmsMax
                        picSMax.Image = My.Resources.optButtonChecked
                        picSLarg.Image = My.Resources.optButtonUnChecked
                        picSMedium.Image = My.Resources.optButtonUnChecked
                        picSSmall.Image = My.Resources.optButtonUnChecked
                    Case Else
                        .WatermarkSize = wmSize.wmsLarge
                        picSMax.Image = My.Resources.optButtonUnChecked
                        picSLarg.Image = My.Resources.optButtonChecked
                        picSMedium.Image = My.Resources.optButtonUnChecked
                        picSSmall.Image = My.Resources.optButtonUnChecked
                End Select
                ' The slider works in whole percent: Opacity 0.35 gives 35 here and the label
                ' reads "(Current: 35% )"; the write is skipped when the slider already holds that
                ' value.
                If trackOpacity.Value <> (.Opacity * 100.0F) Then trackOpacity.Value = (.Opacity * 100.0F)
                lbSelectedOpacity.Text = "(Current: " & (.Opacity * 100.0F).ToString & "% )"

                ' LastUsedText is set before LoadPreview so later text edits can be compared
                ' against the text this preview was built from, which decides whether the refresh
                ' button shows.
                If bUpdatePreview Then
                    .LastUsedText = .CustomText
                    LoadPreview()
                End If
            End With
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Flips UseTitle and repaints with a new preview, as picUseAuthor_Click does for UseAuthor.
    ''' </summary>
    Private Sub picUseTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            WatermarkOptions.UseTitle = Not WatermarkOptions.UseTitle
            SynchFormToOptions(True)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Toggles UseGlow and repaints with a new preview; SynchFont redraws the checkbox from the new
    ''' value.
    ''' </summary>
    Private Sub picUseGlow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picUseGlow.Click
        Try
            WatermarkOptions.UseGlow = Not WatermarkOptions.UseGlow
            SynchFormToOptions(True)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' On leaving the box the text is stored, and a preview is rebuilt only if it differs from
    ''' LastUsedText, so tabbing through without edits does not reload the preview.
    ''' </summary>
    Private Sub txCustomText_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txCustomText.Leave

        Try
            If WatermarkOptions.CustomText <> txCustomText.Text Then WatermarkOptions.CustomText = txCustomText.Text
            SynchFormToOptions(WatermarkOptions.LastUsedText <> WatermarkOptions.CustomText)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs on each keystroke and on programmatic Text writes: it stores the text without
    ''' rebuilding the preview, and shows the refresh button while the text differs from
    ''' LastUsedText.
    ''' </summary>
    Private Sub txCustomText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txCustomText.TextChanged
        Try
            WatermarkOptions.CustomText = txCustomText.Text
            picRefreshCText.Visible = Not WatermarkOptions.LastUsedText = WatermarkOptions.CustomText
            ' The tooltip text comes from WatermarkOptions.ToolTip for oSourceExInfo, so it
            ' follows the text as it is typed.
            ttipSingleWatermark.SetToolTip(txCustomText, WatermarkOptions.ToolTip(oSourceExInfo))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Forces a preview rebuild with the box's current text; SynchFormToOptions sets LastUsedText
    ''' to that text as it does so.
    ''' </summary>
    Private Sub picRefreshCText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRefreshCText.Click
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.Refresh30_Teal

            If WatermarkOptions.CustomText <> txCustomText.Text Then WatermarkOptions.CustomText = txCustomText.Text
            SynchFormToOptions(True)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When Max is already chosen the Select leaves it as it is, yet the repaint and preview
    ''' rebuild run in both cases; the label and the option image share this handler.
    ''' </summary>
    Private Sub picSMax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbSMax.Click, picSMax.Click
        Try
            Select Case WatermarkOptions.WatermarkSize
                Case Is = wmSize.wmsMax 'No Change
                Case Else : WatermarkOptions.WatermarkSize = wmSize.wmsMax
            End Select
            SynchFormToOptions(True)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as picSMax_Click, for the Large size.
    ''' </summary>
    Private Sub picSLarg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbSLarge.Click, picSLarg.Click
        Try
            Select Case WatermarkOptions.WatermarkSize
                Case Is = wmSize.wmsLarge 'No Change
                Case Else : WatermarkOptions.WatermarkSize = wmSize.wmsLarge
            End Select
            SynchFormToOptions(True)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as picSMax_Click, for the Medium size.
    ''' </summary>
    Private Sub picSMedium_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbSMedium.Click, picSMedium.Click
        Try
            Select Case WatermarkOptions.WatermarkSize
                Case Is = wmSize.wmsMedium 'No Change
                Case Else : WatermarkOptions.WatermarkSize = wmSize.wmsMedium
            End Select
            SynchFormToOptions(True)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as picSMax_Click, for the Small size.
    ''' </summary>
    Private Sub picSSmall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbSSmall.Click, picSSmall.Click
        Try
            Select Case WatermarkOptions.WatermarkSize
                Case Is = wmSize.wmsSmall 'No Change
                Case Else : WatermarkOptions.WatermarkSize = wmSize.wmsSmall
            End Select
            SynchFormToOptions(True)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picRefreshCText_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRefreshCText.MouseDown
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.Refresh30_Teal_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picRefreshCText_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRefreshCText.MouseEnter
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.Refresh30_Teal_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picRefreshCText_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRefreshCText.MouseLeave
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.Refresh30_Teal
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets iOpacityTrack at the start of each press on the slider.
    ''' </summary>
    Private Sub trackOpacity_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trackOpacity.MouseDown
        Try
            iOpacityTrack = 0
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Releasing the slider rebuilds the preview once, using the final value that Scroll has
    ''' already stored.
    ''' </summary>
    Private Sub trackOpacity_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trackOpacity.MouseUp
        Try
            SynchFormToOptions(True)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each drag step stores value / 100 as Opacity, so 35 becomes 0.35, and refreshes the label
    ''' without building a new preview.
    ''' </summary>
    Private Sub trackOpacity_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trackOpacity.Scroll
        Try
            WatermarkOptions.Opacity = (trackOpacity.Value / 100)
            SynchFormToOptions(False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores the idle image and opens the full-screen view of the current preview photo.
    ''' </summary>
    Private Sub picFullScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFullScreen.Click
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.bntFullScreen30
            LoadFullScreen()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The full-screen form is created on first use and kept in fFScreen for later calls; it
    ''' receives a clone of picPhoto's image, so it shows its own copy, and nothing opens when there
    ''' is no photo.
    ''' </summary>
    Private Sub LoadFullScreen()
        Try
            If IsNothing(fFScreen) Then
                fFScreen = New fFullScreen
            End If

            If Not IsNothing(picPhoto.Image) Then
                fFScreen.LoadPic(picPhoto.Image.Clone)
                ' Shown modally, so this form waits until the full-screen view is closed.
                fFScreen.ShowDialog()
            End If
        Catch ex As Exception

        End Try


    End Sub
    Private Sub picFullScreen_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFullScreen.MouseDown
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.bntFullScreen30MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picFullScreen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFullScreen.MouseEnter
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.bntFullScreen30MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picFullScreen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFullScreen.MouseLeave
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.bntFullScreen30
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult on a form shown with ShowDialog closes it and returns OK to the caller.
    ''' </summary>
    Private Sub picSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.Click
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.btnOK_CheckGreen30
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSave.MouseDown
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.btnOK_CheckGreen30_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.MouseEnter
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.btnOK_CheckGreen30_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.MouseLeave
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.btnOK_CheckGreen30
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closes a modally shown form with Cancel in the same way; nothing here undoes changes already
    ''' written into WatermarkOptions.
    ''' </summary>
    Private Sub picCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.btnCancel_XRed30
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCancel.MouseDown
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.btnCancel_XRed30_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseEnter
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.btnCancel_XRed30_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseLeave
        Try
            Dim picBtn As PictureBox = sender
            picBtn.Image = My.Resources.btnCancel_XRed30
        Catch ex As Exception

        End Try
    End Sub

End Class
