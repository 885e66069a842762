' Event handlers for the branding wizard's option controls: hover help text, font style toggles,
' glow and colour choices, watermark size, placement and the watermark image path. Every change is
' written into photoHelper.ProcessingInfo, the settings object these handlers share. After a
' change, the handler calls SynchTabSelection with the tab label that owns the setting:
' lbTabAuthor for author/title options, lbTabCustomText for custom text and lbTabImage for the
' image overlay. SetAuthorFont and SetCTFont rebuild the stored fonts from the current font and
' the combo box selection. Their callers either show any error on the sbarExMsg status bar or
' silently ignore it.
Imports CommonLibrary
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports EXIF_Helper
Imports CommonLibrary.gdiTools
Imports System.IO


Partial Public Class fBrandWizard
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' One hover handler serves eight option panels. It swaps in the highlighted background image,
    ''' then picks help text by the sender's Name. Author/title panels write to lbATToolHelp and
    ''' custom text panels write to lbCTToolHelp. Every panel in the Handles list has its own case,
    ''' so the Else branch only resets the author/title label. Nothing here restores the background
    ''' when the pointer leaves.
    ''' </summary>
    Private Sub panDrawTitle_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panATItalic.MouseEnter, panATBold.MouseEnter, panATGlow.MouseEnter, panDrawTitle.MouseEnter, panDrawAuthor.MouseEnter, panCTItalic.MouseEnter, panCTGlow.MouseEnter, panCTBold.MouseEnter
        Try
            ' The implicit narrowing cast holds only because every control in the Handles list is
            ' a Panel. Wiring a different control type here would throw, and the empty Catch would
            ' hide it.
            Dim oSource As Panel = sender
            oSource.BackgroundImage = My.Resources.CheckBoxPanelBack
            Select Case oSource.Name

                Case panDrawAuthor.Name
                    ' The help text embeds the author value currently stored in ProcessingInfo, so
                    ' it shows what the watermark would actually print.
                    lbATToolHelp.Text = "Use Author Name as watermark" & vbCrLf _
                                        & vbCrLf _
                                        & "This option will use the Author (Artist) information stored in photo EXIF record. " & vbCrLf _
                                        & "(Author: ' " & photoHelper.ProcessingInfo.OriginalAuthor & "')"
                Case panDrawTitle.Name
                    ' Same pattern as the author case, using the stored original title.
                    lbATToolHelp.Text = "Use Picture Title as watermark" & vbCrLf _
                                        & vbCrLf _
                                        & "This option will use the Title information stored in photo EXIF record." & vbCrLf _
                                        & "(Title: ' " & photoHelper.ProcessingInfo.OriginalTitle & "')"
                Case panATBold.Name
                    lbATToolHelp.Text = "Author/Title Bold Font" & vbCrLf _
                                        & vbCrLf _
                                        & "If checked a 'Bold' version of the selected font will be used, otherwise a 'Regular' font version will be used. The actual size of font will be determined by the 'Size' setting. "
                Case panATGlow.Name
                    lbATToolHelp.Text = "Use Glow Effect" & vbCrLf _
                                        & vbCrLf _
                                        & "If you select this option, the text will be surrounded by a silhouette to improve readability of the watermark text. To maximize this effect chose contrasting font and glow colors."
                Case panATItalic.Name
                    lbATToolHelp.Text = "Author/Title Italic Font" & vbCrLf _
                                        & vbCrLf _
                                        & "If checked a 'Italic' version of the selected font will be used, otherwise a 'Regular' font version will be used. The actual size of font will be determined by the 'Size' setting. "

                Case panCTBold.Name
                    lbCTToolHelp.Text = "Custom Text Bold Font" & vbCrLf _
                                        & vbCrLf _
                                        & "If checked a 'Bold' version of the selected font will be used, otherwise a 'Regular' font version will be used. The actual size of font determined by the 'Size' setting. "
                Case panCTGlow.Name
                    lbCTToolHelp.Text = "Use Glow Effect" & vbCrLf _
                                        & vbCrLf _
                                        & "If you select this option, the text will be surrounded by a silhouette to improve readability of the watermark text. To maximize this effect chose contrasting font and glow colors."
                Case panCTItalic.Name
                    lbCTToolHelp.Text = "Custom Text Italic Font" & vbCrLf _
                                        & vbCrLf _
                                        & "If checked a 'Italic' version of the selected font will be used, otherwise a 'Regular' font version will be used. The actual size of font determined by the 'Size' setting. "
                Case Else
                    lbATToolHelp.Text = "Please 'Roll-Over' any option to see more help"
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPreview.Click
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' On hover, the overlay picker icon grows from 48 to 52 pixels high and shows the supported
    ''' formats. The MouseLeave handler below undoes both changes.
    ''' </summary>
    Private Sub picImgOverlayFile_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picImgOverlayFile.MouseEnter
        Try
            picImgOverlayFile.Height = 52
            Try
                lbImgToolHelp.Text = "Watermak Image Path" & vbCrLf _
                                     & vbCrLf _
                                     & "Use the folder button to locate the file thay you want to use as a watermark.  Suported file formats are: *.png; *.gif; *.jpg; *.jpeg; *.bmp; *.emf; *.wmf; *.ico; *.tif; *.tiff."
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picImgOverlayFile_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picImgOverlayFile.MouseLeave
        Try
            ' Restores the height and the default prompt set on MouseEnter. Keep the two values in
            ' step with the enter handler.
            picImgOverlayFile.Height = 48
            lbImgToolHelp.Text = "Please 'Roll-Over' any option to see more help"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picImgOverlayFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picImgOverlayFile.Click
        WatermarkBrowse()
    End Sub

    ''' <summary>
    ''' Opens a single-file picker for the watermark image. Only an OK result writes the chosen path
    ''' into txOverlayPath; cancelling leaves the existing path untouched. The dialog is disposed
    ''' only on the normal path, and any exception is swallowed.
    ''' </summary>
    Private Sub WatermarkBrowse()
        Try
            Dim fileBrowser As New OpenFileDialog

            fileBrowser.Title = "Select Watermark Image"
            ' Filter entries are label|pattern pairs separated by '|'. The first pair lists the
            ' GDI+ image formats, the second allows any file.
            fileBrowser.Filter = "All Supported Formats (GDI+ Images) |*.png; *.gif; *.jpg; *.jpeg; *.bmp; *.emf; *.wmf; *.ico; *.tif; *.tiff | All Files (*.*) |*.*"
            fileBrowser.Multiselect = False
            Dim Response As System.Windows.Forms.DialogResult
            Response = fileBrowser.ShowDialog
            If Response = Windows.Forms.DialogResult.OK Then
                txOverlayPath.Text = fileBrowser.FileName
            End If

            fileBrowser.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbDragBar.Click
    End Sub

 
    ''' <summary>
    ''' Toggles bold on the author/title font. Unlike picATBold_Click, this handler shows errors
    ''' rethrown by SetAuthorFont on the status bar.
    ''' </summary>
    Private Sub lbAuthorBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbAuthorBold.Click
        Try
            SetAuthorFont(1, 0)
            SynchTabSelection(lbTabAuthor)
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the author/title font from the current font, and each nonzero flag toggles that
    ''' style rather than setting it. The name comes from the combo only when its text differs from
    ''' the current name and an item is selected. Size always comes from iFntSize. Example: the
    ''' current font is Arial Bold, and the call is (1, 0). bBld flips to False and bIt stays False,
    ''' so a Regular Arial is stored. Calling (0, 0) keeps the style and only applies a newly
    ''' selected name.
    ''' </summary>
    Private Sub SetAuthorFont(ByVal iBold As Integer, ByVal iItalic As Integer)
        Try
            With photoHelper.ProcessingInfo
                Dim sFntName As String = .AuthorTitleFont.Name
                Dim bBld As Boolean = .AuthorTitleFont.Bold
                Dim bIt As Boolean = .AuthorTitleFont.Italic
                ' This name comparison is case-sensitive, whereas
                ' cmbAuthorFont_SelectedIndexChanged compares case-insensitively before calling
                ' here.
                If .AuthorTitleFont.Name <> cmbAuthorFont.Text Then
                    ' SelectedIndex -1 means the typed text matches no list item, so the current
                    ' font name is kept instead of an arbitrary string.
                    If cmbAuthorFont.SelectedIndex > -1 Then
                        sFntName = cmbAuthorFont.SelectedItem.ToString
                    End If
                End If
                If iBold <> 0 Then
                    bBld = Not bBld
                End If
                If iItalic <> 0 Then
                    bIt = Not bIt
                End If

                ' Both operands are Booleans, so the non-short-circuit And is a plain logical AND.
                ' The four branches cover every bold/italic combination, with Bold Or Italic
                ' combining the two flags.
                If bBld And bIt Then
                    .SetAuthorTitleFont(New Font(sFntName, .iFntSize, FontStyle.Bold Or FontStyle.Italic))
                Else
                    If bBld Then
                        .SetAuthorTitleFont(New Font(sFntName, .iFntSize, FontStyle.Bold))
                    Else
                        If bIt Then
                            .SetAuthorTitleFont(New Font(sFntName, .iFntSize, FontStyle.Italic))
                        Else
                            .SetAuthorTitleFont(New Font(sFntName, .iFntSize, FontStyle.Regular))
                        End If
                    End If

                End If
            End With

        Catch ex As Exception
            ' Rethrows so the calling handler decides whether the error reaches the status bar.
            Throw ex
        End Try


    End Sub

 
    ''' <summary>
    ''' Mirrors SetAuthorFont for the custom text font. It uses the same toggle semantics, takes the
    ''' name from cmbCTFont under the same conditions and takes the size from the same iFntSize
    ''' value. Example: the current style is Italic and the call is (0, 1), so italic flips off and
    ''' Regular is stored.
    ''' </summary>
    Private Sub SetCTFont(ByVal iBold As Integer, ByVal iItalic As Integer)
        Try
            With photoHelper.ProcessingInfo
                Dim sFntName As String = .CustomTextFont.Name
                Dim bBld As Boolean = .CustomTextFont.Bold
                Dim bIt As Boolean = .CustomTextFont.Italic
                If .CustomTextFont.Name <> cmbCTFont.Text Then
                    If cmbCTFont.SelectedIndex > -1 Then
                        sFntName = cmbCTFont.SelectedItem.ToString
                    End If
                End If
                If iBold <> 0 Then
                    bBld = Not bBld
                End If
                If iItalic <> 0 Then
                    bIt = Not bIt
                End If

                If bBld And bIt Then
                    .SetCustomTextFont(New Font(sFntName, .iFntSize, FontStyle.Bold Or FontStyle.Italic))
                Else
                    If bBld Then
                        .SetCustomTextFont(New Font(sFntName, .iFntSize, FontStyle.Bold))
                    Else
                        If bIt Then
                            .SetCustomTextFont(New Font(sFntName, .iFntSize, FontStyle.Italic))
                        Else
                            .SetCustomTextFont(New Font(sFntName, .iFntSize, FontStyle.Regular))
                        End If
                    End If

                End If
            End With

        Catch ex As Exception
            ' Rethrows so the calling handler decides whether the error reaches the status bar.
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' The icon next to the Bold label does the same toggle, but errors are swallowed instead of
    ''' shown.
    ''' </summary>
    Private Sub picATBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picATBold.Click
        Try
            SetAuthorFont(1, 0)
            SynchTabSelection(lbTabAuthor)
        Catch ex As Exception

        End Try
    End Sub

   
    ''' <summary>
    ''' Toggles italic on the author/title font through SetAuthorFont's flip semantics.
    ''' </summary>
    Private Sub lbAuthorItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbAuthorItalic.Click
        Try
            SetAuthorFont(0, 1)
            SynchTabSelection(lbTabAuthor)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub panATItalic_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panATItalic.Paint

    End Sub

    Private Sub picATItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picATItalic.Click
        Try
            SetAuthorFont(0, 1)
            SynchTabSelection(lbTabAuthor)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub panSelBR_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panSelBR.Paint

    End Sub

    Private Sub panSelBC_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panSelBC.Paint

    End Sub

    ''' <summary>
    ''' One click handler maps the nine 3x3 placement icons to BrandLocations by the sender's name.
    ''' It acts only when the location actually changes, so clicking the current position does
    ''' nothing. After a change it resyncs the tab for the current BrandingType. Author and Title
    ''' share the author tab. For any other type, the location is stored but no tab is resynced.
    ''' </summary>
    Private Sub picSelLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSelTL.Click, _
        picSelTC.Click, _
        picSelTR.Click, _
        picSelML.Click, _
        picSelMC.Click, _
        picSelMR.Click, _
        picSelBL.Click, _
        picSelBC.Click, _
        picSelBR.Click

        Try
            With photoHelper.ProcessingInfo
                ' The implicit narrowing cast is valid because only PictureBox controls are in the
                ' Handles list.
                Dim oSource As PictureBox = sender
                Select Case oSource.Name
                    Case picSelTL.Name
                        If .BrandingLocation <> clsProcessingInfo.BrandLocations.TopLeft Then
                            .BrandingLocation = clsProcessingInfo.BrandLocations.TopLeft
                            Select Case .BrandingType
                                ' Author and Title branding use the same options tab, so both
                                ' resync lbTabAuthor.
                                Case clsProcessingInfo.BrandingTypes.Author, clsProcessingInfo.BrandingTypes.Title
                                    SynchTabSelection(lbTabAuthor)
                                Case clsProcessingInfo.BrandingTypes.CustomText
                                    SynchTabSelection(lbTabCustomText)
                                Case clsProcessingInfo.BrandingTypes.Image
                                    SynchTabSelection(lbTabImage)
                                Case Else

                            End Select
                        End If
                    ' Same pattern as TopLeft for the remaining eight positions: compare, assign,
                    ' then resync the tab matching BrandingType.
                    Case picSelTC.Name
                        If .BrandingLocation <> clsProcessingInfo.BrandLocations.TopCenter Then
                            .BrandingLocation = clsProcessingInfo.BrandLocations.TopCenter
                            Select Case .BrandingType
                                Case clsProcessingInfo.BrandingTypes.Author, clsProcessingInfo.BrandingTypes.Title
                                    SynchTabSelection(lbTabAuthor)
                                Case clsProcessingInfo.BrandingTypes.CustomText
                                    SynchTabSelection(lbTabCustomText)
                                Case clsProcessingInfo.BrandingTypes.Image
                                    SynchTabSelection(lbTabImage)
                            End Select
                        End If

                    Case picSelTR.Name
                        If .BrandingLocation <> clsProcessingInfo.BrandLocations.TopRight Then
                            .BrandingLocation = clsProcessingInfo.BrandLocations.TopRight
                            Select Case .BrandingType
                                Case clsProcessingInfo.BrandingTypes.Author, clsProcessingInfo.BrandingTypes.Title
                                    SynchTabSelection(lbTabAuthor)

                                Case clsProcessingInfo.BrandingTypes.CustomText
                                    SynchTabSelection(lbTabCustomText)
                                Case clsProcessingInfo.BrandingTypes.Image
                                    SynchTabSelection(lbTabImage)
                            End Select
                        End If
                    Case picSelML.Name
                        If .BrandingLocation <> clsProcessingInfo.BrandLocations.MiddleLeft Then
                            .BrandingLocation = clsProcessingInfo.BrandLocations.MiddleLeft
                            Select Case .BrandingType
                                Case clsProcessingInfo.BrandingTypes.Author, clsProcessingInfo.BrandingTypes.Title
                                    SynchTabSelection(lbTabAuthor)
                                Case clsProcessingInfo.BrandingTypes.CustomText
                                    SynchTabSelection(lbTabCustomText)
                                Case clsProcessingInfo.BrandingTypes.Image
                                    SynchTabSelection(lbTabImage)
                                Case Else

                            End Select
                        End If
                    Case picSelMC.Name
                        If .BrandingLocation <> clsProcessingInfo.BrandLocations.MiddleCenter Then
                            .BrandingLocation = clsProcessingInfo.BrandLocations.MiddleCenter
                            Select Case .BrandingType
                                Case clsProcessingInfo.BrandingTypes.Author, clsProcessingInfo.BrandingTypes.Title
                                    SynchTabSelection(lbTabAuthor)
                                Case clsProcessingInfo.BrandingTypes.CustomText
                                    SynchTabSelection(lbTabCustomText)
                                Case clsProcessingInfo.BrandingTypes.Image
                                    SynchTabSelection(lbTabImage)
                                Case Else

                            End Select
                        End If
                    Case picSelMR.Name
                        If .BrandingLocation <> clsProcessingInfo.BrandLocations.MiddleRight Then
                            .BrandingLocation = clsProcessingInfo.BrandLocations.MiddleRight
                            Select Case .BrandingType
                                Case clsProcessingInfo.BrandingTypes.Author, clsProcessingInfo.BrandingTypes.Title
                                    SynchTabSelection(lbTabAuthor)
                                Case clsProcessingInfo.BrandingTypes.CustomText
                                    SynchTabSelection(lbTabCustomText)
                                Case clsProcessingInfo.BrandingTypes.Image
                                    SynchTabSelection(lbTabImage)
                                Case Else

                            End Select
                        End If
                    Case picSelBL.Name
                        If .BrandingLocation <> clsProcessingInfo.BrandLocations.BottomLeft Then
                            .BrandingLocation = clsProcessingInfo.BrandLocations.BottomLeft
                            Select Case .BrandingType
                                Case clsProcessingInfo.BrandingTypes.Author, clsProcessingInfo.BrandingTypes.Title
                                    SynchTabSelection(lbTabAuthor)
                                Case clsProcessingInfo.BrandingTypes.CustomText
                                    SynchTabSelection(lbTabCustomText)
                                Case clsProcessingInfo.BrandingTypes.Image
                                    SynchTabSelection(lbTabImage)
                                Case Else

                            End Select
                        End If
                    Case picSelBC.Name
                        If .BrandingLocation <> clsProcessingInfo.BrandLocations.BottomCenter Then
                            .BrandingLocation = clsProcessingInfo.BrandLocations.BottomCenter
                            Select Case .BrandingType
                                Case clsProcessingInfo.BrandingTypes.Author, clsProcessingInfo.BrandingTypes.Title
                                    SynchTabSelection(lbTabAuthor)
                                Case clsProcessingInfo.BrandingTypes.CustomText
                                    SynchTabSelection(lbTabCustomText)
                                Case clsProcessingInfo.BrandingTypes.Image
                                    SynchTabSelection(lbTabImage)
                                Case Else

                            End Select
                        End If
                    Case picSelBR.Name
                        If .BrandingLocation <> clsProcessingInfo.BrandLocations.BottomRight Then
                            .BrandingLocation = clsProcessingInfo.BrandLocations.BottomRight
                            Select Case .BrandingType
                                Case clsProcessingInfo.BrandingTypes.Author, clsProcessingInfo.BrandingTypes.Title
                                    SynchTabSelection(lbTabAuthor)
                                Case clsProcessingInfo.BrandingTypes.CustomText
                                    SynchTabSelection(lbTabCustomText)
                                Case clsProcessingInfo.BrandingTypes.Image
                                    SynchTabSelection(lbTabImage)
                                Case Else

                            End Select
                        End If
                End Select
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub panSelTL_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panSelTL.Paint


    End Sub

    ''' <summary>
    ''' Flips the author glow flag, so each click alternates on and off. The picATGlow icon below
    ''' does the same.
    ''' </summary>
    Private Sub lbCreateGlow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbATGlow.Click
        Try
            photoHelper.ProcessingInfo.AuthorGlowEffect = Not photoHelper.ProcessingInfo.AuthorGlowEffect
            SynchTabSelection(lbTabAuthor)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub panAuthorGlow_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panATGlow.Paint

    End Sub

    Private Sub picATGlow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picATGlow.Click
        Try
            photoHelper.ProcessingInfo.AuthorGlowEffect = Not photoHelper.ProcessingInfo.AuthorGlowEffect
            SynchTabSelection(lbTabAuthor)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the picked glow colour only on OK. The Using block disposes the dialog even when an
    ''' exception escapes.
    ''' </summary>
    Private Sub lbATGlowColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbATGlowColor.Click
        Try
            Using oDlg As New ColorDialog
                Dim oRes As DialogResult = oDlg.ShowDialog
                If oRes = DialogResult.OK Then
                    photoHelper.ProcessingInfo.AuthorGlowColor = oDlg.Color
                    SynchTabSelection(lbTabAuthor)
                End If
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Radio buttons raise CheckedChanged both for the button being cleared and for the one being
    ''' set, so only the newly checked button acts. The inequality guard skips reassigning the same
    ''' size and the resync that would follow.
    ''' </summary>
    Private Sub optATMax_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optATMax.CheckedChanged
        If optATMax.Checked Then
            ' The labels are offset from the enum names: Max maps to XXLarge, Large to XLarge,
            ' Medium to Large and Small to XSmall.
            If photoHelper.ProcessingInfo.BrandSize <> clsProcessingInfo.BrandSizeTypes.XXLarge Then
                photoHelper.ProcessingInfo.BrandSize = clsProcessingInfo.BrandSizeTypes.XXLarge
                SynchTabSelection(lbTabAuthor)
            End If
        End If
    End Sub

    Private Sub optATLarge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optATLarge.CheckedChanged
        If optATLarge.Checked Then
            If photoHelper.ProcessingInfo.BrandSize <> clsProcessingInfo.BrandSizeTypes.XLarge Then
                photoHelper.ProcessingInfo.BrandSize = clsProcessingInfo.BrandSizeTypes.XLarge
                SynchTabSelection(lbTabAuthor)
            End If
        End If
    End Sub

    Private Sub optATMedium_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optATMedium.CheckedChanged
        If optATMedium.Checked Then
            If photoHelper.ProcessingInfo.BrandSize <> clsProcessingInfo.BrandSizeTypes.Large Then
                photoHelper.ProcessingInfo.BrandSize = clsProcessingInfo.BrandSizeTypes.Large
                SynchTabSelection(lbTabAuthor)
            End If
        End If
    End Sub

    Private Sub optATSmall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optATSmall.CheckedChanged
        If optATSmall.Checked Then
            If photoHelper.ProcessingInfo.BrandSize <> clsProcessingInfo.BrandSizeTypes.XSmall Then
                photoHelper.ProcessingInfo.BrandSize = clsProcessingInfo.BrandSizeTypes.XSmall
                SynchTabSelection(lbTabAuthor)
            End If
        End If
    End Sub

    Private Sub panDrawTitle_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panDrawTitle.Paint

    End Sub

    ''' <summary>
    ''' Chooses the help label by the sender's name. The author combo writes to the author/title
    ''' label and the custom text combo writes to the custom text label. Any other sender resets
    ''' both labels to the default prompt.
    ''' </summary>
    Private Sub cmbAuthorFont_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAuthorFont.MouseEnter
        Try
            Dim oCtrl As ComboBox = CType(sender, ComboBox)
            Select Case oCtrl.Name
                Case cmbAuthorFont.Name
                    lbATToolHelp.Text = "Font Name" & vbCrLf _
                                        & vbCrLf _
                                        & "Select the font to be used for the watermark text."
                Case cmbCTFont.Name
                    lbCTToolHelp.Text = "Font Name" & vbCrLf _
                                        & vbCrLf _
                                        & "Select the font to be used for the watermark text."

                Case Else
                    lbATToolHelp.Text = "Please 'Roll-Over' any option to see more help"
                    lbCTToolHelp.Text = "Please 'Roll-Over' any option to see more help"
            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Acts only when a list item is selected and its name differs, ignoring case, from the stored
    ''' font. Example: selecting "arial" while "Arial" is stored changes nothing. The (0, 0) flags
    ''' keep the current bold/italic state and change only the name.
    ''' </summary>
    Private Sub cmbAuthorFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAuthorFont.SelectedIndexChanged
        Try
            If cmbAuthorFont.SelectedIndex > -1 AndAlso cmbAuthorFont.SelectedItem.ToString.ToUpper <> photoHelper.ProcessingInfo.AuthorTitleFont.Name.ToUpper Then
                SetAuthorFont(0, 0)
                SynchTabSelection(lbTabAuthor)
            End If
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    Private Sub panDrawAuthor_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panDrawAuthor.Paint

    End Sub

    Private Sub panAuthorOptions_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panAuthorOptions.Paint

    End Sub

    ''' <summary>
    ''' Clicking the status bar clears the last error message shown there.
    ''' </summary>
    Private Sub sbarExMsg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbarExMsg.Click
        Try
            sbarExMsg.Text = ""
        Catch ex As Exception

        End Try
        
    End Sub

    Private Sub txCustomText_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txCustomText.MouseEnter
        Try

            Me.lbCTToolHelp.Text = "Watermark with Custom Text" & vbCrLf _
                                    & vbCrLf _
                                    & "Please enter the text that you want to be used as a watermark." _
                                    & "If you want to create a copyright notice using your picture Author and Date Taken (e.g. Copyright " & ChrW(169) & " Northwind Imaging - 2012), please right-button click the text area and select 'Copyright Notice' from the menu." _
                                    & "To enter the copyright symbol " & ChrW(169) & " hold down Alt key and type 169 on your keypad or select it from the context menu (right-button click). Use Enter key to create multiple lines of text."
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Nothing is committed here. The refresh icon is visible only while the typed text differs
    ''' from the stored CustomText, so typing back to the stored value hides it again.
    ''' </summary>
    Private Sub txCustomText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txCustomText.TextChanged
        Try
            picRefreshPreview.Visible = photoHelper.ProcessingInfo.CustomText <> txCustomText.Text
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Custom text counterpart of cmbAuthorFont_SelectedIndexChanged. It uses the same
    ''' case-insensitive check and keeps the current style through the (0, 0) flags.
    ''' </summary>
    Private Sub cmbCTFont_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCTFont.SelectedIndexChanged
        Try
            If cmbCTFont.SelectedIndex > -1 AndAlso cmbCTFont.SelectedItem.ToString.ToUpper <> photoHelper.ProcessingInfo.CustomTextFont.Name.ToUpper Then
                SetCTFont(0, 0)
                SynchTabSelection(lbTabCustomText)
            End If
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' The label, icon and panel for custom text bold all make the same toggle call and report
    ''' errors on the status bar.
    ''' </summary>
    Private Sub lbCTBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbCTBold.Click
        Try
            SetCTFont(1, 0)
            SynchTabSelection(lbTabCustomText)
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    Private Sub picCTBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCTBold.Click
        Try
            SetCTFont(1, 0)
            SynchTabSelection(lbTabCustomText)
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    Private Sub panCTBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panCTBold.Click
        Try
            SetCTFont(1, 0)
            SynchTabSelection(lbTabCustomText)
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Flips the custom text glow flag. The lbCTGlow and picCTGlow handlers do the same toggle.
    ''' </summary>
    Private Sub panCTGlow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles panCTGlow.Click
        Try
            photoHelper.ProcessingInfo.CustomTextGlowEffect = Not photoHelper.ProcessingInfo.CustomTextGlowEffect
            SynchTabSelection(lbTabCustomText)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Toggles italic on the custom text font. Errors rethrown by SetCTFont are shown on the status
    ''' bar.
    ''' </summary>
    Private Sub panCTItalic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles panCTItalic.Click
        Try
            SetCTFont(0, 1)
            SynchTabSelection(lbTabCustomText)
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Stores the picked text colour only on OK, then disposes the dialog explicitly. If ShowDialog
    ''' or the resync throws, the message goes to the status bar.
    ''' </summary>
    Private Sub lbCTFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbCTFontColor.Click
        Try
            Dim oDlg As New ColorDialog
            Dim oRes As DialogResult = oDlg.ShowDialog
            If oRes = DialogResult.OK Then
                photoHelper.ProcessingInfo.CustomTextFontColor = oDlg.Color
                SynchTabSelection(lbTabCustomText)
            End If
            oDlg.Dispose()
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the font colour handler, writing CustomTextGlowColor instead.
    ''' </summary>
    Private Sub lbCTGlowColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbCTGlowColor.Click
        Try
            Dim oDlg As New ColorDialog
            Dim oRes As DialogResult = oDlg.ShowDialog
            If oRes = DialogResult.OK Then
                photoHelper.ProcessingInfo.CustomTextGlowColor = oDlg.Color
                SynchTabSelection(lbTabCustomText)
            End If
            oDlg.Dispose()
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    Private Sub lbCTGlow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbCTGlow.Click
        Try
            photoHelper.ProcessingInfo.CustomTextGlowEffect = Not photoHelper.ProcessingInfo.CustomTextGlowEffect
            SynchTabSelection(lbTabCustomText)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCTGlow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCTGlow.Click
        Try
            photoHelper.ProcessingInfo.CustomTextGlowEffect = Not photoHelper.ProcessingInfo.CustomTextGlowEffect
            SynchTabSelection(lbTabCustomText)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub panCTGlow_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panCTGlow.Paint

    End Sub

    ''' <summary>
    ''' Opens the full-screen viewer at the top-left of the working area of the monitor that holds
    ''' the wizard. LoadPic receives sBaseSource, and then the picture box image is replaced with a
    ''' clone of the current preview. The viewer therefore shows the branded preview on its own
    ''' copy, and disposing it through Using leaves picPreview.Image intact. If the preview has no
    ''' image, the Clone call throws and the message appears on the status bar.
    ''' </summary>
    Private Sub picFullScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFullScreen.Click
        Try
            Using fScr As New fFullScreen
                Dim oScr As Screen
                oScr = Screen.FromControl(Me)
                fScr.Location = oScr.WorkingArea.Location
                fScr.LoadPic(sBaseSource)
                fScr.picPhoto.Image = CType(Me.picPreview.Image.Clone, Image)
                fScr.ShowDialog()
            End Using
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    Private Sub picFullScreen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFullScreen.MouseEnter
        Try
            Dim oPic As PictureBox = CType(sender, PictureBox)
            ' Grows the full-screen icon to 60 pixels high as a hover cue. The sender is cast so
            ' the handler works on whichever PictureBox raised it.
            oPic.Height = 60
        Catch ex As Exception

        End Try
    End Sub
End Class
