' Stamps an overlay image onto photos and drives the toolbar buttons of the main form.
' CreateWatermark gets the overlay bitmap, asks GetOverlayOptions for its scaled size and
' position, optionally fades it with a colour matrix, draws it onto a temp copy of the photo and
' saves the result over the original path. picBranding_Click is the wizard path: it warns the
' user, opens the watermark dialog and hands the stamped image to SavePhoto, which reloads or
' clears the preview. The toolbar buttons share one MouseDown, MouseEnter and MouseLeave handler
' each, which pick images and help text by the sender's Name.
Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class photoHelper
    Inherits System.Windows.Forms.Form

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub CreateWatermark(ByVal tItem As ListViewItem)
        Try
            Me.Cursor = Cursors.WaitCursor
            Try
                ' Releases the preview bitmap and shows the wait background first; DoEvents lets
                ' the form repaint before the blocking image work starts. Errors here are ignored
                ' so a preview problem never stops the stamping.
                If Not IsNothing(Me.picPhoto.Image) Then
                    Me.picPhoto.Image.Dispose()
                    Me.picPhoto.Image = Nothing
                End If
                Me.picPhoto.BackgroundImage = My.Resources.WaitBack
                Application.DoEvents()
            Catch ex As Exception
            End Try

            ' The photo is read from a temp copy because a GDI+ bitmap loaded from a stream needs
            ' that stream for its whole life; reading the original directly would keep it open
            ' while SaveJpegPhoto writes to the same path.
            Dim sTempFile As String = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg", 0).Replace("\\", "\")
            File.Copy(tItem.Name, sTempFile)

            Dim bmOverlay As Bitmap = ProcessingInfo.GetOverlayImage()
            ' Passing the overlay's own width and height lets GetOverlayOptions keep its aspect
            ' ratio while scaling it to the photo.
            Dim oOverlayOptions As EXIF_Helper.clsOverlayOptions = GetOverlayOptions(bmOverlay.Width, bmOverlay.Height, sTempFile, ProcessingInfo)

            ' The stream must stay open until newPic is saved, which is why it is closed only
            ' after SaveJpegPhoto.
            Dim oFRead As FileStream = File.Open(sTempFile, FileMode.Open, FileAccess.Read)
            Dim newPic As Bitmap = System.Drawing.Bitmap.FromStream(oFRead, False, False)
            Dim newGraph As Graphics = Graphics.FromImage(newPic)

            ' Below 100 the overlay is first redrawn through a colour matrix into a 32bpp ARGB
            ' bitmap so its alpha can be scaled; at 100 it is drawn as it is.
            If ProcessingInfo.BrandingOpacity < 100 Then
                Dim btOverlay As New Bitmap(bmOverlay.Width, bmOverlay.Height, PixelFormat.Format32bppArgb)

                ' The three points mark the upper-left, upper-right and lower-left corners of a
                ' target exactly the size of the source, so the matrix pass copies without scaling
                ' or skewing.
                Dim ulCorner As New Point(0, 0)
                Dim urCorner As New Point(btOverlay.Width, 0)
                Dim llCorner As New Point(0, btOverlay.Height)

                Dim destPara() As Point = {ulCorner, urCorner, llCorner}
                Dim destRect As Rectangle = New Rectangle(0, 0, bmOverlay.Width, bmOverlay.Height)
                ' For example, BrandingOpacity 40 gives 0.4, so a fully opaque overlay pixel
                ' (alpha 255) comes out with alpha about 102.
                Dim fOpacity As Single = ProcessingInfo.BrandingOpacity / 100
                Dim oGrUnit As GraphicsUnit = GraphicsUnit.Pixel

                Dim cMatrix As Imaging.ColorMatrix
                ' An identity 5x5 matrix except the alpha diagonal entry, so red, green and blue
                ' pass unchanged and only alpha is multiplied by fOpacity.
                Dim cArray(4)() As Single
                cArray(0) = New Single() {1, 0, 0, 0, 0}
                cArray(1) = New Single() {0, 1, 0, 0, 0}
                cArray(2) = New Single() {0, 0, 1, 0, 0}
                cArray(3) = New Single() {0, 0, 0, fOpacity, 0}
                cArray(4) = New Single() {0, 0, 0, 0, 1}
                cMatrix = New Imaging.ColorMatrix(cArray)

                Dim iAttr As New ImageAttributes
                iAttr.SetColorMatrix(cMatrix)

                Dim btGraph As Graphics = Graphics.FromImage(btOverlay)
                btGraph.DrawImage(bmOverlay, destPara, destRect, oGrUnit, iAttr)
                btGraph.Dispose()

                ' The faded copy is stretched into the rectangle computed by GetOverlayOptions, in
                ' photo pixel coordinates.
                newGraph.DrawImage(btOverlay, New Rectangle(oOverlayOptions.OverlayX, oOverlayOptions.OverlayY, oOverlayOptions.OverlayWidth, oOverlayOptions.OverlayHeight))
                btOverlay.Dispose()
            Else
                newGraph.DrawImage(bmOverlay, New Rectangle(oOverlayOptions.OverlayX, oOverlayOptions.OverlayY, oOverlayOptions.OverlayWidth, oOverlayOptions.OverlayHeight))
            End If

            ' Saves over the original file; the fourth argument is 100 here, where SavePhoto
            ' passes the photo's recorded ImageQuality.
            EXIF_Helper.clsEXIFHelper.SaveJpegPhoto(newPic, tItem.Name, True, 100)

            ' Cleanup happens only on success: the graphics and bitmap are released before the
            ' stream they were read from is closed.
            bmOverlay.Dispose()
            newGraph.Dispose()
            oFRead.Close()
            oFRead.Dispose()
            SynchPicSelection(True)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            sbarExMsg.Text = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Returns a new bitmap for the overlay. Only BrandingType 4 loads one, from OverlayImagePath;
    ''' every other type falls through with newPic still Nothing and ends in the 1455 exception.
    ''' </summary>
    Private Function GetOverlayImage() As Bitmap
        Try
            Dim newPic As Bitmap = Nothing
            Select Case ProcessingInfo.BrandingType
                Case 4
                    ' An empty path is rejected before File.Open so the caller gets the 1450
                    ' message rather than a file system error.
                    If ProcessingInfo.OverlayImagePath.Length = 0 Then
                        Throw New ApplicationException("Invalid Overlay Bitmap (1450)")
                    End If

                    Dim oFRead As FileStream = File.Open(ProcessingInfo.OverlayImagePath, FileMode.Open, FileAccess.Read)
                    ' Copying into a new Bitmap detaches the pixels from the stream, so the stream
                    ' can be closed right after and the returned bitmap still works.
                    Using imgLoaded As Image = Image.FromStream(oFRead, False, False)
                        newPic = New Bitmap(imgLoaded)
                    End Using
                    oFRead.Close()
                    oFRead.Dispose()
            End Select

            If IsNothing(newPic) Then
                Throw New ApplicationException("Invalid Overlay Bitmap (1455)")
            End If

            Return newPic

        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Computes where and how large the overlay is drawn on the image at tImgPath: the width comes
    ''' from BrandSize, the height follows the overlay's aspect ratio, and the corner comes from
    ''' BrandingLocation. Exceptions are rethrown to the caller.
    ''' </summary>
    Friend Function GetOverlayOptions(ByVal iOverlayWidth As Integer, ByVal iOverlayHeight As Integer, ByVal tImgPath As String, ByVal tProcOptions As clsProcessingInfo) As EXIF_Helper.clsOverlayOptions
        Dim oFRead As FileStream = Nothing
        Dim newPic As Bitmap = Nothing
        Try
            Dim oRetOptions As New EXIF_Helper.clsOverlayOptions
            Dim ImageWidth As Integer = 0
            Dim ImageHeight As Integer = 0
            Dim OverlayWidth As Integer = 0

            ' The dimensions are read from a throwaway copy that is deleted right after; if
            ' reading fails the inner catch leaves ImageWidth and ImageHeight at 0 and the maths
            ' below runs on a 0x0 image.
            Dim sTempFile As String = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg", 0).Replace("\\", "\")
            File.Copy(tImgPath, sTempFile)

            Dim oHelper As New EXIF_Helper.photoHelper
            Try
                oFRead = File.Open(sTempFile, FileMode.Open, FileAccess.Read)
                newPic = System.Drawing.Bitmap.FromStream(oFRead, False, False)

                ImageWidth = newPic.Width
                ImageHeight = newPic.Height

                oFRead.Close()
                oFRead.Dispose()
                newPic.Dispose()
                Try
                    File.Delete(sTempFile)
                Catch ex As Exception
                End Try
            Catch ex As Exception
                If Not IsNothing(newPic) Then newPic.Dispose()
                If Not IsNothing(oFRead) Then oFRead.Dispose()
            End Try

            ' BrandSize 1001 uses the full image width; 1002, 1003 and 1004 take the shorter image
            ' side whole, halved or quartered. Example: a 4000x3000 photo with 1003 gives 3000 / 2
            ' = 1500. Any other value leaves OverlayWidth 0, so both overlay dimensions come out
            ' 0.
            Select Case tProcOptions.BrandSize
                Case 1001
                    OverlayWidth = ImageWidth
                Case 1002
                    If ImageWidth > ImageHeight Then
                        OverlayWidth = ImageHeight
                    Else
                        OverlayWidth = ImageWidth
                    End If
                Case 1003
                    If ImageWidth > ImageHeight Then
                        OverlayWidth = CInt(ImageHeight / 2)
                    Else
                        OverlayWidth = CInt(ImageWidth / 2)
                    End If
                Case 1004
                    If ImageWidth > ImageHeight Then
                        OverlayWidth = CInt(ImageHeight / 4)
                    Else
                        OverlayWidth = CInt(ImageWidth / 4)
                    End If
            End Select

            ' If the height implied by the chosen width would pass the image height, the overlay
            ' is instead fitted to the full image height. Example: overlay 400x800 on 4000x3000
            ' with 1001 gives 4000 / 400 * 800 = 8000 > 3000, so the result is 3000 / 800 * 400 =
            ' 1500 wide by 3000 high. A zero iOverlayWidth or iOverlayHeight makes the division
            ' infinite or NaN and CInt throws.
            If CInt(OverlayWidth / iOverlayWidth * iOverlayHeight) > ImageHeight Then
                oRetOptions.OverlayWidth = CInt(ImageHeight / iOverlayHeight * iOverlayWidth)
                oRetOptions.OverlayHeight = ImageHeight
            Else
                oRetOptions.OverlayWidth = OverlayWidth
                oRetOptions.OverlayHeight = CInt(OverlayWidth / iOverlayWidth * iOverlayHeight)
            End If

            ' 2001 to 2003 are top left, top centre and top right, 2004 to 2006 the middle row,
            ' 2007 and 2008 bottom left and bottom centre; any other value places it bottom right.
            Select Case tProcOptions.BrandingLocation
                Case 2001
                    oRetOptions.OverlayX = 0
                    oRetOptions.OverlayY = 0
                Case 2002
                    ' Centring subtracts half the overlay from half the image: 4000 wide with a
                    ' 1500 overlay gives 2000 - 750 = 1250. CInt rounds halves to the even number,
                    ' so odd sizes can shift by one pixel.
                    oRetOptions.OverlayX = CInt(ImageWidth / 2 - oRetOptions.OverlayWidth / 2)
                    oRetOptions.OverlayY = 0
                Case 2003
                    oRetOptions.OverlayX = ImageWidth - oRetOptions.OverlayWidth
                    oRetOptions.OverlayY = 0
                Case 2004
                    oRetOptions.OverlayX = 0
                    oRetOptions.OverlayY = CInt(ImageHeight / 2 - oRetOptions.OverlayHeight / 2)
                Case 2005
                    oRetOptions.OverlayX = CInt(ImageWidth / 2 - oRetOptions.OverlayWidth / 2)
                    oRetOptions.OverlayY = CInt(ImageHeight / 2 - oRetOptions.OverlayHeight / 2)
                Case 2006
                    oRetOptions.OverlayX = ImageWidth - oRetOptions.OverlayWidth
                    oRetOptions.OverlayY = CInt(ImageHeight / 2 - oRetOptions.OverlayHeight / 2)
                Case 2007
                    oRetOptions.OverlayX = 0
                    oRetOptions.OverlayY = ImageHeight - oRetOptions.OverlayHeight
                Case 2008
                    oRetOptions.OverlayX = CInt(ImageWidth / 2 - oRetOptions.OverlayWidth / 2)
                    oRetOptions.OverlayY = ImageHeight - oRetOptions.OverlayHeight
                Case Else
                    oRetOptions.OverlayX = ImageWidth - oRetOptions.OverlayWidth
                    oRetOptions.OverlayY = ImageHeight - oRetOptions.OverlayHeight
            End Select

            oRetOptions.OverlayOpacity = tProcOptions.BrandingOpacity

            Return oRetOptions
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Copies the backup over the original only when the backup exists; any error is swallowed.
    ''' </summary>
    Private Sub RestoreOriginal(ByVal sBackPath As String, ByVal sOriginalPath As String)
        Try
            If File.Exists(sBackPath) Then
                ' File.Copy without the overwrite flag throws if the target exists, so the
                ' original is deleted first.
                If File.Exists(sOriginalPath) Then File.Delete(sOriginalPath)
                File.Copy(sBackPath, sOriginalPath)
            End If
        Catch ex As Exception
            'No Need to capture the error
        End Try
    End Sub
    ''' <summary>
    ''' Shows the pressed image for the clicked toolbar button. Buttons are told apart by Name, so
    ''' each new button needs both a Handles entry and a Case here.
    ''' </summary>
    Private Sub ToolButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
    picSynchEXIF.MouseDown, _
    picRotateSynch270.MouseDown, _
    picRotateSynch90.MouseDown, _
    picRemEXIF.MouseDown, _
    picExifInfo.MouseDown, _
    picFullScreen.MouseDown, _
    picDateTaken.MouseDown, _
    picTitle.MouseDown, _
    picAuthor.MouseDown, _
    picBranding.MouseDown
        Try
            Dim tButton As PictureBox = CType(sender, Global.System.Windows.Forms.PictureBox)
            Select Case tButton.Name
                Case Me.picRotateSynch270.Name
                    tButton.Image = My.Resources.bntRotateLeft30MClick
                Case Me.picRotateSynch90.Name
                    tButton.Image = My.Resources.bntRotateRight30MRight
                Case Me.picSynchEXIF.Name
                    tButton.Image = My.Resources.btnSynchEXIF30_MClick
                Case Me.picDateTaken.Name
                    tButton.Image = My.Resources.bntPicDate30MClick
                Case Me.picTitle.Name
                    tButton.Image = My.Resources.btnTitle30_MClick
                Case Me.picAuthor.Name
                    tButton.Image = My.Resources.btnAuthor30_MClick
                Case Me.picBranding.Name
                    tButton.Image = My.Resources.bntWatermark30MClick
                Case Me.picFullScreen.Name
                    tButton.Image = My.Resources.bntFullScreen30MClick
                Case Me.picExifInfo.Name
                    tButton.Image = My.Resources.btnExif30MClick
                Case Me.picRemEXIF.Name
                    tButton.Image = My.Resources.btnClearEXIF30_MClick
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows the hover image and writes the button's help text into lbToolHelp. Each Case must
    ''' match one in MouseDown and MouseLeave so the three states stay consistent.
    ''' </summary>
    Private Sub ToolButton_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles _
    picRotateSynch270.MouseEnter, _
    picSynchEXIF.MouseEnter, _
    picRotateSynch90.MouseEnter, _
    picRemEXIF.MouseEnter, _
    picExifInfo.MouseEnter, _
    picFullScreen.MouseEnter, _
    picDateTaken.MouseEnter, _
    picTitle.MouseEnter, _
    picAuthor.MouseEnter, _
    picBranding.MouseEnter
        Try
            Dim tButton As PictureBox = CType(sender, Global.System.Windows.Forms.PictureBox)
            Select Case tButton.Name
                Case Me.picRotateSynch270.Name
                    tButton.Image = My.Resources.bntRotateLeft30MOver
                    Me.lbToolHelp.Text = "Rotate 90 Degrees Counter Clockwise and Synchronize EXIF" & ControlChars.NewLine & _
                                        "This operation will rotate you picture and adjust the EXIF record by setting the camera position to 'TOP-LEFT' and the picture EXIF dimensions to reflect the new picture orientation."
                Case Me.picRotateSynch90.Name
                    tButton.Image = My.Resources.bntRotateRight30MOver
                    Me.lbToolHelp.Text = "Rotate 90 Degrees Clockwise and Synchronize EXIF" & ControlChars.NewLine & _
                                        "This operation will rotate you picture and adjust the EXIF record by setting the camera position to 'TOP-LEFT' and the picture EXIF dimensions to reflect the new picture orientation."
                Case Me.picSynchEXIF.Name
                    tButton.Image = My.Resources.btnSynchEXIF30_MOver
                    Me.lbToolHelp.Text = "Synchronize EXIF Data" & ControlChars.NewLine & _
                                        "This operation will set the EXIF record camera position to 'TOP-LEFT' and adjust the picture EXIF dimensions to reflect the picture physical dimensions."
                Case Me.picDateTaken.Name
                    tButton.Image = My.Resources.bntPicDate30MOver
                    Me.lbToolHelp.Text = "Set Picture Taken Date" & ControlChars.NewLine & _
                                        "Start a 'Date Taken Wizard' and modify the picture taken date by either entering a new date or by adding/subtracting a time interval (use the second method if you have multiple photos with the same 'time-shift') "
                Case Me.picTitle.Name
                    tButton.Image = My.Resources.btnTitle30_MOver
                    Me.lbToolHelp.Text = "Set Picture Title " & ControlChars.NewLine & _
                                        "Start a 'Title Wizard' and modify the picture title. "
                Case Me.picAuthor.Name
                    tButton.Image = My.Resources.btnAuthor30_MOver
                    Me.lbToolHelp.Text = "Set Picture Author" & ControlChars.NewLine & _
                                        "Start a 'Picture Author Wizard' and add/modify the picture author."
                Case Me.picBranding.Name
                    tButton.Image = My.Resources.bntWatermark30MOver
                    Me.lbToolHelp.Text = "Watermark - Signature" & ControlChars.NewLine & _
                                        "Start a 'Watermark Wizard' to create a watermark on your pictures using either a graphic file from your computer or a user defined text. If you chose custom text option, you will be able use EXIF data macros to include some of the photo metadata in your watermark text. Use context menu (right-button click) to use copyright character."
                Case Me.picFullScreen.Name
                    tButton.Image = My.Resources.bntFullScreen30MOver
                    Me.lbToolHelp.Text = "Full Screen" & ControlChars.NewLine & _
                                        "Show the current picture in a 'Full Screen' mode."
                Case Me.picExifInfo.Name
                    tButton.Image = My.Resources.btnExif30MOver
                    Me.lbToolHelp.Text = "Show EXIF" & ControlChars.NewLine & _
                                        "View / Edit EXIF (metadata) record of the current photo. Our EXIF editor supports view for all EXIF fields and allows to edit most of them. There are new ones being added over time and if you find one that you cannot edit, please let us know and we'll try to include them in our future releases. "
                Case Me.picRemEXIF.Name
                    tButton.Image = My.Resources.btnClearEXIF30_MOver
                    Me.lbToolHelp.Text = "Remove EXIF Data" & ControlChars.NewLine & _
                                        "Remove all EXIF (metadata) for the current photo. If you plan to share photos, it is a good idea to remove all metadata from shared pictures. Photo Helper can remove all EXIF information but once the information is removed there is now way to recover it. We strongly recomend that this operation is performed on a copy of the original photo."
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Restores the normal image for the button the pointer left and resets the help label to its
    ''' default prompt.
    ''' </summary>
    Private Sub ToolButton_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles _
    picRotateSynch270.MouseLeave, _
    picSynchEXIF.MouseLeave, _
    picRotateSynch90.MouseLeave, _
    picRemEXIF.MouseLeave, _
    picExifInfo.MouseLeave, _
    picFullScreen.MouseLeave, _
    picDateTaken.MouseLeave, _
    picTitle.MouseLeave, _
    picAuthor.MouseLeave, _
    picBranding.MouseLeave
        Try
            Dim tButton As PictureBox = CType(sender, Global.System.Windows.Forms.PictureBox)
            Select Case tButton.Name
                Case Me.picRotateSynch270.Name
                    tButton.Image = My.Resources.bntRotateLeft30
                Case Me.picRotateSynch90.Name
                    tButton.Image() = My.Resources.bntRotateRight30
                Case Me.picSynchEXIF.Name
                    tButton.Image = My.Resources.btnSynchEXIF30
                Case Me.picDateTaken.Name
                    tButton.Image = My.Resources.bntPicDate30
                Case Me.picTitle.Name
                    tButton.Image = My.Resources.btnTitle30
                Case Me.picAuthor.Name
                    tButton.Image = My.Resources.btnAuthor30
                Case Me.picBranding.Name
                    tButton.Image = My.Resources.bntWatermark30
                Case Me.picFullScreen.Name
                    tButton.Image = My.Resources.bntFullScreen30
                Case Me.picExifInfo.Name
                    tButton.Image = My.Resources.btnExif30
                Case Me.picRemEXIF.Name
                    tButton.Image = My.Resources.btnClearEXIF30
            End Select
            Me.lbToolHelp.Text = "Please 'Roll-Over' any button to see more help"
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only raises the scanner's cancel flag; when no scanner object exists the click does nothing.
    ''' </summary>
    Private Sub picCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Try
            If Not IsNothing(FileScanner) Then FileScanner.CancelScan = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' After the modal full-screen view closes, the button gets its hover image instead of the
    ''' pressed image set by MouseDown.
    ''' </summary>
    Private Sub picFullScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFullScreen.Click
        Try
            FullScreen()
            Dim tButton As PictureBox = CType(sender, Global.System.Windows.Forms.PictureBox)
            tButton.Image = My.Resources.bntFullScreen30MOver
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the selected photo in a modal full-screen form on the screen that holds this form,
    ''' then disposes it.
    ''' </summary>
    Private Sub FullScreen()
        Try
            ' Nothing is shown unless exactly one file is selected.
            If Me.lstFiles.SelectedItems.Count = 1 Then
                Dim tScreen As System.Windows.Forms.Screen = Screen.FromControl(Me)
                Dim tfFullScreen As New fFullScreen
                ' WorkingArea excludes the taskbar, so the form starts at the top-left of the
                ' usable area of that screen.
                tfFullScreen.Location = tScreen.WorkingArea.Location
                tfFullScreen.LoadPic(Me.lstFiles.SelectedItems.Item(0).Name)
                tfFullScreen.ShowDialog()
                tfFullScreen.Dispose()
            End If
            ' The embedded browser is pointed at its page again each time this runs, whether or
            ' not a photo was shown.
            Me.webCylaZaAds.Url = New Uri("http://ads.vendor.example/phHelpAD.aspx", UriKind.Absolute)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs the watermark wizard for the single selected photo: warning dialog, watermark dialog,
    ''' then stamping and saving. Any error, including a cancel, resets the cursor and opacity and
    ''' appears in a message box.
    ''' </summary>
    Private Sub picBranding_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picBranding.Click
        Try
            Me.picBranding.Image = My.Resources.bntWatermark30MOver
            Dim tItem As ListViewItem
            Dim sImgPath As String
            If Me.lstFiles.SelectedItems.Count <> 1 Then Return

            tItem = Me.lstFiles.SelectedItems.Item(0)
            sImgPath = tItem.Name
            ' ReadOnlyValidate is checked before any dialog opens; a failed check leaves the form
            ' untouched.
            If Not ReadOnlyValidate(tItem) Then Exit Sub

            Me.Opacity = 0.8
            Me.picBranding.Image = My.Resources.bntWatermark30

            Dim tfMsg As New fCustomMsg
            Call AdjustFonts(tfMsg)
            tfMsg.lbDragBar.Text = "WATERMARK WIZARD - WARNING"
            tfMsg.lbMsg01.Text = "Watermark Warning" & ControlChars.NewLine & ControlChars.NewLine & _
                                "While creating a watermark for your pictures is a great way to protect and/or enhance them, " & _
                                "the process will however permanently modify your pictures. In some rare cases pictures can get damaged. " & _
                                "We strongly recomend that before you create watermarks you make a backup copy of your pictures."
            tfMsg.lbMsg02.Visible = False
            tfMsg.picNoMoreWarnings.Visible = False
            ' Cancelling the warning is reported as an exception so it takes the shared catch
            ' path, which restores the cursor and opacity.
            If tfMsg.ShowDialog <> Windows.Forms.DialogResult.OK Then
                tfMsg.Dispose()
                Throw New ApplicationException("Operation Canceled by User")
            End If

            If sImgPath.Length = 0 Then Exit Sub

            Dim tImgPicture As PictureBox = CType(sender, Global.System.Windows.Forms.PictureBox)
            tImgPicture.Image = My.Resources.bntWatermark30

            Dim tfWmark As New fSingleWatermark
            Call AdjustFonts(tfWmark)
            tfWmark.WatermarkOptions = CType(Me.oConfigOptions.WatermarkOptions.Clone, helperClasses.clsWMarkOptions)

            ' The photo's extended info is cached in picPhoto.Tag and built only when the Tag is
            ' Nothing; the wizard reuses it for macro text and the full path.
            If IsNothing(Me.picPhoto.Tag) Then
                Me.picPhoto.Tag = New EXIF_Helper.clsExtendedInfo(sImgPath, True, cJQualityTable)
            End If
            Dim tfullInfo As EXIF_Helper.clsExtendedInfo = CType(Me.picPhoto.Tag, EXIF_Helper.clsExtendedInfo)

            ' The options are a clone, so edits in the dialog reach the saved configuration only
            ' when the user confirms with OK.
            tfWmark.WatermarkOptions.CustomText = Me.oConfigOptions.WatermarkOptions.MacroTranslation(tfullInfo)
            tfWmark.oSourceExInfo = tfullInfo

            ' Landscape layout is used only when the width exceeds 110 percent of the height:
            ' 1200x1000 uses it, 1100x1000 does not, because 1100 is not greater than 1100. The
            ' landscape branch swaps the preview panel to 300x200.
            If Me.picPhoto.Image.Width > CInt(Me.picPhoto.Image.Height * 1.1) Then
                tfWmark.panPhoto.Left = 482 - 30
                tfWmark.panPhoto.Top = 83 + 32
                tfWmark.panPhoto.Width = 200 + 100
                tfWmark.panPhoto.Height = 300 - 100

                tfWmark.picSave.Left = 715 - 36
                tfWmark.picSave.Top = 313 + 36

                tfWmark.picPhoto.Width = 200 + 88
                tfWmark.picPhoto.Height = 300 - 112
            Else
                tfWmark.panPhoto.Left = 482
                tfWmark.panPhoto.Top = 83
                tfWmark.panPhoto.Width = 200
                tfWmark.panPhoto.Height = 300

                tfWmark.picPhoto.Width = 200 - 12
                tfWmark.picPhoto.Height = 300 - 12

                tfWmark.picSave.Left = 715
                tfWmark.picSave.Top = 313
            End If

            Me.Opacity = 0.25
            ' The dialog gets its own clone of the preview, so work done there does not touch the
            ' main form's image.
            tfWmark.picPhoto.Image = CType(Me.picPhoto.Image.Clone, Image)
            If tfWmark.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                Me.oConfigOptions.WatermarkOptions = tfWmark.WatermarkOptions
                ' The watermark is stamped from the file on disk at FullPath, not from the preview
                ' bitmap, so the saved result keeps the photo's full resolution.
                Dim tTmpImage As Image = photoBranding.clsWMarkHelper.StampWatermark(tfullInfo.FullPath, tfWmark.WatermarkOptions)
                SavePhoto(tTmpImage, tfullInfo.FullPath, tfullInfo)
            End If
            Me.Cursor = Cursors.Default
            Me.Opacity = 1
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Me.picBranding.Image = My.Resources.bntWatermark30MOver
            MsgBox(ex.Message, MsgBoxStyle.Critical, "CREATE WATERMARK - ERROR")
            Me.Opacity = 1
        End Try
    End Sub
    ''' <summary>
    ''' Saves tImage to sNPath as JPEG at the quality recorded in oExtInfo, then reloads the
    ''' preview. Extensions are lowercased, so ".JPG" matches; any other type is not saved. Errors
    ''' are swallowed.
    ''' </summary>
    Private Sub SavePhoto(ByVal tImage As System.Drawing.Image, ByVal sNPath As String, ByVal oExtInfo As EXIF_Helper.clsExtendedInfo)
        Try
            Dim tExt As String = Path.GetExtension(sNPath).ToLower
            If tExt = ".jpg" Or tExt = ".jpeg" Then
                Dim iQuality As Integer = oExtInfo.ImageQuality

                ' A clone is handed to SaveJpegPhoto so the caller's image stays its own; the
                ' bitmap returned by LoadPic is released right away.
                If EXIF_Helper.clsEXIFHelper.SaveJpegPhoto(CType(tImage.Clone, Bitmap), sNPath, True, iQuality) Then
                    Dim bmShown As Bitmap = Me.LoadPic(sNPath)
                    If Not IsNothing(bmShown) Then bmShown.Dispose()
                Else
                    ' When saving reports failure the preview and its cached info are cleared.
                    Call ClearPhoto()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets the preview: the Tag gets a fresh empty info object instead of Nothing, and the
    ''' current image is released before being cleared so its GDI+ resources are freed.
    ''' </summary>
    Friend Sub ClearPhoto()
        Try
            Me.picPhoto.Tag = New EXIF_Helper.clsExtendedInfo
            If Not IsNothing(Me.picPhoto.Image) Then
                Me.picPhoto.Image.Dispose()
                Me.picPhoto.Image = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
