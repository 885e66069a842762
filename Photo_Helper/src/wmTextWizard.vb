' Lets the user build a watermark text template in txWMMacro, by typing or by clicking picture box
' and label pairs that toggle bracketed placeholder tags such as [^T], [^A] or [^EX] in the text.
' Each tag click either strips every occurrence of its tag or splices one tag in at the caret,
' replacing any selection. It then writes the whole text back, which raises TextChanged.
' TextChanged is the one place that refreshes the preview label and the checkbox images from the
' tags present, so every edit path, including the context menu inserts, ends there. The window is
' moved by dragging lbDragBar and finished through OK and Cancel picture boxes that set
' DialogResult.
Imports helperClasses

Public Class wmTextWizard
    ''' <summary>
    ''' Set by a left-button press on the drag bar and cleared on release; MouseMove moves the form
    ''' only while this is True.
    ''' </summary>
    Private bDrag As Boolean = False
    ''' <summary>
    ''' Mouse position, in screen coordinates, at the moment the drag started.
    ''' </summary>
    Private pntMStart As Point
    ''' <summary>
    ''' Form location at the moment the drag started; during the drag the new location is this plus
    ''' how far the mouse has moved since then.
    ''' </summary>
    Private pntFStart As Point

    Public Sub New()
        InitializeComponent()
        ' MouseDown is wired here with AddHandler rather than a Handles clause, so its handler
        ' below has none; without this line bDrag would never become True and the drag bar would
        ' not move the form.
        AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
    End Sub

    Private Sub picClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClose.Click
        Try
            ' The exit image is swapped in just before Close, so it stays visible only if the
            ' close does not go through.
            picClose.Image = My.Resources.ExitSquare50
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                ' Both points are taken in screen coordinates because the label moves with the
                ' form; label-relative coordinates would shift as the form moves, and the offset
                ' would feed back on itself.
                Dim movedPoint As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                ' Example: the drag started with the mouse at (100,100) and the form at (50,40);
                ' the mouse is now at (130,90), so adjX is 30 and adjY is -10, and the form moves
                ' to Left 80, Top 30.
                Dim adjX As Integer = movedPoint.X - pntMStart.X
                Me.Left = pntFStart.X + adjX
                Dim adjY As Integer = movedPoint.Y - pntMStart.Y
                Me.Top = pntFStart.Y + adjY
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            ' Releasing the button ends the drag; the catch clears the same flag and also restores
            ' full opacity.
            bDrag = False
        Catch ex As Exception
            bDrag = False
            Me.Opacity = 1
        End Try

    End Sub
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Only the left button starts a drag; with other buttons the stored start points keep
        ' their old values and bDrag is unchanged.
        If e.Button = MouseButtons.Left Then
            bDrag = True
            pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
            pntFStart = Me.Location
        End If
    End Sub

    Private Sub wmTextWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The window shape has rounded top corners and square bottom corners; each corner arc
            ' is drawn inside a 40 by 40 box, so its radius is 20, which is why the straight edges
            ' begin and end at cRadius \ 2 from the corners.
            Dim cRadius As Integer = 40

            Dim GPath As Drawing2D.GraphicsPath = New Drawing2D.GraphicsPath
            GPath.StartFigure()
            ' The first arc sweeps 90 degrees from 180 across the top-left corner; the line then
            ' runs along the top edge to where the top-right arc starts at -90 degrees.
            GPath.AddArc(New Rectangle(0, 0, cRadius, cRadius), 180, 90)
            GPath.AddLine(cRadius \ 2, 0, Me.Width - cRadius, 0)
            GPath.AddArc(New Rectangle(Me.Width - cRadius, 0, cRadius, cRadius), -90, 90)
            ' The right edge runs down from the end of the top-right arc, then the bottom edge
            ' runs back to the left; CloseFigure joins the bottom-left corner up to the start of
            ' the first arc.
            GPath.AddLine(Me.Width, cRadius \ 2, Me.Width, Me.Height)
            GPath.AddLine(Me.Width, Me.Height, 0, Me.Height)
            GPath.CloseFigure()
            ' The region is built from Width and Height as they are when Load runs.
            Me.Region = New Region(GPath)
            ' Fonts are adjusted by the shared helper only after the region is set; an exception
            ' in either step is swallowed, so the form may keep its rectangular shape or its
            ' default fonts.
            photoHelper.AdjustFonts(Me)
        Catch ex As Exception
        End Try
    End Sub

#Region "QUICK FILL-IN PICTUREBOXES CLICK EVENTS"
    Private Sub picTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTitle.Click, _
        lbTitle.Click
        Try
            ' The caret index is saved because assigning Text below resets the caret; it is
            ' restored at the same index, without adjusting for characters added or removed.
            Dim startPos As Integer = txWMMacro.SelectionStart

            Dim currText = txWMMacro.Text
            ' The click toggles: if the tag appears anywhere, every occurrence is removed;
            ' otherwise exactly one tag is inserted.
            If currText.IndexOf("[^T]") > -1 Then
                ' Each tag becomes a space, and runs of spaces are then collapsed. Example: "A
                ' [^T] B" becomes "A   B"; one Replace gives "A  B", because pairs are replaced
                ' without overlap, and the loop repeats until the text reads "A B".
                currText = currText.Replace("[^T]", " ").Replace("  ", " ")
                While currText.IndexOf("  ") > -1
                    currText = currText.Replace("  ", " ")
                End While
            Else
                ' The text between SelectionStart and endPos is dropped, so a selection is
                ' replaced by the tag. Example: in "ab cd" with the caret at 2 and no selection,
                ' the result is "ab" & " [^T] " & "cd", which gives "ab [^T] cd". At caret 0, the
                ' outer TrimStart removes the leading space, giving "[^T] ab cd". TrimEnd(" ")
                ' strips only spaces before the caret. TrimStart() with no argument strips any
                ' leading whitespace after it, line breaks included. The final Replace removes a
                ' space left just after a line break.
                Dim endPos As Integer = txWMMacro.SelectionStart + txWMMacro.SelectionLength
                currText = (currText.Substring(0, startPos).TrimEnd(" ") & " [^T] " & _
                    currText.Substring(endPos).TrimStart()).TrimStart().Replace(vbCrLf & " ", vbCrLf)
            End If

            ' Writing Text raises TextChanged, which rebuilds the preview and sets picTitle's
            ' image from whether [^T] is now present.
            txWMMacro.Text = currText
            txWMMacro.SelectionStart = startPos
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same toggle as picTitle_Click, applied to the [^A] tag; both the picture box and its label
    ''' route here through the Handles list.
    ''' </summary>
    Private Sub picAuthor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAuthor.Click, _
        lbAuthor.Click
        Try
            Dim startPos As Integer = txWMMacro.SelectionStart

            Dim currText = txWMMacro.Text
            If currText.IndexOf("[^A]") > -1 Then
                currText = currText.Replace("[^A]", " ").Replace("  ", " ")
                While currText.IndexOf("  ") > -1
                    currText = currText.Replace("  ", " ")
                End While
            Else
                Dim endPos As Integer = txWMMacro.SelectionStart + txWMMacro.SelectionLength
                currText = (currText.Substring(0, startPos).TrimEnd(" ") & " [^A] " & _
                     currText.Substring(endPos).TrimStart()).TrimStart().Replace(vbCrLf & " ", vbCrLf)
            End If

            txWMMacro.Text = currText
            txWMMacro.SelectionStart = startPos
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same toggle as picTitle_Click, applied to the [^F] tag for the picture box and its label.
    ''' </summary>
    Private Sub picFileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFileName.Click, _
        lbFileName.Click
        Try
            Dim startPos As Integer = txWMMacro.SelectionStart

            Dim currText = txWMMacro.Text
            If currText.IndexOf("[^F]") > -1 Then
                currText = currText.Replace("[^F]", " ").Replace("  ", " ")
                While currText.IndexOf("  ") > -1
                    currText = currText.Replace("  ", " ")
                End While
            Else
                Dim endPos As Integer = txWMMacro.SelectionStart + txWMMacro.SelectionLength
                currText = (currText.Substring(0, startPos).TrimEnd(" ") & " [^F] " & _
                    currText.Substring(endPos).TrimStart()).TrimStart().Replace(vbCrLf & " ", vbCrLf)
            End If

            txWMMacro.Text = currText
            txWMMacro.SelectionStart = startPos
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same toggle as picTitle_Click, applied to the [^D] tag for the picture box and its label.
    ''' </summary>
    Private Sub picPhotoDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPhotoDate.Click, _
        lbPhotoDate.Click
        Try
            Dim startPos As Integer = txWMMacro.SelectionStart

            Dim currText = txWMMacro.Text
            If currText.IndexOf("[^D]") > -1 Then
                currText = currText.Replace("[^D]", " ").Replace("  ", " ")
                While currText.IndexOf("  ") > -1
                    currText = currText.Replace("  ", " ")
                End While
            Else
                Dim endPos As Integer = txWMMacro.SelectionStart + txWMMacro.SelectionLength
                currText = (currText.Substring(0, startPos).TrimEnd(" ") & " [^D] " & _
                     currText.Substring(endPos).TrimStart()).TrimStart().Replace(vbCrLf & " ", vbCrLf)
            End If

            txWMMacro.Text = currText
            txWMMacro.SelectionStart = startPos
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same toggle, applied to [^EX]; inserting it also takes out the six single-detail tags.
    ''' </summary>
    Private Sub picEXIF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEXIF.Click, _
        lbEXIF.Click
        Try
            Dim startPos As Integer = txWMMacro.SelectionStart

            Dim currText = txWMMacro.Text
            If currText.IndexOf("[^EX]") > -1 Then
                currText = currText.Replace("[^EX]", " ").Replace("  ", " ")
                While currText.IndexOf("  ") > -1
                    currText = currText.Replace("  ", " ")
                End While
            Else
                Dim endPos As Integer = txWMMacro.SelectionStart + txWMMacro.SelectionLength
                currText = (currText.Substring(0, startPos).TrimEnd(" ") & " [^EX] " & _
                currText.Substring(endPos).TrimStart()).TrimStart().Replace(vbCrLf & " ", vbCrLf)
                ' [^EX] stands for the whole detail block, so the tags for size, camera, lens,
                ' shutter speed, aperture and focal length are each replaced by a single space,
                ' and no detail appears twice. Removing [^EX] later does not bring them back.
                If currText.IndexOf("[^W]") > -1 Then currText = currText.Replace("[^W]", " ")
                If currText.IndexOf("[^C]") > -1 Then currText = currText.Replace("[^C]", " ")
                If currText.IndexOf("[^L]") > -1 Then currText = currText.Replace("[^L]", " ")
                If currText.IndexOf("[^S]") > -1 Then currText = currText.Replace("[^S]", " ")
                If currText.IndexOf("[^P]") > -1 Then currText = currText.Replace("[^P]", " ")
                If currText.IndexOf("[^G]") > -1 Then currText = currText.Replace("[^G]", " ")
            End If

            txWMMacro.Text = currText
            txWMMacro.SelectionStart = startPos
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSize.Click, _
        lbSize.Click
        Try
            ' While [^EX] is present the single-detail tags are locked and this click does
            ' nothing; TextChanged shows the NotSure image for these boxes. Otherwise this is the
            ' same toggle, applied to [^W].
            If txWMMacro.Text.IndexOf("[^EX]") > -1 Then Exit Sub
            Dim startPos As Integer = txWMMacro.SelectionStart

            Dim currText = txWMMacro.Text
            If currText.IndexOf("[^W]") > -1 Then
                currText = currText.Replace("[^W]", " ").Replace("  ", " ")
                While currText.IndexOf("  ") > -1
                    currText = currText.Replace("  ", " ")
                End While
            Else
                Dim endPos As Integer = txWMMacro.SelectionStart + txWMMacro.SelectionLength
                currText = (currText.Substring(0, startPos).TrimEnd(" ") & " [^W] " & _
                     currText.Substring(endPos).TrimStart()).TrimStart().Replace(vbCrLf & " ", vbCrLf)
            End If

            txWMMacro.Text = currText
            txWMMacro.SelectionStart = startPos
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCamera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCamera.Click, _
        lbCamera.Click
        Try
            ' Locked while [^EX] is present, like picSize_Click; otherwise toggles [^C].
            If txWMMacro.Text.IndexOf("[^EX]") > -1 Then Exit Sub
            Dim startPos As Integer = txWMMacro.SelectionStart

            Dim currText = txWMMacro.Text
            If currText.IndexOf("[^C]") > -1 Then
                currText = currText.Replace("[^C]", " ").Replace("  ", " ")
                While currText.IndexOf("  ") > -1
                    currText = currText.Replace("  ", " ")
                End While
            Else
                Dim endPos As Integer = txWMMacro.SelectionStart + txWMMacro.SelectionLength
                currText = (currText.Substring(0, startPos).TrimEnd(" ") & " [^C] " & _
                     currText.Substring(endPos).TrimStart()).TrimStart().Replace(vbCrLf & " ", vbCrLf)
            End If

            txWMMacro.Text = currText
            txWMMacro.SelectionStart = startPos
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picLens_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLens.Click, _
        lbLens.Click
        Try
            ' Locked while [^EX] is present; otherwise toggles [^L].
            If txWMMacro.Text.IndexOf("[^EX]") > -1 Then Exit Sub
            Dim startPos As Integer = txWMMacro.SelectionStart

            Dim currText = txWMMacro.Text
            If currText.IndexOf("[^L]") > -1 Then
                currText = currText.Replace("[^L]", " ").Replace("  ", " ")
                While currText.IndexOf("  ") > -1
                    currText = currText.Replace("  ", " ")
                End While
            Else
                Dim endPos As Integer = txWMMacro.SelectionStart + txWMMacro.SelectionLength
                currText = (currText.Substring(0, startPos).TrimEnd(" ") & " [^L] " & _
                     currText.Substring(endPos).TrimStart()).TrimStart().Replace(vbCrLf & " ", vbCrLf)
            End If

            txWMMacro.Text = currText
            txWMMacro.SelectionStart = startPos
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picShutterSpeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picShutterSpeed.Click, _
        lbSpeed.Click
        Try
            ' Locked while [^EX] is present; otherwise toggles [^S].
            If txWMMacro.Text.IndexOf("[^EX]") > -1 Then Exit Sub
            Dim startPos As Integer = txWMMacro.SelectionStart

            Dim currText = txWMMacro.Text
            If currText.IndexOf("[^S]") > -1 Then
                currText = currText.Replace("[^S]", " ").Replace("  ", " ")
                While currText.IndexOf("  ") > -1
                    currText = currText.Replace("  ", " ")
                End While
            Else
                Dim endPos As Integer = txWMMacro.SelectionStart + txWMMacro.SelectionLength
                currText = (currText.Substring(0, startPos).TrimEnd(" ") & " [^S] " & _
                     currText.Substring(endPos).TrimStart()).TrimStart().Replace(vbCrLf & " ", vbCrLf)
            End If

            txWMMacro.Text = currText
            txWMMacro.SelectionStart = startPos
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picAperture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAperture.Click, _
        lbAperture.Click
        Try
            ' Locked while [^EX] is present; otherwise toggles [^P].
            If txWMMacro.Text.IndexOf("[^EX]") > -1 Then Exit Sub
            Dim startPos As Integer = txWMMacro.SelectionStart

            Dim currText = txWMMacro.Text
            If currText.IndexOf("[^P]") > -1 Then
                currText = currText.Replace("[^P]", " ").Replace("  ", " ")
                While currText.IndexOf("  ") > -1
                    currText = currText.Replace("  ", " ")
                End While
            Else
                Dim endPos As Integer = txWMMacro.SelectionStart + txWMMacro.SelectionLength
                currText = (currText.Substring(0, startPos).TrimEnd(" ") & " [^P] " & _
                     currText.Substring(endPos).TrimStart()).TrimStart().Replace(vbCrLf & " ", vbCrLf)
            End If

            txWMMacro.Text = currText
            txWMMacro.SelectionStart = startPos
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picFocalLength_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFocalLength.Click, _
        lbFocalLength.Click
        Try
            ' Locked while [^EX] is present; otherwise toggles [^G].
            If txWMMacro.Text.IndexOf("[^EX]") > -1 Then Exit Sub
            Dim startPos As Integer = txWMMacro.SelectionStart

            Dim currText = txWMMacro.Text
            If currText.IndexOf("[^G]") > -1 Then
                currText = currText.Replace("[^G]", " ").Replace("  ", " ")
                While currText.IndexOf("  ") > -1
                    currText = currText.Replace("  ", " ")
                End While
            Else
                Dim endPos As Integer = txWMMacro.SelectionStart + txWMMacro.SelectionLength
                currText = (currText.Substring(0, startPos).TrimEnd(" ") & " [^G] " & _
                     currText.Substring(endPos).TrimStart()).TrimStart().Replace(vbCrLf & " ", vbCrLf)
            End If

            txWMMacro.Text = currText
            txWMMacro.SelectionStart = startPos
        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Builds a preview by replacing every occurrence of each tag with fixed sample text, and puts
    ''' the result in lbPreviewText. [^EX] expands into a multi-line block holding all six sample
    ''' details, one per line. [^D] becomes the current date and time, formatted by the current
    ''' culture's default ToString.
    ''' </summary>
    Private Sub CreatePreview()
        Try
            Dim TitlePreview As String = "Sample Title"
            Dim AuthorPreview As String = "Custom BrideLor"
            Dim FileNamePreview As String = "DSC0005.jpg"
            Dim sEXIFPreview As String = "Picture Size: 4752 x 3168" & vbCrLf & "Camera: Canon EOS REBEL T1i" & vbCrLf & "Lens: Canon EF 50mm f/1.8" & vbCrLf & "Shutter Speed: 1/48s" & vbCrLf & "Aperture: f/5.6" & vbCrLf & "Focal Length: 48mm"
            Dim ImageSizePreview As String = "4752 x 3168"
            Dim ImageCameraPreview As String = "Canon EOS REBEL T1i"
            Dim ImageLensPreview As String = "Canon EF 50mm f/1.8"
            Dim ShutterSpeedPreview As String = "1/48s"
            Dim AperturePreview As String = "f/5.6"
            Dim FocalLengthPreview As String = "48mm"
            Dim PicDatePreview As String = Now.ToString
            ' The tags are distinct strings, so the order of the Replace calls does not change the
            ' result.
            Dim PreviewText As String = txWMMacro.Text
            PreviewText = PreviewText.Replace("[^T]", TitlePreview)
            PreviewText = PreviewText.Replace("[^A]", AuthorPreview)
            PreviewText = PreviewText.Replace("[^F]", FileNamePreview)
            PreviewText = PreviewText.Replace("[^D]", PicDatePreview)
            PreviewText = PreviewText.Replace("[^EX]", sEXIFPreview)
            PreviewText = PreviewText.Replace("[^W]", ImageSizePreview)
            PreviewText = PreviewText.Replace("[^C]", ImageCameraPreview)
            PreviewText = PreviewText.Replace("[^L]", ImageLensPreview)
            PreviewText = PreviewText.Replace("[^S]", ShutterSpeedPreview)
            PreviewText = PreviewText.Replace("[^P]", AperturePreview)
            PreviewText = PreviewText.Replace("[^G]", FocalLengthPreview)
            lbPreviewText.Text = PreviewText
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs after every change to the macro text, including the changes made by the tag handlers
    ''' and menu items. The preview is whatever clsWMarkOptions.SamplePreview returns for the text.
    ''' Each tag's picture box shows checked or unchecked by whether that tag occurs anywhere in the
    ''' text.
    ''' </summary>
    Private Sub txWMMacro_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txWMMacro.TextChanged
        Try
            lbPreviewText.Text = clsWMarkOptions.SamplePreview(txWMMacro.Text)
            If txWMMacro.Text.IndexOf("[^T]") > -1 Then picTitle.Image = My.Resources.chkBox18Check Else picTitle.Image = My.Resources.chkBox18UnCheck
            If txWMMacro.Text.IndexOf("[^A]") > -1 Then picAuthor.Image = My.Resources.chkBox18Check Else picAuthor.Image = My.Resources.chkBox18UnCheck
            If txWMMacro.Text.IndexOf("[^F]") > -1 Then picFileName.Image = My.Resources.chkBox18Check Else picFileName.Image = My.Resources.chkBox18UnCheck
            If txWMMacro.Text.IndexOf("[^D]") > -1 Then picPhotoDate.Image = My.Resources.chkBox18Check Else picPhotoDate.Image = My.Resources.chkBox18UnCheck
            ' With [^EX] present, the six detail boxes show the NotSure image and the method
            ' returns early, so the per-detail checks below run only when [^EX] is absent.
            If txWMMacro.Text.IndexOf("[^EX]") > -1 Then
                picEXIF.Image = My.Resources.chkBox18Check
                picSize.Image = My.Resources.chkBox18NotSure
                picCamera.Image = My.Resources.chkBox18NotSure
                picLens.Image = My.Resources.chkBox18NotSure
                picShutterSpeed.Image = My.Resources.chkBox18NotSure
                picAperture.Image = My.Resources.chkBox18NotSure
                picFocalLength.Image = My.Resources.chkBox18NotSure
                Exit Sub
            Else
                picEXIF.Image = My.Resources.chkBox18UnCheck
            End If

            If txWMMacro.Text.IndexOf("[^W]") > -1 Then picSize.Image = My.Resources.chkBox18Check Else picSize.Image = My.Resources.chkBox18UnCheck
            If txWMMacro.Text.IndexOf("[^C]") > -1 Then picCamera.Image = My.Resources.chkBox18Check Else picCamera.Image = My.Resources.chkBox18UnCheck
            If txWMMacro.Text.IndexOf("[^L]") > -1 Then picLens.Image = My.Resources.chkBox18Check Else picLens.Image = My.Resources.chkBox18UnCheck
            If txWMMacro.Text.IndexOf("[^S]") > -1 Then picShutterSpeed.Image = My.Resources.chkBox18Check Else picShutterSpeed.Image = My.Resources.chkBox18UnCheck
            If txWMMacro.Text.IndexOf("[^P]") > -1 Then picAperture.Image = My.Resources.chkBox18Check Else picAperture.Image = My.Resources.chkBox18UnCheck
            If txWMMacro.Text.IndexOf("[^G]") > -1 Then picFocalLength.Image = My.Resources.chkBox18Check Else picFocalLength.Image = My.Resources.chkBox18UnCheck
        Catch ex As Exception

        End Try
    End Sub

