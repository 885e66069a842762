Imports System.IO
Imports Photo_Helper
Imports clsEXIFHelper = EXIF_Helper.clsEXIFHelper
Imports Xunit

''' <summary>
''' The main window's jobs on one selected photo: its details, rotate right/left, Sync Exif and the
''' list's orientation column.
''' </summary>
Public Class SelectedPhotoTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each Fact, so every test gets its own photo
    ''' folder, window and scanned list, and Dispose removes them.
    ''' </summary>
    Private ReadOnly sDir As String = MainWindow.PhotoFolder()
    Private ReadOnly f As photoHelper = MainWindow.Start()
    ''' <summary>
    ''' The list is filled here, before any test body runs, so the orientation column checks see it
    ''' exactly as the first scan left it.
    ''' </summary>
    Private ReadOnly lst As ListView = MainWindow.ShowFolder(f, sDir, 4)

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The window is closed before the folder is deleted, and DoEvents lets that close finish
        ' so pending work from it runs before the directory is removed.
        f.Close()
        Application.DoEvents()
        Directory.Delete(sDir, True)
    End Sub

    ''' <summary>
    ''' Items are keyed by full path, and the item returned here has that path as its Name, so later
    ''' checks use oItem.Name as the file and SubItems(2) as the orientation column.
    ''' </summary>
    Private Function SelectRow(ByVal sName As String) As ListViewItem
        Return MainWindow.SelectPhoto(f, Path.Combine(sDir, sName))
    End Function

    Private Function Text(ByVal sLabel As String) As String
        Return MainWindow.Ctl(Of Label)(f, sLabel).Text
    End Function

    <Fact> Public Sub SelectingAPhotoShowsItsDetails()
        SelectRow("landscape.jpg")
        ' Built with Date.ToString, so the expected text follows the machine's culture rather than
        ' a fixed format.
        Assert.Equal(New Date(2013, 5, 3, 14, 22, 10).ToString, Text("lbTakenDate"))
        Assert.Equal("Jane Doe", Text("lbAuthor"))
        Assert.Equal("1/125s", Text("lbShutter"))
        Assert.Equal("5.6", Text("lbAperture"))
        Assert.Equal("ISO-200", Text("lbISO"))
        Assert.Equal("50mm", Text("lbFocalLength"))
        Assert.Equal("640 x 480", Text("lbPhotoDimensions"))
        Assert.Equal("TOP - LEFT", Text("lbCameraPosition"))
        ' The labels read through ExifUtils
        Assert.Equal("640 x 480", Text("lbExifDimensions"))
        Assert.Equal("Canon", Text("lbCamera"))
        Assert.Equal("Canon EOS 500D", Text("lbModel"))
        Assert.Equal("YES (AUTO mode)", Text("lbFlashUsed"))
        Assert.Equal("Daylight", Text("lbLightSource"))
        Assert.Equal("80 mm", Text("lb35FocalLenght"))
        Assert.Equal("Normal", Text("lbContrast"))
        Assert.Equal("Auto", Text("lbWhiteBalance"))
        Assert.Equal("Harbour at dusk", Text("lbDescription"))
        ' The camera position's tool tip follows the next photo
        SelectRow("bigend.jpg")
        Assert.StartsWith("RIGHT - TOP", f.ToolTip1.GetToolTip(f.lbCameraPosition))
    End Sub

    ''' <summary>
    ''' The expected values are the same as landscape.jpg's, so a reader that ignored the byte order
    ''' would show different numbers here.
    ''' </summary>
    <Fact> Public Sub ABigEndianPhotosNumbersReadInItsByteOrder()
        SelectRow("bigend.jpg")
        Assert.Equal("RIGHT - TOP", Text("lbCameraPosition"))
        Assert.Equal("ISO-200", Text("lbISO"))
        Assert.Equal("1/125s", Text("lbShutter"))
        Assert.Equal("640 x 480", Text("lbExifDimensions"))
    End Sub

    <Fact> Public Sub APhotoWithoutExifShowsOnlyItsSize()
        SelectRow("no-exif.jpg")
        Assert.Equal("480 x 640", Text("lbPhotoDimensions"))
        ' Only lbPhotoDimensions comes from the image itself; every label in this list is
        ' Exif-backed and must be the empty string.
        For Each sLabel As String In {"lbTakenDate", "lbAuthor", "lbCameraPosition", "lbExifDimensions", "lbCamera", "lbModel",
                                      "lbShutter", "lbAperture", "lbISO", "lbFlashUsed", "lbLightSource", "lbFocalLength",
                                      "lb35FocalLenght", "lbContrast", "lbWhiteBalance", "lbDescription", "lbTitle"}
            Assert.Equal("", Text(sLabel))
        Next
    End Sub

    <Fact> Public Sub AFileThatIsNoPictureShowsWhyAndNoDetails()
        ' A separate folder keeps broken.jpg out of sDir, so the shared list and its expected rows
        ' stay unchanged.
        Dim sOther As String = MainWindow.PhotoFolder("landscape.jpg")
        File.WriteAllText(Path.Combine(sOther, "broken.jpg"), "not a photo")
        Try
            MainWindow.ShowFolder(f, sOther, 2).Items(Path.Combine(sOther, "broken.jpg")).Selected = True
            ' The status text is captured first, so Pump stops on either a new message or
            ' dimensions appearing, and the two assertions then require the message and no
            ' dimensions.
            Dim sBefore As String = f.sbarExMsg.Text
            MainWindow.Pump(Function() f.sbarExMsg.Text <> sBefore OrElse Text("lbPhotoDimensions") <> "")
            Assert.NotEqual(sBefore, f.sbarExMsg.Text)
            Assert.Equal("", Text("lbPhotoDimensions"))
        Finally
            ' Finally removes the extra folder even when an assertion fails.
            Directory.Delete(sOther, True)
        End Try
    End Sub

    ''' <summary>The file's size and Exif as a fresh read gives them.</summary>
    Private Shared Sub AssertTurned(ByVal sFile As String, ByVal iWidth As Integer, ByVal iHeight As Integer)
        ' Orientation 1 with the same size in the pixels and in the Exif means the turn was
        ' written into the pixels with the tag reset, and the maker, model, author and date checks
        ' show that the other tags survived the rewrite.
        Using bmp As New Bitmap(sFile)
            Assert.Equal(New Size(iWidth, iHeight), bmp.Size)
            Assert.Equal(1, clsEXIFHelper.Orientation(bmp))
            Assert.Equal(New Size(iWidth, iHeight), clsEXIFHelper.PictureDimensions(bmp))
            Assert.Equal("NIKON CORPORATION", clsEXIFHelper.EquipMake(bmp))
            Assert.Equal("NIKON D90", clsEXIFHelper.EquipModel(bmp))
            Assert.Equal("John Roe", clsEXIFHelper.Author(bmp))
            Assert.Equal(New Date(2011, 12, 24, 9, 5, 0), clsEXIFHelper.PictureTakenDate(bmp))
        End Using
    End Sub

    ''' <summary>
    ''' Right and then left should bring turned.jpg back to 640 x 480, with Orientation 1 after each
    ''' step.
    ''' </summary>
    <Fact> Public Sub RotateRightThenLeftTurnsTheSelectedPhoto()
        Dim oItem As ListViewItem = SelectRow("turned.jpg")
        MainWindow.Raise(MainWindow.Ctl(Of PictureBox)(f, "picRotateSynch90"))
        AssertTurned(oItem.Name, 480, 640)
        ' The picture's green top is turned to the right
        Using bmp As New Bitmap(oItem.Name)
            ' At mid-height the column x = 479 must be less red than x = 0; this is how the green
            ' edge is detected on the right.
            Assert.True(bmp.GetPixel(479, 320).R < bmp.GetPixel(0, 320).R)
        End Using
        ' Once the pixels are upright with Orientation 1, the column follows the width and height,
        ' so 480 x 640 reads Portrait.
        Assert.Equal("Portrait", oItem.SubItems(2).Text)
        Assert.Equal("480 x 640", Text("lbExifDimensions"))
        Assert.Equal("TOP - LEFT", Text("lbCameraPosition"))
        MainWindow.Raise(MainWindow.Ctl(Of PictureBox)(f, "picRotateSynch270"))
        AssertTurned(oItem.Name, 640, 480)
        Using bmp As New Bitmap(oItem.Name)
            ' After the left turn the top row must again be less red than the bottom row, so the
            ' green is back on top.
            Assert.True(bmp.GetPixel(320, 0).R < bmp.GetPixel(320, 479).R)
        End Using
        Assert.Equal("Landscape", oItem.SubItems(2).Text)
        Assert.Equal("640 x 480", Text("lbPhotoDimensions"))
    End Sub

    <Fact> Public Sub RotatingAReadOnlyPhotoTellsSoAndLeavesIt()
        Dim oItem As ListViewItem = SelectRow("turned.jpg")
        ' The bytes are read before the attempt so the file can be proven unchanged byte for byte.
        Dim byBefore() As Byte = File.ReadAllBytes(oItem.Name)
        Dim oInfo As New FileInfo(oItem.Name)
        oInfo.IsReadOnly = True
        Dim sMsg As String = ""
        ' The handler is registered before the click that opens the message; it records the text
        ' and cancels the dialog.
        MainWindow.WhenShown(Of fCustomMsg)(Sub(oMsg)
                                               sMsg = oMsg.lbMsg01.Text
                                               MainWindow.Raise(oMsg.picCancel)
                                           End Sub)
        MainWindow.Raise(MainWindow.Ctl(Of PictureBox)(f, "picRotateSynch90"))
        ' Read-only is cleared before the assertions, so a failing check does not leave a
        ' read-only file for Dispose to delete.
        oInfo.IsReadOnly = False
        MainWindow.DialogsDone()
        Assert.Contains("not available for Read-Only files", sMsg)
        Assert.Equal(byBefore, File.ReadAllBytes(oItem.Name))
        Assert.Equal(1.0, f.Opacity)
    End Sub

    <Fact> Public Sub SyncExifSetsOrientationAndDimensionsOnly()
        Dim oItem As ListViewItem = SelectRow("turned.jpg")
        Dim byBefore() As Byte
        Using bmp As New Bitmap(oItem.Name)
            ' The pixels are captured before Sync so the test can show that only tags changed: the
            ' image data must match byte for byte while AssertTurned sees Orientation 1 at 640 x
            ' 480.
            byBefore = PixelBytes(bmp)
        End Using
        MainWindow.Raise(MainWindow.Ctl(Of PictureBox)(f, "picSynchEXIF"))
        AssertTurned(oItem.Name, 640, 480)
        Using bmp As New Bitmap(oItem.Name)
            Assert.Equal(byBefore, PixelBytes(bmp))
        End Using
        Assert.Equal("Landscape", oItem.SubItems(2).Text)
    End Sub

    Private Shared Function PixelBytes(ByVal bmp As Bitmap) As Byte()
        ' Both reads lock as Format24bppRgb whatever the file's own format, and the buffer is
        ' Stride * Height, so row padding is copied too and lines up between the two reads.
        Dim oData = bmp.LockBits(New Rectangle(Point.Empty, bmp.Size), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format24bppRgb)
        Dim byPixels(oData.Stride * bmp.Height - 1) As Byte
        Runtime.InteropServices.Marshal.Copy(oData.Scan0, byPixels, 0, byPixels.Length)
        ' Scan0 is valid only while the bits are locked, so the copy happens before UnlockBits.
        bmp.UnlockBits(oData)
        Return byPixels
    End Function

    <Fact> Public Sub TheListGivesEachPhotoItsOrientation()
        ' The full path is the item key, the same value SelectRow gets back as the item's Name.
        Assert.Equal("Landscape", lst.Items(Path.Combine(sDir, "landscape.jpg")).SubItems(2).Text)
        Assert.Equal("Mismatch", lst.Items(Path.Combine(sDir, "turned.jpg")).SubItems(2).Text)
        ' No Exif orientation at all is a mismatch too
        Assert.Equal("Mismatch", lst.Items(Path.Combine(sDir, "no-exif.jpg")).SubItems(2).Text)
    End Sub

End Class
