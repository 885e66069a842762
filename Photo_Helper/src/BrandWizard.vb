' Event handlers for the brand (watermark) wizard form, plus a small OverlaySize helper that sizes
' an overlay image. The size radio buttons on the custom-text tab and the image tab all write the
' same photoHelper.ProcessingInfo.BrandSize field, so a size picked on one tab is the shared
' setting for both. After a change, each handler calls SynchTabSelection with that tab's label.
' Mouse-enter handlers fill the per-tab help labels (lbATToolHelp, lbCTToolHelp, lbImgToolHelp),
' and entering the preview or option panels clears hover state. OverlaySize.MaxOverlayWidth scales
' an overlay to fit a target, and its instances turn pixel counts into size per unit of
' resolution.
Imports Photo_Helper.modConstants
Imports Photo_Helper.modEnums
Imports System.ComponentModel
Imports CommonLibrary.ErrorHandler
Imports Photo_Helper.modMain

Partial Public Class fBrandWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to them; txOverlayPath holds the
    ''' path of the image file used as a watermark.
    ''' </summary>
    Friend WithEvents txOverlayPath As TextBox
    Friend WithEvents lbCTToolHelp As Label
    Friend WithEvents optImgMedium As RadioButton
    Friend WithEvents optImgLarge As RadioButton
    Friend WithEvents optImgMax As RadioButton
    Friend WithEvents optImgSmall As RadioButton
    ''' <summary>
    ''' Its caption is rebuilt each time ContextMenuStrip1 opens.
    ''' </summary>
    Friend WithEvents mnuCopyrightChar As ToolStripMenuItem

    ''' <summary>
    ''' Sets the left picture box to a fixed 56-pixel height; if the sender is not a PictureBox, the
    ''' failed cast is swallowed.
    ''' </summary>
    Private Sub picFullScreen_MouseLeave(sender As System.Object, e As System.EventArgs) Handles picFullScreen.MouseLeave
        Try
            Dim oBox As PictureBox = DirectCast(sender, PictureBox)
            oBox.Height = 56
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The italic picture and its label (next handler) do the same thing, so clicking either one
    ''' gives the same result.
    ''' </summary>
    Private Sub picCTItalic_Click(sender As Object, e As EventArgs) Handles picCTItalic.Click
        Try
            SetCTFont(0, 1)
            SynchTabSelection(lbTabCustomText)
        Catch ex As Exception
            ' Errors go to the status bar instead of a dialog, so the wizard stays usable.
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    Private Sub lbCTItalic_Click(sender As Object, e As EventArgs) Handles lbCTItalic.Click
        Try
            SetCTFont(0, 1)
            SynchTabSelection(lbTabCustomText)
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    Private Sub panCTItalic_Paint(sender As Object, e As PaintEventArgs) Handles panCTItalic.Paint

    End Sub


    ''' <summary>
    ''' Always passes the custom-text tab label, whichever tab is showing, and any failure is
    ''' silently ignored.
    ''' </summary>
    Private Sub picRefreshPreview_Click(sender As Object, e As EventArgs) Handles picRefreshPreview.Click
        Try
            SynchTabSelection(lbTabCustomText)
        Catch
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button being unchecked and for the one being checked, so
    ''' the Checked test skips the unchecking event. The BrandSize comparison skips a re-sync when
    ''' the value already matches, for example when the buttons are set from code.
    ''' </summary>
    Private Sub optCTMax_CheckedChanged(sender As Object, e As EventArgs) Handles optCTMax.CheckedChanged
        If optCTMax.Checked Then
            If photoHelper.ProcessingInfo.BrandSize <> BrandSizes.Full Then
                photoHelper.ProcessingInfo.BrandSize = BrandSizes.Full
                SynchTabSelection(lbTabCustomText)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the Max button, for BrandSizes.Large on the custom-text tab.
    ''' </summary>
    Private Sub optCTLarge_CheckedChanged(sender As Object, e As EventArgs) Handles optCTLarge.CheckedChanged
        If optCTLarge.Checked Then
            If photoHelper.ProcessingInfo.BrandSize <> BrandSizes.Large Then
                photoHelper.ProcessingInfo.BrandSize = BrandSizes.Large
                SynchTabSelection(lbTabCustomText)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, for BrandSizes.Medium on the custom-text tab.
    ''' </summary>
    Private Sub optCTMedium_CheckedChanged(sender As Object, e As EventArgs) Handles optCTMedium.CheckedChanged
        If optCTMedium.Checked Then
            If photoHelper.ProcessingInfo.BrandSize <> BrandSizes.Medium Then
                photoHelper.ProcessingInfo.BrandSize = BrandSizes.Medium
                SynchTabSelection(lbTabCustomText)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, for BrandSizes.Small on the custom-text tab.
    ''' </summary>
    Private Sub optCTSmall_CheckedChanged(sender As Object, e As EventArgs) Handles optCTSmall.CheckedChanged
        If optCTSmall.Checked Then
            If photoHelper.ProcessingInfo.BrandSize <> BrandSizes.Small Then
                photoHelper.ProcessingInfo.BrandSize = BrandSizes.Small
                SynchTabSelection(lbTabCustomText)
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler shared by all twelve size buttons on the three tabs; it highlights the hovered
    ''' button and writes help for that button into the help label of the tab it belongs to.
    ''' </summary>
    Private Sub optSize_MouseEnter(sender As System.Object, e As System.EventArgs) Handles optImgSmall.MouseEnter, optImgMedium.MouseEnter, optImgLarge.MouseEnter, optImgMax.MouseEnter, optCTSmall.MouseEnter, optCTMedium.MouseEnter, optCTLarge.MouseEnter, optCTMax.MouseEnter, optATSmall.MouseEnter, optATMedium.MouseEnter, optATLarge.MouseEnter, optATMax.MouseEnter
        Dim oOpt As RadioButton
        Try
            oOpt = DirectCast(sender, RadioButton)
            ' The highlight is applied here but not removed here; the panel and form mouse-enter
            ' handlers call the clearing routines.
            oOpt.BackgroundImage = My.Resources.CheckBoxPanelBack
            ' Matches on the control's Name string, so two controls with the same Name would both
            ' take the first matching case.
            Select Case oOpt.Name
                Case optATMax.Name
                    lbATToolHelp.Text = "MAX Width" & _
                                        vbCrLf & vbCrLf & _
                                        "This option will use the entire picture width to for the watermark.The character size will be automaticaly adjusted to fit the text on your picture."
                    ' Each case returns at once, so the reset lines after End Select run only when
                    ' the name matches no case.
                    Return
                Case optATLarge.Name
                    lbATToolHelp.Text = "Large - Portrait Width" & _
                                        vbCrLf & vbCrLf & _
                                        "This option will use a width of a shorter edge of the selected picture for the watermark.The character size will be automaticaly adjusted to fit the text on your picture. For vertical (portrait) pictures watermark .will span across the entire width of the picture, for horizontal (Landscape) pictures it will span 1/2 of the picture width."
                    Return
                Case optATMedium.Name
                    lbATToolHelp.Text = "Medium - 1/2 Portrait Width" & _
                                        vbCrLf & vbCrLf & _
                                        "This option will use a width of a shorter edge of the selected picture for the watermark.The character size will be automaticaly adjusted to fit the text on your picture. For vertical (portrait) pictures watermark .will span across a 1/2 width of the picture, for horizontal (Landscape) pictures it will span 1/4 of the picture width."
                    Return
                Case optATSmall.Name
                    lbATToolHelp.Text = "Small - 1/4 Portrait Width" & _
                                        vbCrLf & vbCrLf & _
                                        "This option will use a width of a shorter edge of the selected picture for the watermark.The character size will be automaticaly adjusted to fit the text on your picture. For vertical (portrait) pictures watermark .will span across a 1/4 width of the picture, for horizontal (Landscape) pictures it will span 1/8 of the picture width."
                    Return
                Case optCTMax.Name
                    lbCTToolHelp.Text = "MAX Width" & _
                                        vbCrLf & vbCrLf & _
                                        "This option will use the entire picture width to for the watermark.The character size will be automaticaly adjusted to fit the text on your picture."
                    Return
                Case optCTLarge.Name
                    lbCTToolHelp.Text = "Large - Portrait Width" & _
                                        vbCrLf & vbCrLf & _
                                        "This option will use a width of a shorter edge of the selected picture for the watermark.The character size will be automaticaly adjusted to fit the text on your picture. For vertical (portrait) pictures watermark .will span across the entire width of the picture, for horizontal (Landscape) pictures it will span 1/2 of the picture width."
                    Return
                Case optCTMedium.Name
                    lbCTToolHelp.Text = "Medium - 1/2 Portrait Width" & _
                                        vbCrLf & vbCrLf & _
                                        "This option will use a width of a shorter edge of the selected picture for the watermark.The character size will be automaticaly adjusted to fit the text on your picture. For vertical (portrait) pictures watermark .will span across a 1/2 width of the picture, for horizontal (Landscape) pictures it will span 1/4 of the picture width."
                    Return
                Case optCTSmall.Name
                    lbCTToolHelp.Text = "Small - 1/4 Portrait Width" & _
                                        vbCrLf & vbCrLf & _
                                        "This option will use a width of a shorter edge of the selected picture for the watermark.The character size will be automaticaly adjusted to fit the text on your picture. For vertical (portrait) pictures watermark .will span across a 1/4 width of the picture, for horizontal (Landscape) pictures it will span 1/8 of the picture width."
                    Return
                Case optImgMax.Name
                    lbImgToolHelp.Text = "MAX Width" & _
                                        vbCrLf & vbCrLf & _
                                        "This option will use the entire picture width to for the watermark as long at the resized image will fit in the picture height."
                    Return
                Case optImgLarge.Name
                    lbImgToolHelp.Text = "Large - Portrait Width" & _
                                        vbCrLf & vbCrLf & _
                                        "This option will use a width of a shorter edge of the selected picture for the watermark.The image size will be automaticaly adjusted to fit the watermark on your picture. For vertical (portrait) pictures watermark .will span across the entire width of the picture, " & _
                                        "for horizontal (Landscape) pictures it will span 1/2 of the picture width as long at the resized image will fit in the picture height."
                    Return
                Case optImgMedium.Name
                    lbImgToolHelp.Text = "Medium - 1/2 Portrait Width" & _
                                        vbCrLf & vbCrLf & _
                                        "This option will use a width of a shorter edge of the selected picture for the watermark.The image size will be automaticaly adjusted to fit the text on your picture. For vertical (portrait) pictures watermark .will span across a 1/2 width of the picture, for horizontal (Landscape) pictures it will span 1/4 of the picture width as long at the resized image will fit in the picture height."
                    Return
                Case optImgSmall.Name
                    lbImgToolHelp.Text = "Small - 1/4 Portrait Width" & _
                                        vbCrLf & vbCrLf & _
                                        "This option will use a width of a shorter edge of the selected picture for the watermark.The image size will be automaticaly adjusted to fit the text on your picture. For vertical (portrait) pictures watermark .will span across a 1/4 width of the picture, for horizontal (Landscape) pictures it will span 1/8 of the picture width as long at the resized image will fit in the picture height."
                    Return
            End Select
            lbCTToolHelp.Text = "Please 'Roll-Over' any option to see more help"
            lbATToolHelp.Text = "Please 'Roll-Over' any option to see more help"
            lbImgToolHelp.Text = "Please 'Roll-Over' any option to see more help"
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Image-tab version of the size handlers. It writes the same BrandSize field as the
    ''' custom-text buttons, but syncs with lbTabImage.
    ''' </summary>
    Private Sub optImgMax_CheckedChanged(sender As Object, e As EventArgs) Handles optImgMax.CheckedChanged
        If optImgMax.Checked Then
            If photoHelper.ProcessingInfo.BrandSize <> BrandSizes.Full Then
                photoHelper.ProcessingInfo.BrandSize = BrandSizes.Full
                SynchTabSelection(lbTabImage)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, for BrandSizes.Large on the image tab.
    ''' </summary>
    Private Sub optImgLarge_CheckedChanged(sender As Object, e As EventArgs) Handles optImgLarge.CheckedChanged
        If optImgLarge.Checked Then
            If photoHelper.ProcessingInfo.BrandSize <> BrandSizes.Large Then
                photoHelper.ProcessingInfo.BrandSize = BrandSizes.Large
                SynchTabSelection(lbTabImage)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, for BrandSizes.Medium on the image tab.
    ''' </summary>
    Private Sub optImgMedium_CheckedChanged(sender As Object, e As EventArgs) Handles optImgMedium.CheckedChanged
        If optImgMedium.Checked Then
            If photoHelper.ProcessingInfo.BrandSize <> BrandSizes.Medium Then
                photoHelper.ProcessingInfo.BrandSize = BrandSizes.Medium
                SynchTabSelection(lbTabImage)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, for BrandSizes.Small on the image tab.
    ''' </summary>
    Private Sub optImgSmall_CheckedChanged(sender As Object, e As EventArgs) Handles optImgSmall.CheckedChanged
        If optImgSmall.Checked Then
            If photoHelper.ProcessingInfo.BrandSize <> BrandSizes.Small Then
                photoHelper.ProcessingInfo.BrandSize = BrandSizes.Small
                SynchTabSelection(lbTabImage)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focusing an empty or whitespace-only path box opens the file browser straight away; a filled
    ''' box can be edited without a prompt.
    ''' </summary>
    Private Sub txOverlayPath_Enter(sender As Object, e As EventArgs) Handles txOverlayPath.Enter
        If txOverlayPath.Text.Trim.Length = 0 Then
            WatermarkBrowse()
        End If
    End Sub

    Private Sub txOverlayPath_MouseEnter(sender As Object, e As EventArgs) Handles txOverlayPath.MouseEnter
        Try
            lbImgToolHelp.Text = "Watermak Image Path" & vbCrLf & _
                                 vbCrLf & _
                                 "Use the folder button to locate the file thay you want to use as a watermark.  " & _
                                 "Suported file formats are: *.png; *.gif; *.jpg; *.jpeg; *.bmp; *.emf; *.wmf; *.ico; *.tif; *.tiff."
        Catch ex As Exception
            'Do Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Syncs the image tab only once the text names an existing file, so a half-typed path triggers
    ''' nothing. The trim is used only for the empty test; File.Exists receives the untrimmed text.
    ''' </summary>
    Private Sub txOverlayPath_TextChanged(sender As System.Object, e As System.EventArgs) Handles txOverlayPath.TextChanged
        If txOverlayPath.Text.Trim.Length > 0 Then
            If System.IO.File.Exists(txOverlayPath.Text) Then
                SynchTabSelection(lbTabImage)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entering the bare form surface clears only the hover selection; the help labels keep their
    ''' text.
    ''' </summary>
    Private Sub fBrandWizard_MouseEnter(sender As System.Object, e As System.EventArgs) Handles Me.MouseEnter
        Try
            ClearSelMouseOver()
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub lbImgToolHelp_Click(sender As System.Object, e As System.EventArgs) Handles lbImgToolHelp.Click

    End Sub

    ''' <summary>
    ''' One handler for the four color labels on the author-text and custom-text tabs; unlike the
    ''' size buttons, it changes no background.
    ''' </summary>
    Private Sub lbATFontColor_MouseEnter(sender As System.Object, e As System.EventArgs) Handles lbCTGlowColor.MouseEnter, lbCTFontColor.MouseEnter, lbATGlowColor.MouseEnter, lbATFontColor.MouseEnter
        Dim oOpt As Label
        Try
            oOpt = DirectCast(sender, Label)
            Select Case oOpt.Name
                Case lbATFontColor.Name
                    lbATToolHelp.Text = "Font Color" & _
                                        vbCrLf & vbCrLf & _
                                        "Select the font color to be used for the watermark text. To improve the watermark visibility use contrasting 'Glow Effect"
                    Return
                Case lbCTFontColor.Name
                    lbCTToolHelp.Text = "Font Color" & _
                                        vbCrLf & vbCrLf & _
                                        "Select the font color to be used for the watermark text. To improve the watermark visibility use contrasting 'Glow Effect"
                    Return
                Case lbATGlowColor.Name
                    lbATToolHelp.Text = "Glow Effect Color" & _
                                         vbCrLf & vbCrLf & _
                                         "Select the color to be used for the watermark text 'Glow Effect' to improve the watermark visibility."
                    Return
                Case lbCTGlowColor.Name
                    lbCTToolHelp.Text = "Glow Effect Color" & _
                                         vbCrLf & vbCrLf & _
                                         "Select the color to be used for the watermark text 'Glow Effect' to improve the watermark visibility."
                    Return
            End Select
            lbATToolHelp.Text = "Please 'Roll-Over' any option to see more help"
            lbCTToolHelp.Text = "Please 'Roll-Over' any option to see more help"
        Catch ex As Exception
            'Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Leaving any of the four color labels resets both the author-text and custom-text help
    ''' labels, whichever label was left.
    ''' </summary>
    Private Sub lbATFontColor_MouseLeave(sender As System.Object, e As System.EventArgs) Handles lbCTGlowColor.MouseLeave, lbCTFontColor.MouseLeave, lbATGlowColor.MouseLeave, lbATFontColor.MouseLeave
        Try
            lbATToolHelp.Text = "Please 'Roll-Over' any option to see more help"
            lbCTToolHelp.Text = "Please 'Roll-Over' any option to see more help"
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Try
            ' ChrW takes the code as a Unicode value. The caption is rebuilt
            ' every time the menu opens.
            mnuCopyrightChar.Text = "Copyright Symbol - " & ChrW(&HA9)
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the whole custom text, unlike the single-symbol item, which appends. The year is
    ''' padded to four digits by the "0000" format, and the author is added as stored, even when
    ''' empty.
    ''' </summary>
    Private Sub mnuCopyrightNotice_Click(sender As System.Object, e As System.EventArgs) Handles mnuCopyrightNotice.Click
        Try
            txCustomText.Text = "Copyright " & ChrW(&HA9) & " " & _
                                photoHelper.ProcessingInfo.OriginalDate.Year.ToString("0000") & " " & _
                                photoHelper.ProcessingInfo.OriginalAuthor
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' AppendText adds the symbol at the end of the existing text, not at the caret.
    ''' </summary>
    Private Sub mnuCopyrightChar_Click(sender As System.Object, e As System.EventArgs) Handles mnuCopyrightChar.Click
        Try
            txCustomText.AppendText(ChrW(&HA9))
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

