Imports System.IO
Imports Photo_Helper
Imports Xunit

''' <summary>Borderless windows dragged by the title bar, open folder, full screen and the preview frame.</summary>
Public Class WindowTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh window and a folder holding two photos.
    ''' </summary>
    Private ReadOnly f As photoHelper = MainWindow.Start()
    Private ReadOnly sDir As String = MainWindow.PhotoFolder("landscape.jpg", "no-exif.jpg")

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Close()
        Application.DoEvents()
        Directory.Delete(sDir, True)
    End Sub

    ''' <summary>Lists sDir and selects one photo as a click on its row does, until the preview shows it.</summary>
    Private Sub SelectPhoto(ByVal sName As String)
        ' The folder is scanned only on the first call, and later calls reuse the list; the status
        ' bar text is the failure message if the scan does not report completion.
        If f.lstFiles.Items.Count = 0 Then Assert.True(FileListTests.Scan(f, sDir, "Photo Analysis Completed"), f.sbarExMsg.Text)
        ' Cleared so the earlier photo's row is not still selected when the next one is chosen.
        f.lstFiles.SelectedItems.Clear()
        MainWindow.SelectPhoto(f, Path.Combine(sDir, sName))
    End Sub

    ''' <summary>Press on the title bar, move the pointer by (30, 20), release, move again.</summary>
    Private Shared Sub AssertDragMovesWithThePointer(ByVal frm As Form, ByVal lbBar As Label)
        Dim pntStart As Point = frm.Location
        ' Pressed at (20, 5) and moved to (50, 25) in label coordinates, so the window must move
        ' by the same (30, 20).
        MainWindow.Raise(lbBar, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 20, 5, 0))
        MainWindow.Raise(lbBar, "MouseMove", New MouseEventArgs(MouseButtons.Left, 0, 50, 25, 0))
        Assert.Equal(New Point(pntStart.X + 30, pntStart.Y + 20), frm.Location)
        MainWindow.Raise(lbBar, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 50, 25, 0))
        ' After MouseUp, a further move with no button held must leave the window where it was.
        MainWindow.Raise(lbBar, "MouseMove", New MouseEventArgs(MouseButtons.None, 0, 90, 60, 0))
        Assert.Equal(New Point(pntStart.X + 30, pntStart.Y + 20), frm.Location)
    End Sub

    <Fact> Public Sub DraggingTheTitleBarMovesTheMainWindowAndADialog()
        AssertDragMovesWithThePointer(f, f.lbDragBar)
        Using fDlg As New fAuthor
            ' The dialog is shown modelessly so the test can drive its bar, and DoEvents lets it
            ' finish showing.
            fDlg.Show()
            Application.DoEvents()
            AssertDragMovesWithThePointer(fDlg, fDlg.lbDragBar)
            fDlg.Close()
        End Using
    End Sub

    <Fact> Public Sub OpenSourceFolderStartsExplorerWithThePhotosFolder()
        Dim sLog As String = Path.Combine(sDir, "explorer.log")
        Directory.CreateDirectory(Path.Combine(sDir, "sub"))
        File.Move(Path.Combine(sDir, "no-exif.jpg"), Path.Combine(sDir, "sub", "no-exif.jpg"))
        ' The test expects the started explorer to write its folder argument to the file named by
        ' EXPLORER_LOG, and Finally clears the variable for later tests.
        Environment.SetEnvironmentVariable("EXPLORER_LOG", sLog)
        Try
            ' The photo sits in a subfolder, so the expected folder is that subfolder, not sDir.
            SelectPhoto(Path.Combine("sub", "no-exif.jpg"))
            f.mnuOpenSourceFolder.PerformClick()
            ' The wait lasts for a line ending in LF, so a half-written log is never compared.
            Assert.True(MainWindow.Pump(Function() File.Exists(sLog) AndAlso File.ReadAllText(sLog).EndsWith(vbLf)))
            Assert.Equal({Path.Combine(sDir, "sub")}, File.ReadAllLines(sLog))
        Finally
            Environment.SetEnvironmentVariable("EXPLORER_LOG", Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a click that opens fFullScreen modally, checks that it shows the photo of size
    ''' sizePhoto in a frame of the photo's shape (3:2 or 2:3) lying inside the window, then clicks
    ''' it closed, leaving no temporary copy of the photo behind.
    ''' </summary>
    Private Sub AssertFullScreenShows(ByVal oClick As Action, ByVal sizePhoto As Size)
        Dim sShown As String = ""
        ' The click blocks while fFullScreen is open, so a timer ticking inside that modal loop
        ' measures the form and then closes it.
        Dim tmrLook As New Timer With {.Interval = 50}
        AddHandler tmrLook.Tick, Sub()
                                     Dim fFull = Application.OpenForms.OfType(Of fFullScreen).FirstOrDefault
                                     If fFull Is Nothing OrElse Not fFull.Visible Then Return
                                     ' Stopped before measuring, so the form is inspected and
                                     ' closed only once.
                                     tmrLook.Stop()
                                     Dim rectFrame As Rectangle = fFull.panComposite.Bounds
                                     sShown = String.Format("{0} {1} {2}", fFull.picPhoto.Image.Size,
                                                            Math.Round(rectFrame.Width / rectFrame.Height, 2),
                                                            rectFrame.Left >= 0 AndAlso rectFrame.Right <= fFull.ClientSize.Width)
                                     MainWindow.Raise(fFull)
                                 End Sub
        ' The ~PHelp copies are counted before the click; the same count after closing means the
        ' preview left no copy behind.
        Dim iCopies As Integer = Directory.GetFiles(Path.GetTempPath, "~PHelp*.jpg").Length
        tmrLook.Start()
        oClick()
        tmrLook.Dispose()
        Dim dblShape As Double = If(sizePhoto.Width > sizePhoto.Height, 1.5, 0.67)
        Assert.Equal(String.Format("{0} {1} True", sizePhoto, dblShape), sShown)
        Assert.Empty(Application.OpenForms.OfType(Of fFullScreen))
        Assert.Equal(iCopies, Directory.GetFiles(Path.GetTempPath, "~PHelp*.jpg").Length)
    End Sub

    <Fact> Public Sub FullScreenShowsThePhotoInAFrameOfItsShape_AndAClickClosesIt()
        SelectPhoto("landscape.jpg")
        AssertFullScreenShows(Sub() MainWindow.Raise(f.picFullScreen), New Size(640, 480))
        SelectPhoto("no-exif.jpg")
        ' no-exif.jpg is 480 x 640, so this call checks the portrait frame, opened by a click on
        ' the preview itself.
        AssertFullScreenShows(Sub() MainWindow.Raise(f.picPhoto), New Size(480, 640))
    End Sub

    <Fact> Public Sub AClickOnThePreviewBorderSwitchesTheFrameBetweenLandscapeAndPortrait()
        SelectPhoto("landscape.jpg")
        ' The landscape frame is 360 x 260; each click swaps the frame's sides, and the picture
        ' inside stays 20 smaller each way.
        Assert.Equal(New Size(360, 260), f.panPhoto.Size)
        MainWindow.Raise(f.panPhoto)
        Assert.Equal(New Size(260, 360), f.panPhoto.Size)
        Assert.Equal(New Size(240, 340), f.picPhoto.Size)
        MainWindow.Raise(f.panPhoto)
        Assert.Equal(New Size(360, 260), f.panPhoto.Size)
        Assert.Equal(New Size(340, 240), f.picPhoto.Size)
    End Sub
End Class
