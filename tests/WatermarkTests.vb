Imports System.IO
Imports Xunit
Imports Photo_Helper
Imports helperClasses

''' <summary>
''' Watermark a photo: the main window's picBranding, its warning, fSingleWatermark (and
''' wmTextWizard, fFullScreen) driven through their own handlers, and the main window's save.
''' </summary>
Public Class WatermarkTests
    Implements IDisposable
    ''' <summary>
    ''' Only two photos are copied, which Selected relies on when it waits for the list to hold
    ''' exactly 2 items.
    ''' </summary>
    Private ReadOnly sDir As String = MainWindow.PhotoFolder("landscape.jpg", "turned.jpg")
    Private ReadOnly sPhoto As String = Path.Combine(sDir, "landscape.jpg")
    ''' <summary>
    ''' bmpOrig is the untouched sample that Changed compares every pixel against, so only images at
    ''' least as large as the rectangles checked can be passed to it.
    ''' </summary>
    Private ReadOnly bmpOrig As New Bitmap(Path.Combine(MainWindow.sData, "landscape.jpg"))
    ''' <summary>
    ''' Every timer Answer starts is kept here so Dispose can stop any that a failing test left
    ''' running.
    ''' </summary>
    Private ReadOnly cTimers As New List(Of Timer)
    ''' <summary>
    ''' The ~PHM files already in the temp folder before the test, so Dispose deletes only the ones
    ''' created since.
    ''' </summary>
    Private ReadOnly cTemp As String() = Directory.GetFiles(Path.GetTempPath, "~PHM*.jpg")
    ''' <summary>
    ''' Assigned by Selected and still Nothing in a test that never calls it, which Dispose checks
    ''' before closing.
    ''' </summary>
    Private f As photoHelper

    <Fact> Public Sub ATextWatermarkIsStampedInTheChosenCornerAndTheExifKept()
        Dim bGlowOff As Boolean, sFont As String = Nothing, iPreview As Integer, bHoverKept As Boolean, clrFont As Color
        ' The steps in order: confirm the warning message, drive fSingleWatermark, then answer the
        ' colour dialog that the FONT COLOR click opens.
        Answer(New Action(Of fCustomMsg)(Sub(m) MainWindow.Raise(m.picOK)),
               New Action(Of fSingleWatermark)(Sub(w)
                                                   w.txCustomText.Text = "WATERMARK"
                                                   ' what the font dialog's handler stores after OK
                                                   w.WatermarkOptions.fntFont = New Font("DejaVu Serif", 10, FontStyle.Bold)
                                                   w.WatermarkOptions.GlowColor = Color.White
                                                   ' the pointer on FONT COLOR: its hover border re-creates the label, which sends MouseLeave
                                                   Cursor.Position = w.lbFontColor.PointToScreen(New Point(5, 5))
                                                   MainWindow.Raise(w.lbFontColor, "MouseEnter")
                                                   MainWindow.Raise(w.lbFontColor, "MouseLeave")
                                                   ' Read right after MouseLeave while the pointer is
                                                   ' still over the label, so the Fixed3D border must
                                                   ' survive the leave that the re-creation sends.
                                                   bHoverKept = w.lbFontColor.BorderStyle = BorderStyle.Fixed3D
                                                   Cursor.Position = Point.Empty
                                                   ' This click opens the colour dialog; the Form step
                                                   ' picks its first swatch, and the clrFont assertion
                                                   ' expects that swatch's colour.
                                                   MainWindow.Raise(w.lbFontColor)
                                                   clrFont = w.WatermarkOptions.FontColor
                                                   ' picUseGlow is raised twice: the first raise
                                                   ' records that one click turns glow off, and the
                                                   ' second turns it back on before saving.
                                                   MainWindow.Raise(w.picUseGlow)
                                                   bGlowOff = Not w.WatermarkOptions.UseGlow
                                                   MainWindow.Raise(w.picUseGlow)
                                                   MainWindow.Raise(w.picTL)
                                                   MainWindow.Raise(w.picSSmall)
                                                   sFont = w.lbFont.Text
                                                   ' The preview is checked over the top-left 160 x 40,
                                                   ' where picTL with picSSmall should place the text.
                                                   iPreview = Changed(w.picPhoto.Image, New Rectangle(0, 0, 160, 40))
                                                   ' picSave ends the dialog; the main window then
                                                   ' writes the photo, which Saved reads back.
                                                   MainWindow.Raise(w.picSave)
                                               End Sub),
               New Action(Of Form)(Sub(c)
                                       ' Mono's colour dialog: the first base colour, then OK
                                       Dim oSwatch As Control = c.Controls.Cast(Of Control).Single(Function(x) x.GetType.Name = "BaseColorControl") _
                                           .Controls.Cast(Of Control).Where(Function(x) x.GetType.Name = "SmallColorControl").OrderBy(Function(x) x.Top).ThenBy(Function(x) x.Left).First
                                       MainWindow.Raise(oSwatch)
                                       ' OK is found by its caption among the dialog's buttons.
                                       c.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                   End Sub))
        ' The timers queued by Answer tick while the dialogs opened by this call run their modal
        ' loops, so the captured values are set by the time it returns.
        MainWindow.Raise(MainWindow.Ctl(Of PictureBox)(Selected("landscape.jpg"), "picBranding"))
        Assert.True(bHoverKept)
        Assert.Equal(Color.FromArgb(255, 128, 128), clrFont)
        Assert.True(bGlowOff)
        Assert.StartsWith("DejaVu Serif Bold", sFont)
        Assert.True(iPreview > 100)
        Using bmp As Bitmap = Saved()
            ' The top-left box must hold the text, while the bottom-right 160 x 80 must have no
            ' changed pixel, so only the chosen corner was stamped.
            Assert.True(Changed(bmp, New Rectangle(0, 0, 160, 40)) > 100)
            Assert.Equal(0, Changed(bmp, New Rectangle(480, 400, 160, 80)))
        End Using
        ' clsExtendedInfo reads the saved file's Exif, showing that the save kept the author and
        ' the taken date.
        Dim oInfo As New EXIF_Helper.clsExtendedInfo(sPhoto, True, Nothing)
        Assert.Equal("Jane Doe", oInfo.Author)
        Assert.Equal(New Date(2013, 5, 3, 14, 22, 10), oInfo.TakenDate)
    End Sub

    ''' <summary>
    ''' The wizard's preview fills the macro with sample values, while the text handed back to
    ''' fSingleWatermark is filled from the selected photo's own Exif and file name.
    ''' </summary>
    <Fact> Public Sub TheTextWizardsMacroIsFilledWithThePhotosOwnValues()
        Dim sSample As String = Nothing, sText As String = Nothing
        Answer(New Action(Of fCustomMsg)(Sub(m) MainWindow.Raise(m.picOK)),
               New Action(Of fSingleWatermark)(Sub(w)
                                                   MainWindow.Raise(w.picWMTextWizard)
                                                   sText = w.txCustomText.Text
                                                   ' Cancel after reading the text, so this test never
                                                   ' writes the photo.
                                                   MainWindow.Raise(w.picCancel)
                                               End Sub),
               New Action(Of wmTextWizard)(Sub(z)
                                               z.txWMMacro.Text = "by"
                                               ' SelectionStart 2 puts the caret after "by", so the
                                               ' author field is inserted there; the caret is then
                                               ' moved to the end for the file name.
                                               z.txWMMacro.SelectionStart = 2
                                               MainWindow.Raise(z.picAuthor)
                                               z.txWMMacro.SelectionStart = z.txWMMacro.Text.Length
                                               MainWindow.Raise(z.picFileName)
                                               sSample = z.lbPreviewText.Text
                                               MainWindow.Raise(z.picSave)
                                           End Sub))
        MainWindow.Raise(MainWindow.Ctl(Of PictureBox)(Selected("landscape.jpg"), "picBranding"))
        Assert.Equal("by Sample Studio DSC0005.jpg ", sSample)
        Assert.Equal("by Jane Doe landscape.jpg ", sText)
    End Sub

    <Fact> Public Sub TheTextMenuInsertsTheCopyrightMarkAndNotice()
        Dim sMenu As String = Nothing, sText As String = Nothing
        Answer(New Action(Of fCustomMsg)(Sub(m) MainWindow.Raise(m.picOK)),
               New Action(Of fSingleWatermark)(Sub(w)
                                                   w.txCustomText.Text = "Harbour"
                                                   w.txCustomText.SelectionStart = 0
                                                   ' The caret is at 0, so the mark is inserted before
                                                   ' Harbour, which gives the leading © in the expected
                                                   ' text.
                                                   w.mnuCopyrightMark.PerformClick()
                                                   w.txCustomText.SelectionStart = w.txCustomText.Text.Length
                                                   ' Opening is raised by hand since the menu is never
                                                   ' shown, and the notice caption with the year and
                                                   ' author is read only after it.
                                                   MainWindow.Raise(w.cmnuCText, "Opening", New ComponentModel.CancelEventArgs)
                                                   sMenu = w.mnuCRightNotice.Text
                                                   w.mnuCRightNotice.PerformClick()
                                                   sText = w.txCustomText.Text
                                                   MainWindow.Raise(w.picCancel)
                                               End Sub))
        MainWindow.Raise(MainWindow.Ctl(Of PictureBox)(Selected("landscape.jpg"), "picBranding"))
        ' The notice carries the current year, so the expected text is built from Now rather than
        ' fixed.
        Dim sYear As String = Now.Year.ToString
        Assert.Equal("Copyright &Notice ( © " & sYear & " Jane Doe )", sMenu)
        Assert.StartsWith("© Harbour© " & sYear & " ", sText)
        Assert.EndsWith(" Jane Doe", sText)
    End Sub

    <Fact> Public Sub AGraphicsFileIsStampedInsteadOfTheText()
        Dim sShown As String = Nothing
        Answer(New Action(Of fCustomMsg)(Sub(m) MainWindow.Raise(m.picOK)),
               New Action(Of fSingleWatermark)(Sub(w)
                                                   w.txCustomText.Text = "WATERMARK"
                                                   ' what GetGraphicFile stores after its file dialog's OK
                                                   w.WatermarkOptions.GraphicsFilePath = Path.Combine(MainWindow.sData, "logo.png")
                                                   ' picUseBitmap switches to the graphics file set
                                                   ' just above, and txGrPath must then show that path.
                                                   MainWindow.Raise(w.picUseBitmap)
                                                   sShown = w.txGrPath.Text
                                                   MainWindow.Raise(w.picBL)
                                                   MainWindow.Raise(w.picSMedium)
                                                   MainWindow.Raise(w.picSave)
                                               End Sub))
        MainWindow.Raise(MainWindow.Ctl(Of PictureBox)(Selected("landscape.jpg"), "picBranding"))
        Assert.Equal(Path.Combine(MainWindow.sData, "logo.png"), sShown)
        Using bmp As Bitmap = Saved()
            ' the logo's 240 x 180 in the bottom-left corner; no text at the default bottom-right
            Assert.True(Changed(bmp, New Rectangle(0, 310, 230, 160)) > 30000)
            ' Everything from x = 250 to the right edge must match the original within the
            ' tolerance, so no text was drawn anywhere there.
            Assert.Equal(0, Changed(bmp, New Rectangle(250, 0, 390, 480)))
        End Using
    End Sub

    <Fact> Public Sub TheFullScreenPreviewShowsTheStampAndCancelLeavesThePhoto()
        Dim iShown As Integer, sSize As String = Nothing
        Answer(New Action(Of fCustomMsg)(Sub(m) MainWindow.Raise(m.picOK)),
               New Action(Of fSingleWatermark)(Sub(w)
                                                   w.txCustomText.Text = "WATERMARK"
                                                   ' Raised before full screen so that the typed text
                                                   ' is applied to what fFullScreen shows.
                                                   MainWindow.Raise(w.picRefreshCText)
                                                   MainWindow.Raise(w.picFullScreen)
                                                   MainWindow.Raise(w.picCancel)
                                               End Sub),
               New Action(Of fFullScreen)(Sub(s)
                                              sSize = s.picPhoto.Image.Size.ToString
                                              ' With the default bottom-right corner, the box x
                                              ' 320 to 640, y 400 to 480 of the 640 x 480 image
                                              ' must hold the stamp.
                                              iShown = Changed(s.picPhoto.Image, New Rectangle(320, 400, 320, 80))
                                              ' Raising the form's own event closes it, which
                                              ' hands control back to the fSingleWatermark step
                                              ' for its Cancel.
                                              MainWindow.Raise(s)
                                          End Sub))
        MainWindow.Raise(MainWindow.Ctl(Of PictureBox)(Selected("landscape.jpg"), "picBranding"))
        Assert.Equal(New Size(640, 480).ToString, sSize)
        Assert.True(iShown > 100)
        ' Byte equality with the sample shows that Cancel left the photo untouched.
        Assert.Equal(File.ReadAllBytes(Path.Combine(MainWindow.sData, "landscape.jpg")), File.ReadAllBytes(sPhoto))
    End Sub

    <Fact> Public Sub TheFreeVersionWatermarksNoBatch()
        Dim bAsked As Boolean
        ' bAsked becomes True only if a message opens; with no photo selected none should.
        Answer(New Action(Of fCustomMsg)(Sub(m)
                                             bAsked = True
                                             MainWindow.Raise(m.picCancel)
                                         End Sub))
        ' with no photo selected the button does nothing, and the list keeps one selection only
        MainWindow.Raise(MainWindow.Ctl(Of PictureBox)(Selected(), "picBranding"))
        Assert.False(bAsked)
        Dim lst = MainWindow.Ctl(Of ListView)(f, "lstFiles")
        lst.Items(0).Selected = True
        lst.Items(1).Selected = True
        ' Setting Selected on two rows in turn must still leave one selected item.
        Assert.Equal(1, lst.SelectedItems.Count)
    End Sub

    <Fact> Public Sub TheBrandingRectangleFollowsSizeAndPositionOnLandscapeAndPortrait()
        ' Only the overlay's shape is scaled: 200 x 100 is 2:1, so every landscape result keeps
        ' height = width / 2.
        Dim oOpt As New clsWMarkOptions, rectOverlay As New Rectangle(0, 0, 200, 100)
        ' Place reuses oOpt, so each call sets only the size and location; for example Large on
        ' 640 x 480 is 320 x 160, and location 5 centres it at ((640 - 320) / 2, (480 - 160) / 2)
        ' = (160, 160).
        Dim Place = Function(iW As Integer, iH As Integer, iSize As Integer, iLoc As Integer)
                        oOpt.WatermarkSize = iSize : oOpt.WatermarkLocation = iLoc
                        Return photoBranding.clsWMarkHelper.BrandingRectangle(New Rectangle(0, 0, iW, iH), rectOverlay, oOpt)
                    End Function
        ' landscape 640 x 480: Max the width, Large half of it, Medium half the height, Small a quarter
        Assert.Equal(New Rectangle(0, 0, 640, 320), Place(640, 480, clsUtility.wmSize.wmsMax, 1))
        Assert.Equal(New Rectangle(160, 160, 320, 160), Place(640, 480, clsUtility.wmSize.wmsLarge, 5))
        ' Medium is 240 x 120, and location 0 pushes it into the bottom-right corner: (640 - 240,
        ' 480 - 120) = (400, 360).
        Assert.Equal(New Rectangle(400, 360, 240, 120), Place(640, 480, clsUtility.wmSize.wmsMedium, 0))
        Assert.Equal(New Rectangle(260, 420, 120, 60), Place(640, 480, clsUtility.wmSize.wmsSmall, 8))
        ' an overlay too tall for the width is fitted to the height
        rectOverlay = New Rectangle(0, 0, 100, 200)
        ' Fitting 100 x 200 to the 640 width would need a height of 1280, beyond 480, so the
        ' height becomes 480 and the width 240.
        Assert.Equal(New Rectangle(0, 0, 240, 480), Place(640, 480, clsUtility.wmSize.wmsMax, 4))
        rectOverlay = New Rectangle(0, 0, 200, 100)
        ' portrait 480 x 640: Large is the full width, Medium and Small halve and quarter it
        Assert.Equal(New Rectangle(0, 0, 480, 240), Place(480, 640, clsUtility.wmSize.wmsLarge, 1))
        ' On portrait Medium is 240 x 120, and location 6 puts it at the right edge, centred
        ' vertically: (480 - 240, (640 - 120) / 2) = (240, 260).
        Assert.Equal(New Rectangle(240, 260, 240, 120), Place(480, 640, clsUtility.wmSize.wmsMedium, 6))
        ' Small is 120 x 60, and location 7 puts it at the left edge with y = 640 - 60 = 580.
        Assert.Equal(New Rectangle(0, 580, 120, 60), Place(480, 640, clsUtility.wmSize.wmsSmall, 7))
    End Sub

    ''' <summary>The main window (default instance) with the named photos selected and loaded.</summary>
    Private Function Selected(ParamArray aNames() As String) As photoHelper
        ' Stored in f so Dispose closes the window this test opened.
        f = MainWindow.Start()
        Dim lst = MainWindow.Ctl(Of ListView)(f, "lstFiles"), pic = MainWindow.Ctl(Of PictureBox)(f, "picPhoto")
        ' Setting txPath is what fills the list, and Pump waits until both copied photos are
        ' listed.
        MainWindow.Ctl(Of TextBox)(f, "txPath").Text = sDir
        Assert.True(MainWindow.Pump(Function() lst.Items.Count = 2))
        For Each sName As String In aNames
            lst.Items(Path.Combine(sDir, sName)).Selected = True
        Next
        ' With a photo selected, the wait lasts until the list is enabled again and picPhoto.Tag
        ' holds a clsExtendedInfo for it; with none selected nothing is waited for.
        If aNames.Length > 0 Then MainWindow.Pump(Function() lst.Enabled AndAlso TypeOf pic.Tag Is EXIF_Helper.clsExtendedInfo)
        Return f
    End Function

    ''' <summary>The saved photo, read without holding its file.</summary>
    Private Function Saved() As Bitmap
        ' The MemoryStream stays open for the Bitmap's lifetime, as GDI+ requires for a
        ' stream-backed image, so callers dispose only the Bitmap.
        Return New Bitmap(New MemoryStream(File.ReadAllBytes(sPhoto)))
    End Function

    ''' <summary>The pixels in rect that differ clearly from the sample photo's.</summary>
    Private Function Changed(ByVal img As Image, ByVal rect As Rectangle) As Integer
        ' The cast needs a Bitmap, and both the saved photo and the preview images are passed as
        ' Image.
        Dim bmp As Bitmap = CType(img, Bitmap), iCount As Integer
        For x As Integer = rect.Left To rect.Right - 1
            For y As Integer = rect.Top To rect.Bottom - 1
                Dim c1 As Color = bmp.GetPixel(x, y), c2 As Color = bmpOrig.GetPixel(x, y)
                ' A pixel counts only when the summed channel differences exceed 90, so small
                ' re-encoding differences are ignored; for example, 30 on each channel totals 90
                ' and still counts as unchanged.
                If Math.Abs(CInt(c1.R) - c2.R) + Math.Abs(CInt(c1.G) - c2.G) + Math.Abs(CInt(c1.B) - c2.B) > 90 Then iCount += 1
            Next
        Next
        Return iCount
    End Function

    ''' <summary>
    ''' Answers the modal dialogs as they open, in order: each step runs once on the first open
    ''' form of its type, a step for Form on a Windows Forms common dialog (a step may open the next
    ''' dialog). Any dialog still open after 30 s is
    ''' cancelled, so a failing test does not hang.
    ''' </summary>
    Private Sub Answer(ParamArray aSteps() As [Delegate])
        Dim iNext As Integer = 0, dtEnd As Date = Now.AddSeconds(30)
        Dim fModal = Function() Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x.Modal).ToArray
        ' The loop runs to aSteps.Length inclusive: the extra timer is a watchdog that cancels
        ' leftover dialogs after 30 s and disposes itself once every step has run and no modal
        ' form is left.
        For i As Integer = 0 To aSteps.Length
            Dim iStep As Integer = i, t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   If iStep = aSteps.Length Then
                                       If Now > dtEnd Then Array.ForEach(fModal(), Sub(x) x.DialogResult = DialogResult.Cancel)
                                       If Now > dtEnd OrElse (iNext = iStep AndAlso fModal().Length = 0) Then t.Dispose()
                                       Return
                                   End If
                                   ' The target type is the Action(Of T)'s generic argument; for
                                   ' Form, any modal form from the Form type's own assembly
                                   ' matches, which is how the framework's colour dialog is found.
                                   Dim tType As Type = aSteps(iStep).GetType.GetGenericArguments()(0)
                                   Dim oForm = fModal().FirstOrDefault(Function(x) x.GetType Is tType OrElse
                                                                           (tType Is GetType(Form) AndAlso x.GetType.Assembly Is tType.Assembly))
                                   ' A step acts only when it is next in order and its form is
                                   ' open; otherwise its timer waits for the next tick.
                                   If iNext <> iStep OrElse oForm Is Nothing Then Return
                                   ' The timer is disposed and iNext advanced before the invoke,
                                   ' because the step may open the next modal dialog and block
                                   ' inside DynamicInvoke while the next step's timer needs to see
                                   ' its turn.
                                   t.Dispose()
                                   iNext += 1
                                   aSteps(iStep).DynamicInvoke(oForm)
                               End Sub
            cTimers.Add(t)
            t.Start()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Timers are stopped first so none fires into a closing window, and the window closes
        ' before its folder is deleted.
        cTimers.ForEach(Sub(t) t.Dispose())
        If f IsNot Nothing Then f.Close()
        bmpOrig.Dispose()
        Directory.Delete(sDir, True)
        ' the working copies StampWatermark leaves in the temp folder
        For Each sFile As String In Directory.GetFiles(Path.GetTempPath, "~PHM*.jpg").Except(cTemp)
            File.Delete(sFile)
        Next
    End Sub
End Class