#Region "Support Routines"

    ''' <summary>
    ''' Entering the preview or any option panel clears the blue backgrounds first, then the hover
    ''' selection, then the help label, leaving the wizard with no hover state.
    ''' </summary>
    Private Sub picPreview_MouseEnter(sender As System.Object, e As System.EventArgs) Handles panImgOptions.MouseEnter, panCTOptions.MouseEnter, panAuthorOptions.MouseEnter, picPreview.MouseEnter
        Try
            ClearBlueBacks()
            ClearSelMouseOver()
            ClearToolLabel()
        Catch ex As Exception
            'do nothing
        End Try
    End Sub


    Private Sub panCTOptions_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles panCTOptions.Paint

    End Sub

#End Region

    ''' <summary>
    ''' When the form is shown with ShowDialog, setting DialogResult closes it and returns OK to the
    ''' caller.
    ''' </summary>
    Private Sub cmdContinue_Click(sender As Object, e As EventArgs) Handles cmdContinue.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub panLocBack_Paint(sender As Object, e As PaintEventArgs) Handles panLocBack.Paint

    End Sub
End Class

''' <summary>
''' Helper for sizing an overlay: a shared fit calculation, plus instances that hold pixel size and
''' resolution.
''' </summary>
Public Class OverlaySize

    ''' <summary>
    ''' Pixel height and width, with resolution kept separately for each axis; the Height and Width
    ''' properties divide one by the other. The constructor assigns all four.
    ''' </summary>
    Private iPxH As Int32 = 0
    Private iPxW As Int32 = 0
    Private iHRes As Int32 = 96
    Private iWRes As Int32 = 96

    ''' <summary>
    ''' Returns the widest overlay width at which the overlay, kept at its aspect ratio, fits inside
    ''' the target.
    ''' </summary>
    Public Shared Function MaxOverlayWidth( _
                    iTargetHeight As Integer, _
                    iTargetWidth As Integer, _
                    iOverlayHeight As Integer, _
                    iOverlayWidth As Integer _
                           ) As Single
        Try
            ' The / operator turns the Integers into Double, so a zero overlay size gives Infinity
            ' or NaN, not an exception. With overlay width 0, the test is true and the result is
            ' 0. The test checks whether scaling the overlay to the full target width makes it
            ' taller than the target.
            If (iTargetWidth / iOverlayWidth * iOverlayHeight > iTargetHeight) Then
                ' Too tall, so height becomes the limit. Example: target 600 high and 1500 wide,
                ' overlay 200 high and 400 wide; 1500/400*200 = 750 > 600, so the result is
                ' 600/200*400 = 1200.
                Return iTargetHeight / iOverlayHeight * iOverlayWidth
            Else
                ' Fits by width. With the same overlay and a target 1000 high, 750 ≤ 1000, so the
                ' full width of 1500 is returned.
                Return iTargetWidth
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Pixel height divided by the vertical resolution, for example 192 px at 96 gives 2. A
    ''' resolution of 0 returns 0 rather than dividing by zero.
    ''' </summary>
    Public ReadOnly Property Height As Single
        Get
            If iHRes = 0 Then Return 0
            Return iPxH / iHRes
        End Get
    End Property

    ''' <summary>
    ''' Same division for width, using the horizontal resolution, with the same guard for 0.
    ''' </summary>
    Public ReadOnly Property Width As Single
        Get
            If iWRes = 0 Then Return 0
            Return iPxW / iWRes
        End Get
    End Property

    ''' <summary>
    ''' Arguments are in the order height, width, vertical resolution, horizontal resolution; mixing
    ''' up the two resolutions swaps which property they scale.
    ''' </summary>
    Public Sub New(iPxHeight As Int32, iPxWidth As Int32, iHResolution As Int32, iWResolution As Int32)
        Try
            iPxH = iPxHeight
            iPxW = iPxWidth
            iHRes = iHResolution
            iWRes = iWResolution
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
