' Runs the form's single-photo watermark preview and the controls that change its options: the
' graphic-file toggle and picker, the text wizard, the help box, the button images, and a context
' menu for the custom text box. All of these read or write the shared WatermarkOptions and
' oSourceExInfo. The handlers that change an option call SynchFormToOptions(True) afterwards.
' LoadPreview renders the photo with the current options into picPhoto. Each handler swallows its
' own exceptions, so a failure leaves the form as it was rather than raising.
Imports helperClasses, EXIF_Helper, photoBranding, System.IO

Partial Public Class fSingleWatermark
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the preview from the source file on disk with the current WatermarkOptions. Whether
    ''' the render succeeds or fails, the cursor is reset; on failure the preview box is left empty
    ''' instead of showing the old image.
    ''' </summary>
    Public Sub LoadPreview()
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The old bitmap is disposed before it is cleared, so its resources are released.
            ' Clearing first also means the box never holds a disposed image if StampWatermark
            ' throws.
            If picPhoto.Image IsNot Nothing Then picPhoto.Image.Dispose()
            picPhoto.Image = Nothing
            picPhoto.Image = clsWMarkHelper.StampWatermark(Me.oSourceExInfo.FullPath, WatermarkOptions)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            If picPhoto.Image IsNot Nothing Then picPhoto.Image.Dispose()
            picPhoto.Image = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Flips UseGraphicsFile. The file dialog opens only when switching on, the path box is empty
    ''' or still shows its prompt, and the stored path is empty or no longer exists. Example:
    ''' turning on with txGrPath "" and GraphicsFilePath "" opens the dialog; switching off never
    ''' does.
    ''' </summary>
    Private Sub picUseBitmap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbUseBitmap.Click, picUseBitmap.Click
        Try
            WatermarkOptions.UseGraphicsFile = Not WatermarkOptions.UseGraphicsFile
            If WatermarkOptions.UseGraphicsFile Then
                If txGrPath.Text = "[ Please make a folder selection ]" OrElse txGrPath.Text.Length = 0 Then
                    ' AndAlso skips File.Exists when the stored path has no characters.
                    If Not (WatermarkOptions.GraphicsFilePath.Length > 0 AndAlso File.Exists(WatermarkOptions.GraphicsFilePath)) Then
                        GetGraphicFile()
                    End If
                End If
            End If
            ' This runs whatever the dialog outcome, so the form reflects the toggled flag even if
            ' no file was picked.
            Call SynchFormToOptions(True)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Accepts a file only if GDI+ can decode it. A cancelled dialog changes nothing, and a file
    ''' that fails to load shows an error and keeps the previous GraphicsFilePath.
    ''' </summary>
    Private Sub GetGraphicFile()
        Try
            Dim fso As New OpenFileDialog
            fso.Title = "Locate File To Be Used as Watermark"
            fso.Filter = "Graphic Files |*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff;*.ico;*.wmf;*.emf|All Files (*.*)|*.*"
            If fso.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try
                    Using f As System.IO.FileStream = System.IO.File.Open(fso.FileName, FileMode.Open, FileAccess.Read)
                        ' The decode is only a test: the image is disposed at once and the stream
                        ' is closed by Using, so the file is not left locked.
                        Dim tst As Image = Image.FromStream(f, False, False)
                        tst.Dispose()
                        f.Close()
                        f.Dispose()
                    End Using
                    ' The path is stored only after the test decode has succeeded.
                    WatermarkOptions.GraphicsFilePath = fso.FileName
                    Call SynchFormToOptions(True)
                Catch ex As Exception
                    MsgBox("File Load Failure." & vbCrLf & vbCrLf & "The Selected File Could Not Be Loaded", MsgBoxStyle.Critical, "GET GRAPHIC FILE EXCEPTION")
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPhoto.Click
        LoadFullScreen()
    End Sub
    Private Sub picHelpWMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHelpWMark.Click
        Try
            ' Puts back the plain help-button image.
            Dim picSrc As PictureBox = CType(sender, PictureBox)
            picSrc.Image = My.Resources.btnHelp19
            Dim fCMsg As New fCustomMsg
            photoHelper.AdjustFonts(fCMsg)
            fCMsg.lbDragBar.Text = "WATERMARK TEXT HELP"
            fCMsg.lbMsg01.Text = "Photo Helper provides extensive options for setting up a watermark text defaults. You can use " & _
                                 "a constant string ora dynamic 'Macro' that uses some of EXIF metadata values " & _
                                  "embedded in the photo file. For more info use the 'Watermark Text Wizard'."
            ' Only the first message line is shown. The dialog is disposed after it closes because
            ' ShowDialog does not dispose it.
            fCMsg.lbMsg02.Text = ""
            fCMsg.lbMsg02.Visible = False
            fCMsg.picOK.Visible = False
            fCMsg.ShowDialog()
            fCMsg.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The wizard edits the raw macro held in CustomText. The parent form is dimmed to 70% opacity
    ''' while the wizard is open and restored afterwards.
    ''' </summary>
    Private Sub picWMTextWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picWMTextWizard.Click
        Try
            Dim picSrc As PictureBox = CType(sender, PictureBox)
            picSrc.Image = My.Resources.btnSettings19
            Dim f As New wmTextWizard
            photoHelper.AdjustFonts(f)
            f.StartPosition = FormStartPosition.CenterParent
            f.txWMMacro.Text = WatermarkOptions.CustomText
            Me.Opacity = 0.7
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                WatermarkOptions.CustomText = f.txWMMacro.Text
                ' The text box shows the macro translated with this photo's metadata, while
                ' CustomText keeps the untranslated macro.
                txCustomText.Text = WatermarkOptions.MacroTranslation(Me.oSourceExInfo)
                Call SynchFormToOptions(True)
            End If
            f.Dispose()
            Me.Opacity = 1
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Pressed image. MouseEnter shows the hover image, and MouseLeave and Click restore the normal
    ''' one.
    ''' </summary>
    Private Sub picWMTextWizard_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWMTextWizard.MouseDown
        Try
            Dim picSrc As PictureBox = CType(sender, PictureBox)
            picSrc.Image = My.Resources.btnSettings19_MClick
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picWMTextWizard_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWMTextWizard.MouseEnter
        Try
            Dim picSrc As PictureBox = CType(sender, PictureBox)
            picSrc.Image = My.Resources.btnSettings19_MOver
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picWMTextWizard_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWMTextWizard.MouseLeave
        Try
            Dim picSrc As PictureBox = CType(sender, PictureBox)
            picSrc.Image = My.Resources.btnSettings19
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLogo.Click

    End Sub
    Private Sub lbDragBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbDragBar.Click

    End Sub
    ''' <summary>
    ''' Rebuilt each time the menu opens. Copy needs a selection, Copy All needs text, and Paste
    ''' needs non-empty clipboard text. The notice caption is refreshed with the current year and
    ''' the photo's author.
    ''' </summary>
    Private Sub cmnuCText_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmnuCText.Opening

        Try
            cmnuCTextSeparator01.Visible = True
            cmnuCopy.Visible = True
            cmnuCopy.Enabled = (txCustomText.SelectedText.Length > 0)
            cmnuCopyAll.Enabled = (txCustomText.Text.Length > 0)
            cmnuPaste.Visible = True
            ' "0000" pads the year to four digits. The & before N makes N the menu accelerator.
            mnuCRightNotice.Text = "Copyright &Notice ( © " & Now.Year.ToString("0000") & " " & Me.oSourceExInfo.Author & " )"
            Dim idtO As IDataObject = Clipboard.GetDataObject()
            If idtO.GetDataPresent(DataFormats.Text) Then
                cmnuPaste.Enabled = (idtO.GetData(DataFormats.Text).ToString().Length > 0)
            Else
                cmnuPaste.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub mnuCopyrightMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyrightMark.Click
        Try
            ' Inserts at the caret without replacing any selection. The caret target is worked out
            ' before Text is reassigned, because reassigning Text moves the caret. Example: caret
            ' 5 plus "© " (2 characters) puts the caret at 7.
            Dim pos As Integer = txCustomText.SelectionStart + (ChrW(169) & " ").Length
            txCustomText.Text = txCustomText.Text.Insert(txCustomText.SelectionStart, ChrW(169) & " ")
            txCustomText.SelectionStart = pos
        Catch ex As Exception
        End Try
    End Sub
    Private Sub mnuCRightNotice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCRightNotice.Click
        Try
            Dim beg As Integer = txCustomText.SelectionStart
            ' The inserted notice has two spaces before the author, while the menu caption shows
            ' one. Example: caret 0 and a 3-character author give 2 + 4 + 2 + 3 = 11.
            Dim pos As Integer = beg + (ChrW(169) & " " & Now.Year.ToString("0000") & "  " & Me.oSourceExInfo.Author).Length
            txCustomText.Text = txCustomText.Text.Insert(txCustomText.SelectionStart, ChrW(169) & " " & Now.Year.ToString("0000") & "  " & Me.oSourceExInfo.Author)
            txCustomText.SelectionStart = pos
        Catch ex As Exception
        End Try
    End Sub
    Private Sub cmnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuCopy.Click
        Try
            ' SourceControl tells which control opened the shared menu. Only txCustomText is
            ' handled, and other sources are ignored.
            Dim m As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = CType(m.Owner, ContextMenuStrip)
            Select Case cms.SourceControl.Name
                Case txCustomText.Name
                    ' Clipboard.SetText throws on an empty string; the menu item is disabled for
                    ' an empty selection, and any throw is caught.
                    Clipboard.SetText(txCustomText.SelectedText)
            End Select
        Catch ex As Exception
        End Try
    End Sub
    Private Sub cmnuCopyAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuCopyAll.Click
        Try
            Dim m As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = CType(m.Owner, ContextMenuStrip)
            Select Case cms.SourceControl.Name
                Case txCustomText.Name
                    Clipboard.SetText(txCustomText.Text)
            End Select
        Catch ex As Exception
        End Try
    End Sub
    Private Sub cmnuPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuPaste.Click
        Try
            Dim m As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cms As ContextMenuStrip = CType(m.Owner, ContextMenuStrip)
            Select Case cms.SourceControl.Name
                Case txCustomText.Name
                    Dim pstTxt As String = ""
                    Dim idtO As IDataObject = Clipboard.GetDataObject()
                    If idtO.GetDataPresent(DataFormats.Text) Then
                        pstTxt = idtO.GetData(DataFormats.Text).ToString()
                        ' Pasted text is inserted at the caret, not over the selection, and the
                        ' caret is moved past it. Example: caret 3 and pasting "abc" leaves the
                        ' caret at 6.
                        Dim pos As Integer = txCustomText.SelectionStart + pstTxt.Length
                        txCustomText.Text = txCustomText.Text.Insert(txCustomText.SelectionStart, pstTxt)
                        txCustomText.SelectionStart = pos
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub

End Class