#Region "FINALIZE DIALOG ACTIONS AND BUTTONS PICTUREBOXES' MOUSE_EVENTS AND CLICK EVENTS "
    Private Sub picCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Try
            ' The image is reset to the idle Cancel look before DialogResult is set. Setting
            ' DialogResult closes a modally shown form and returns Cancel to its caller.
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnCancel_XRed30
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCancel.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' MouseDown shows the pressed image; MouseEnter and MouseLeave switch between hover
            ' and idle, and Click returns to idle.
            pic.Image = My.Resources.btnCancel_XRed30_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSave.Click
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' Same as the Cancel click, but the modal result returned to the caller is OK.
            pic.Image = My.Resources.btnOK_CheckGreen30
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hover image for Cancel; MouseLeave restores the idle one.
    ''' </summary>
    Private Sub picCancel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnCancel_XRed30_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnCancel_XRed30
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The OK picture box follows the same pressed, hover and idle image cycle as Cancel.
    ''' </summary>
    Private Sub picSave_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSave.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnOK_CheckGreen30_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnOK_CheckGreen30_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnOK_CheckGreen30
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "CONTEXT MENU ON TEXT ENTERING RICHTEXTBOXES HANDLING"
    Private Sub cmnuCText_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmnuCText.Opening
        Try
            ' Item states are recomputed each time the menu opens. Copy needs a selection, Copy
            ' All needs any text, and Paste needs non-empty text on the clipboard.
            cmnuCTextSeparator01.Visible = True
            cmnuCopy.Visible = True
            cmnuCopy.Enabled = txWMMacro.SelectedText.Length > 0
            cmnuCopyAll.Enabled = txWMMacro.Text.Length > 0
            cmnuPaste.Visible = True
            ' The clipboard is read when the menu opens; if reading it throws, the exception is
            ' swallowed and Paste keeps its previous Enabled state.
            Dim iData As IDataObject = Clipboard.GetDataObject()
            If iData.GetDataPresent(DataFormats.Text) Then
                cmnuPaste.Enabled = iData.GetData(DataFormats.Text).ToString().Length > 0
            Else
                cmnuPaste.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCopyrightMark_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopyrightMark.Click
        Try
            Dim newSelStart As Integer = txWMMacro.SelectionStart + (ChrW(169) & " ").Length
            txWMMacro.Text = txWMMacro.Text.Insert(txWMMacro.SelectionStart, ChrW(169) & " ")
            txWMMacro.SelectionStart = newSelStart
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCRightNotice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCRightNotice.Click
        Try
            Dim newSelStart As Integer = txWMMacro.SelectionStart + (ChrW(169) & " " & Now.Year.ToString("0000") & " [^A]").Length
            txWMMacro.Text = txWMMacro.Text.Insert(txWMMacro.SelectionStart, ChrW(169) & " " & Now.Year.ToString("0000") & " [^A]")
            txWMMacro.SelectionStart = newSelStart
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuCopy.Click
        Try
            ' The owning menu's SourceControl identifies the control that opened it; only
            ' txWMMacro is matched, so for any other source the item does nothing.
            ' Clipboard.SetText throws on an empty string, and the Opening checks keep Copy
            ' disabled when there is no selection.
            Dim mnuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cMenu As ContextMenuStrip = CType(mnuItem.Owner, ContextMenuStrip)
            Select Case cMenu.SourceControl.Name
                Case txWMMacro.Name : Clipboard.SetText(txWMMacro.SelectedText)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmnuCopyAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuCopyAll.Click
        Try
            ' Copies the whole macro text; this item is enabled only when that text is non-empty.
            Dim mnuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cMenu As ContextMenuStrip = CType(mnuItem.Owner, ContextMenuStrip)
            Select Case cMenu.SourceControl.Name
                Case txWMMacro.Name : Clipboard.SetText(txWMMacro.Text)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmnuPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuPaste.Click
        Try
            Dim mnuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cMenu As ContextMenuStrip = CType(mnuItem.Owner, ContextMenuStrip)
            ' Clipboard text is inserted at the caret without replacing the selection, and the
            ' caret moves past it; when the clipboard holds no text, nothing changes.
            Select Case cMenu.SourceControl.Name
                Case txWMMacro.Name
                    Dim tText As String = ""
                    Dim iData As IDataObject = Clipboard.GetDataObject()
                    If iData.GetDataPresent(DataFormats.Text) Then
                        tText = iData.GetData(DataFormats.Text).ToString()
                        Dim newSelStart As Integer = txWMMacro.SelectionStart + tText.Length
                        txWMMacro.Text = txWMMacro.Text.Insert(txWMMacro.SelectionStart, tText)
                        txWMMacro.SelectionStart = newSelStart
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
