' Stamps a watermark onto a photo and returns the stamped image. StampWatermark loads a working
' copy of the photo and builds the overlay, either from an image file through GetImgOverlay or
' from a caption through CreateTextImage. It then asks BrandingRectangle where and how large to
' draw the overlay, and draws it either directly or faded by the Opacity option. The returned
' bitmap was loaded by file name and still holds its working file, so the caller must dispose it
' to release that file.
Imports System.Drawing
Imports System.IO

Public Class clsWMarkHelper
    Public Shared Function StampWatermark(ByVal sSourcePath As String, ByVal oWMarkOptions As helperClasses.clsWMarkOptions) As System.Drawing.Image
        Try
            Dim oBitmap, Watermark As Bitmap
            Dim OverlayGraphic As Bitmap
            Dim fs As FileStream
            Dim grphCanvas As Graphics
            Dim iPropertyCount As Integer
            Dim rectOrigPhotoDimension As Rectangle
            Dim sWorkingPath As String

            Dim tExif As EXIF_Helper.clsExtendedInfo
            ' A file whose name starts with "~phPROC" is used as it is; any other source is first
            ' copied to a "~PHM" .jpg in the temp folder, so the bitmap below holds the copy and
            ' not the caller's file.
            If Not System.IO.Path.GetFileName(sSourcePath).StartsWith("~phPROC") Then
                ' not the working photo file - make one here
                sWorkingPath = _
                    helperClasses.commLib.NextFileName(System.IO.Path.GetTempPath(), "~PHM", ".jpg", 0).Replace("\\", "\")
                System.IO.File.Copy(sSourcePath, sWorkingPath)

            Else
                sWorkingPath = sSourcePath
            End If
            ' oBitmap is read from the file by its name and holds the file itself; this stream is
            ' closed after the drawing.
            fs = File.Open(sWorkingPath, FileMode.Open, FileAccess.Read)

            ' libgdiplus (Mono) reads the Exif PropertyItems only when the image is loaded from a file.
            oBitmap = System.Drawing.Bitmap.FromFile(fs.Name)
            ' The info only reads oBitmap. The original path is passed, not the working copy.
            tExif = New EXIF_Helper.clsExtendedInfo(oBitmap, sSourcePath)
            
            iPropertyCount = oBitmap.PropertyIdList.Count
            ' The canvas draws into the loaded photo itself, so the bitmap returned below is the
            ' stamped photo.
            grphCanvas = Graphics.FromImage(oBitmap)
            ' The image overlay is used only when the option is on and the path is non-empty and
            ' exists; every other case falls back to the text caption.
            If oWMarkOptions.UseGraphicsFile AndAlso oWMarkOptions.GraphicsFilePath.Length > 0 AndAlso System.IO.File.Exists(oWMarkOptions.GraphicsFilePath) Then
                OverlayGraphic = GetImgOverlay(oWMarkOptions)
            Else
                OverlayGraphic = photoBranding.clsWMarkHelper.CreateTextImage(oWMarkOptions, tExif)
            End If

            ' Both rectangles start at the origin; only their sizes matter to the placement.
            rectOrigPhotoDimension = photoBranding.clsWMarkHelper.BrandingRectangle(New Rectangle(0, 0, oBitmap.Width, oBitmap.Height), New Rectangle(0, 0, OverlayGraphic.Width, OverlayGraphic.Height), oWMarkOptions)

            ' An opacity of 1 or more skips the fade and draws the overlay as it is.
            If oWMarkOptions.Opacity < 1 Then
                Watermark = New Bitmap(OverlayGraphic.Width, OverlayGraphic.Height, Imaging.PixelFormat.Format32bppArgb)

                Dim ptUpperLeft As New Point(0, 0)
                Dim ptUpperRight As New Point(Watermark.Width, 0)
                Dim ptLowerLeft As New Point(0, Watermark.Height)

                ' Three points give the upper-left, upper-right and lower-left corners of the
                ' target. They match the overlay's own size, so the fade copies it pixel for pixel
                ' without scaling.
                Dim corners As Point() = {ptUpperLeft, ptUpperRight, ptLowerLeft}
                Dim rectSource As New Rectangle(0, 0, OverlayGraphic.Width, OverlayGraphic.Height)
                ' An identity matrix except for the alpha entry, which scales each pixel's alpha
                ' by Opacity; at 0.5 an opaque pixel (alpha 255) becomes about 128 while its
                ' colour is kept.
                Dim clrMatrix As System.Drawing.Imaging.ColorMatrix = _
                    New System.Drawing.Imaging.ColorMatrix(New Single()() _
                                    {New Single() {1.0F, 0.0F, 0.0F, 0.0F, 0.0F}, _
                                     New Single() {0.0F, 1.0F, 0.0F, 0.0F, 0.0F}, _
                                     New Single() {0.0F, 0.0F, 1.0F, 0.0F, 0.0F}, _
                                     New Single() {0.0F, 0.0F, 0.0F, oWMarkOptions.Opacity, 0.0F}, _
                                     New Single() {0.0F, 0.0F, 0.0F, 0.0F, 1.0F}})
                Dim imgAttr As New System.Drawing.Imaging.ImageAttributes()
                imgAttr.SetColorMatrix(clrMatrix)
                Dim grphTemp As Graphics = Graphics.FromImage(Watermark)
                grphTemp.DrawImage(OverlayGraphic, corners, rectSource, GraphicsUnit.Pixel, imgAttr)
                grphTemp.Dispose()
                ' Drawing into the rectangle scales the faded overlay to the size
                ' BrandingRectangle chose.
                grphCanvas.DrawImage(Watermark, rectOrigPhotoDimension)
                Watermark.Dispose()
            Else
                grphCanvas.DrawImage(OverlayGraphic, rectOrigPhotoDimension)

            End If
            ' The stream is closed only after all drawing is done.
            OverlayGraphic.Dispose()
            grphCanvas.Dispose()
            fs.Close()
            fs.Dispose()
            Return oBitmap
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Sizes the overlay within the image, keeping the overlay's aspect ratio, and places it by
    ''' WatermarkLocation. Values assigned from "/" are Doubles that VB rounds to the nearest
    ''' integer, with ties going to the even value.
    ''' </summary>
    Public Shared Function BrandingRectangle(ByVal rectImage As System.Drawing.Rectangle, ByVal rectOverlay As System.Drawing.Rectangle, ByVal tOptions As helperClasses.clsWMarkOptions) As System.Drawing.Rectangle
        Try
            Dim rectCurImage As New Rectangle(0, 0, rectImage.Width, rectImage.Height)
            Dim rectMaxSize As New Rectangle(0, 0, rectImage.Width, rectImage.Height)


            ' WatermarkSize sets the largest width. A value of 2 gives half the shorter side and 3
            ' gives a quarter of it. Any other value gives half the width for a landscape or
            ' square image, or the full width for a portrait image.
            Select Case tOptions.WatermarkSize
                Case 2
                    If rectImage.Width >= rectImage.Height Then
                        rectMaxSize.Width = rectImage.Height \ 2
                    Else
                        rectMaxSize.Width = rectImage.Width \ 2
                    End If
                Case 3
                    If rectImage.Width >= rectImage.Height Then
                        rectMaxSize.Width = rectImage.Height \ 4
                    Else
                        rectMaxSize.Width = rectImage.Width \ 4
                    End If
                ' The empty Case 1 leaves the largest width at the full image width.
                Case 1
                Case Else
                    If rectImage.Width >= rectImage.Height Then
                        rectMaxSize.Width = rectImage.Width \ 2
                    Else
                        rectMaxSize.Width = rectImage.Width
                    End If
            End Select
            
            
            ' When the overlay scaled to the largest width would be taller than the image, it is
            ' fitted to the image height instead. For a 4000x3000 image at size 2, the largest
            ' width is 1500; a 1000x200 overlay scales to 300 high and gives 1500x300.
            If CInt(rectMaxSize.Width / rectOverlay.Width * rectOverlay.Height) > rectImage.Height Then
                rectCurImage.Width = rectImage.Height / rectOverlay.Height * rectOverlay.Width
                rectCurImage.Height = rectImage.Height
            Else
                rectCurImage.Width = rectMaxSize.Width
                rectCurImage.Height = rectMaxSize.Width / rectOverlay.Width * rectOverlay.Height
            End If

            ' Locations 1 to 8 run through the top, middle and bottom rows, left to right; 0 and
            ' any other value fall to bottom right. With the example above, bottom right gives X
            ' 2500 and Y 2700, and upper center gives X 1250 and Y 0.
            Select Case tOptions.WatermarkLocation
                Case 1 'upper left
                    rectCurImage.X = 0
                    rectCurImage.Y = 0
                Case 2 'upper center
                    rectCurImage.X = rectImage.Width / 2 - rectCurImage.Width / 2
                    rectCurImage.Y = 0
                Case 3 'upper right
                    rectCurImage.X = rectImage.Width - rectCurImage.Width
                    rectCurImage.Y = 0
                Case 4 'middle left
                    rectCurImage.X = 0
                    rectCurImage.Y = rectImage.Height / 2 - rectCurImage.Height / 2
                Case 5 'middle center
                    rectCurImage.X = (rectImage.Width - rectCurImage.Width) / 2
                    rectCurImage.Y = (rectImage.Height - rectCurImage.Height) / 2
                Case 6 'middle right
                    rectCurImage.X = rectImage.Width - rectCurImage.Width
                    rectCurImage.Y = rectImage.Height / 2 - rectCurImage.Height / 2
                Case 7 'bottom left
                    rectCurImage.X = 0
                    rectCurImage.Y = rectImage.Height - rectCurImage.Height
                Case 8 'bottom center
                    rectCurImage.X = (rectImage.Width - rectCurImage.Width) / 2
                    rectCurImage.Y = rectImage.Height - rectCurImage.Height
                Case Else 'bottom right
                    rectCurImage.X = rectImage.Width - rectCurImage.Width
                    rectCurImage.Y = rectImage.Height - rectCurImage.Height
            End Select
            ' An exception in the steps above is swallowed by the empty Catch, and the function
            ' then returns the default rectangle, with zero position and size.
            Return rectCurImage

        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' Renders the caption onto a transparent bitmap sized to the text plus a 30-pixel margin on
    ''' each side, with an optional soft glow behind it.
    ''' </summary>
    Public Shared Function CreateTextImage(ByVal tOptions As helperClasses.clsWMarkOptions, ByVal oExifInfo As EXIF_Helper.clsExtendedInfo) As Bitmap
        Try
            Dim oBitmap As Bitmap
            ' This first bitmap exists only to give a Graphics for measuring the text; it is
            ' replaced once the size is known.
            oBitmap = New Bitmap(2000, 300, Imaging.PixelFormat.Format32bppArgb)
            Dim oCanvas As Graphics = Graphics.FromImage(oBitmap)
            Dim oSizedString As SizeF
            ' The caption comes from the options' macro translation applied to the photo's Exif
            ' info.
            Dim sCaption As String = tOptions.MacroTranslation(oExifInfo)
            ' An empty caption becomes two spaces so there is still text to measure and draw.
            If sCaption.Length = 0 Then sCaption = "  "
            ' A fixed 250-point size keeps the text large; BrandingRectangle later scales the
            ' whole bitmap to fit the photo.
            Dim oFont As New Font(tOptions.fntFont.Name, 250, tOptions.fntFont.Style)
            Dim fontColor, GlowColor As System.Drawing.Color
            fontColor = tOptions.FontColor
            GlowColor = tOptions.GlowColor
            oSizedString = oCanvas.MeasureString(sCaption, oFont)
            oBitmap.Dispose()
            ' The extra 60 pixels leave room for the glow offsets, which reach up to 55 pixels
            ' from the corner.
            oBitmap = New Bitmap(CInt(oSizedString.Width + 60), CInt(oSizedString.Height + 60))
            oCanvas = Graphics.FromImage(oBitmap)

            Dim grphFormat As New StringFormat
            ' The text alignment follows the watermark's column. Location 0 goes with the right
            ' column here, as it falls to bottom right in BrandingRectangle.
            Select Case tOptions.WatermarkLocation
                Case 1, 4, 7 'left alignment/center
                    grphFormat.Alignment = StringAlignment.Near 'left
                    grphFormat.LineAlignment = StringAlignment.Center
                    Dim aRect As New System.Drawing.RectangleF(0, 0, oSizedString.Width, oSizedString.Height)

                    If tOptions.UseGlow Then
                        ' Each glow copy is nearly transparent (alpha 4). Overlapping copies build
                        ' up, so where all 100 copies of the left case overlap, the glow reaches
                        ' roughly 79% opacity.
                        Dim semiTransGlow As New System.Drawing.SolidBrush(Color.FromArgb(4, GlowColor))
                        ' A 10 by 10 grid of offsets from 10 to 55 gives 100 glow copies around
                        ' the text position at 30,30.
                        For x As Integer = 10 To 55 Step 5
                            For y As Integer = 10 To 55 Step 5
                                aRect.X = x
                                aRect.Y = y
                                oCanvas.DrawString(sCaption, oFont, semiTransGlow, aRect, grphFormat)
                            Next
                        Next
                    End If
                    Dim sb As New System.Drawing.SolidBrush(fontColor)
                    ' The solid text is drawn last at 30,30, on top of the glow and inside the
                    ' margin.
                    aRect = New System.Drawing.RectangleF(30, 30, oSizedString.Width, oSizedString.Height)
                    oCanvas.DrawString(sCaption, oFont, sb, aRect, grphFormat)
                Case 0, 3, 6 'right alignment/center
                    grphFormat.Alignment = StringAlignment.Far
                    grphFormat.LineAlignment = StringAlignment.Far
                    Dim aRect As New System.Drawing.RectangleF(0, 0, oSizedString.Width, oSizedString.Height)

                    If tOptions.UseGlow Then
                        Dim semiTransGlow As New System.Drawing.SolidBrush(Color.FromArgb(4, GlowColor))
                        ' Offsets from 5 to 55 give an 11 by 11 grid, so 121 glow copies.
                        For x As Integer = 5 To 55 Step 5
                            For y As Integer = 5 To 55 Step 5
                                aRect.X = x
                                aRect.Y = y
                                oCanvas.DrawString(sCaption, oFont, semiTransGlow, aRect, grphFormat)
                            Next
                        Next
                    End If
                    Dim sb As New System.Drawing.SolidBrush(fontColor)
                    aRect = New System.Drawing.RectangleF(30, 30, oSizedString.Width, oSizedString.Height)
                    oCanvas.DrawString(sCaption, oFont, sb, aRect, grphFormat)
                Case Else
                    grphFormat.Alignment = StringAlignment.Center
                    grphFormat.LineAlignment = StringAlignment.Far
                    Dim aRect As New System.Drawing.RectangleF(0, 0, oSizedString.Width, oSizedString.Height)
                    If tOptions.UseGlow Then
                        Dim semiTransGlow As New System.Drawing.SolidBrush(Color.FromArgb(4, GlowColor))
                        ' The horizontal offsets here run from 0 to 50, so this glow leans five
                        ' pixels further left than the others.
                        For x As Integer = 0 To 50 Step 5
                            For y As Integer = 5 To 55 Step 5
                                aRect.X = x
                                aRect.Y = y
                                oCanvas.DrawString(sCaption, oFont, semiTransGlow, aRect, grphFormat)
                            Next
                        Next
                    End If
                    Dim sb As New System.Drawing.SolidBrush(fontColor)
                    aRect = New System.Drawing.RectangleF(30, 30, oSizedString.Width, oSizedString.Height)
                    oCanvas.DrawString(sCaption, oFont, sb, aRect, grphFormat)
            End Select

            oCanvas.Dispose()
            Return oBitmap
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Loads the overlay image into a new bitmap so the file stream can be closed before the
    ''' overlay is used.
    ''' </summary>
    Public Shared Function GetImgOverlay(ByVal tOptions As helperClasses.clsWMarkOptions) As Bitmap
        Try
            Dim fs As FileStream
            Dim bmpOverlay As Bitmap
            ' A blank path yields a transparent 10x10 bitmap instead of an error.
            If tOptions.GraphicsFilePath.Trim.Length = 0 Then
                bmpOverlay = New Bitmap(10, 10, Imaging.PixelFormat.Format32bppArgb)
            Else
                fs = File.Open(tOptions.GraphicsFilePath, FileMode.Open, FileAccess.Read)
                ' Embedded colour management and image data validation are both turned off for
                ' this load.
                Using imgLoaded As Image = Image.FromStream(fs, False, False)
                    ' A metafile (.wmf, .emf) is no Bitmap; its pixels are drawn into a new one.
                    bmpOverlay = New Bitmap(imgLoaded)
                End Using
                fs.Close()
                fs.Dispose()
            End If
            Return bmpOverlay
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
