Imports System.Drawing.Imaging
Imports System.IO
Imports EXIF_Helper
Imports Xunit

Public Class ExifHelperTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own folder under the temp path, so tests never see each other's rewritten
    ''' files. xUnit builds a new instance for every test, so the constructor below refills the
    ''' folder each time.
    ''' </summary>
    Private ReadOnly sDir As String = Path.Combine(Path.GetTempPath(), "exiftests-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(sDir)
        ' The samples come from the data folder next to the test assembly. Writes below go only to
        ' the copies, never to those sources.
        For Each sFile As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data"))
            File.Copy(sFile, Path.Combine(sDir, Path.GetFileName(sFile)))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(sDir, True)
    End Sub

    ' Loaded from the file: libgdiplus gives no PropertyItems to an image loaded from a stream
    Private Function Photo(ByVal sName As String) As Bitmap
        ' A Bitmap loaded from a path keeps that file open until it is disposed. This is why every
        ' read sits in a Using block that ends before the same file is rewritten.
        Return New Bitmap(Path.Combine(sDir, sName))
    End Function

    ' A temporary copy of a sample, as the callers pass it as sSource
    Private Function TempCopy(ByVal sName As String) As String
        ' Repeated calls in one test, as in the rotate test, overwrite the earlier copy. The
        ' source then always differs from the target path the helpers write.
        Dim sCopy As String = Path.Combine(sDir, "~copy-" & sName)
        File.Copy(Path.Combine(sDir, sName), sCopy, True)
        Return sCopy
    End Function

    <Fact> Public Sub ReadersGiveTheTagsOrTheAbsentValues()
        Using bmp As Bitmap = Photo("landscape.jpg")
            ' The taken date comes back as a parsed Date. The Exif view shows the same tag in its
            ' raw text form.
            Assert.Equal(New Date(2013, 5, 3, 14, 22, 10), clsEXIFHelper.PictureTakenDate(bmp))
            Assert.Equal("Jane Doe", clsEXIFHelper.Author(bmp))
            Assert.Equal("Harbour at dusk", clsEXIFHelper.PictureDescription(bmp))
            ' Orientation gives an Integer and PictureOrientation a Short. Both are checked so
            ' that the two readers stay in step, here and on the untagged sample below.
            Assert.Equal(1, clsEXIFHelper.Orientation(bmp))
            Assert.Equal(1S, clsEXIFHelper.PictureOrientation(bmp))
            Assert.Equal("Canon", clsEXIFHelper.EquipMake(bmp))
            Assert.Equal("Canon", clsEXIFHelper.Camera(bmp))
            Assert.Equal("Canon EOS 500D", clsEXIFHelper.EquipModel(bmp))
            Assert.Equal("Canon EOS 500D", clsEXIFHelper.Model(bmp))
            Assert.Equal("EF50mm f/1.8 II", clsEXIFHelper.LensModel(bmp))
            ' FocalLength and FocalLength35 format their values with a "mm" suffix. The Exif view
            ' shows the raw focal length as 50/1.
            Assert.Equal("50mm", clsEXIFHelper.FocalLength(bmp))
            Assert.Equal("80mm", clsEXIFHelper.FocalLength35(bmp))
            ' The exposure time 1/125 gets an "s" suffix. The aperture rational 56/10 is divided
            ' out to 5.6.
            Assert.Equal("1/125s", clsEXIFHelper.ShutterSpeed(bmp))
            Assert.Equal("5.6", clsEXIFHelper.Aperture(bmp))
            Assert.Equal("200", clsEXIFHelper.ISO(bmp))
            Dim aFlash As BitArray = clsEXIFHelper.FlashMode(bmp)
            ' The raw Flash value is 25, which is 16+8+1. So bits 0, 3 and 4 are set and bits 1
            ' and 6 are clear.
            Assert.True(aFlash(0) AndAlso aFlash(3) AndAlso aFlash(4) AndAlso Not aFlash(1) AndAlso Not aFlash(6))
            Assert.Equal("Daylight", clsEXIFHelper.LightSource(bmp))
            Assert.Equal("Normal", clsEXIFHelper.Contrast(bmp))
            Assert.Equal("Auto", clsEXIFHelper.WhiteBalance(bmp))
            ' The dimension tags say 640x480, matching the file. The rotate and synch tests rely
            ' on this as the starting point.
            Assert.Equal(New Size(640, 480), clsEXIFHelper.PictureDimensions(bmp))
            Assert.Equal(640, clsEXIFHelper.PictureWidth(bmp))
            Assert.Equal(480, clsEXIFHelper.PictureHeight(bmp))
        End Using
        Using bmp As Bitmap = Photo("turned.jpg")
            Assert.Equal(6, clsEXIFHelper.Orientation(bmp))
            Assert.Equal("John Roe", clsEXIFHelper.Author(bmp))
        End Using
        Using bmp As Bitmap = Photo("no-exif.jpg")
            ' When the tags are absent, the readers give defaults: an empty Date, empty strings,
            ' -1 for orientation, Nothing for flash and Size.Empty.
            Assert.Equal(New Date, clsEXIFHelper.PictureTakenDate(bmp))
            ' Concatenating all the string readers checks, in one assertion, that every one of
            ' them gives an empty string.
            Assert.Equal("", clsEXIFHelper.Author(bmp) & clsEXIFHelper.PictureTitle(bmp) & clsEXIFHelper.PictureDescription(bmp) &
                         clsEXIFHelper.Camera(bmp) & clsEXIFHelper.Model(bmp) & clsEXIFHelper.LensModel(bmp) &
                         clsEXIFHelper.FocalLength(bmp) & clsEXIFHelper.FocalLength35(bmp) & clsEXIFHelper.ShutterSpeed(bmp) &
                         clsEXIFHelper.Aperture(bmp) & clsEXIFHelper.ISO(bmp) & clsEXIFHelper.LightSource(bmp) &
                         clsEXIFHelper.Contrast(bmp) & clsEXIFHelper.WhiteBalance(bmp))
            Assert.Equal(-1, clsEXIFHelper.Orientation(bmp))
            Assert.Equal(-1S, clsEXIFHelper.PictureOrientation(bmp))
            Assert.Null(clsEXIFHelper.FlashMode(bmp))
            Assert.Equal(Size.Empty, clsEXIFHelper.PictureDimensions(bmp))
            ' PictureWidth still gives 480 on this sample while PictureDimensions gives
            ' Size.Empty. So the two readers do not agree when the tags are missing.
            Assert.Equal(480, clsEXIFHelper.PictureWidth(bmp))
        End Using
    End Sub

    <Fact> Public Sub RotateRightThenLeftTurnsThePictureAndKeepsTheTags()
        Dim sTarget As String = Path.Combine(sDir, "landscape.jpg")
        ' The rotation writes the turned picture over landscape.jpg. Rotating 90 turns 640x480
        ' into 480x640, and afterwards the orientation tag must read 1 with the dimension tags
        ' swapped.
        Assert.True(clsEXIFHelper.RotateSynchJPEG(TempCopy("landscape.jpg"), sTarget, EncoderValue.TransformRotate90, True))
        Using bmp As Bitmap = Photo("landscape.jpg")
            Assert.Equal(New Size(480, 640), bmp.Size)
            ' the orange top of the gradient is now on the right
            Assert.True(bmp.GetPixel(475, 320).R > 200 AndAlso bmp.GetPixel(4, 320).R < 60)
            Assert.Equal(1, clsEXIFHelper.Orientation(bmp))
            Assert.Equal(New Size(480, 640), clsEXIFHelper.PictureDimensions(bmp))
        End Using
        ' The fresh copy is now of the already rotated file. Rotating it 270 more brings it back
        ' to 640x480, with the orange band at the top again.
        Assert.True(clsEXIFHelper.RotateSynchJPEG(TempCopy("landscape.jpg"), sTarget, EncoderValue.TransformRotate270, True))
        Using bmp As Bitmap = Photo("landscape.jpg")
            Assert.Equal(New Size(640, 480), bmp.Size)
            Assert.True(bmp.GetPixel(320, 4).R > 200 AndAlso bmp.GetPixel(320, 475).R < 60)
            Assert.Equal(New Size(640, 480), clsEXIFHelper.PictureDimensions(bmp))
            ' The camera, author and date checks show that two rewrites kept the other tags.
            Assert.Equal("Canon", clsEXIFHelper.EquipMake(bmp))
            Assert.Equal("Canon EOS 500D", clsEXIFHelper.EquipModel(bmp))
            Assert.Equal("Jane Doe", clsEXIFHelper.Author(bmp))
            Assert.Equal(New Date(2013, 5, 3, 14, 22, 10), clsEXIFHelper.PictureTakenDate(bmp))
        End Using
    End Sub

    <Fact> Public Sub SynchEXIFSetsOrientationAndSizeWithoutTouchingThePicture()
        Dim cBefore As Color
        Using bmp As Bitmap = Photo("turned.jpg")
            ' The pixel is read and the Bitmap closed before SynchEXIF rewrites turned.jpg. The
            ' comparison below then shows that only tags changed.
            cBefore = bmp.GetPixel(100, 100)
        End Using
        ' turned.jpg starts with orientation 6. After the synch it must read 1, with the dimension
        ' tags set to the picture's own 640x480.
        Assert.True(clsEXIFHelper.SynchEXIF(TempCopy("turned.jpg"), Path.Combine(sDir, "turned.jpg"), True))
        Using bmp As Bitmap = Photo("turned.jpg")
            Assert.Equal(1, clsEXIFHelper.Orientation(bmp))
            Assert.Equal(New Size(640, 480), clsEXIFHelper.PictureDimensions(bmp))
            Assert.Equal(cBefore, bmp.GetPixel(100, 100))
            ' A tag unrelated to orientation and size survives the synch.
            Assert.Equal("NIKON D90", clsEXIFHelper.Model(bmp))
        End Using
    End Sub

    <Fact> Public Sub SaveJpegPhotoKeepsTheExifOfThePhotoItReplaces()
        Dim sTarget As String = Path.Combine(sDir, "landscape.jpg")
        Using bmp As Bitmap = Photo("landscape.jpg")
            Using g As Graphics = Graphics.FromImage(bmp)
                ' A white 100x100 square in the top-left corner marks the edited pixels.
                g.FillRectangle(Brushes.White, 0, 0, 100, 100)
            End Using
            ' The bitmap is saved over the very file it was loaded from, with overwrite on and
            ' quality 90.
            Assert.True(clsEXIFHelper.SaveJpegPhoto(bmp, sTarget, True, 90))
            Assert.Equal(640, bmp.Width) ' not disposed
        End Using
        Using bmp As Bitmap = Photo("landscape.jpg")
            ' Pixel (50,50) lies inside the white square. A blue channel above 240 shows that the
            ' edited pixels, not the original ones, were saved.
            Assert.True(bmp.GetPixel(50, 50).B > 240)
            Assert.Equal("Jane Doe", clsEXIFHelper.Author(bmp))
            Assert.Equal("Canon EOS 500D", clsEXIFHelper.Model(bmp))
            Assert.Equal(New Date(2013, 5, 3, 14, 22, 10), clsEXIFHelper.PictureTakenDate(bmp))
        End Using
    End Sub

    <Fact> Public Sub WriterRefusesAnExistingTargetUnlessOverwriting()
        Dim sTarget As String = Path.Combine(sDir, "landscape.jpg")
        ' The target exists and overwrite is False, so the writer must return False.
        Assert.False(clsEXIFHelper.SetAuthor(TempCopy("turned.jpg"), sTarget, False, "Ann Other"))
        Assert.True(clsEXIFHelper.SetAuthor(TempCopy("landscape.jpg"), sTarget, True, "Ann Other"))
        Using bmp As Bitmap = Photo("landscape.jpg")
            Assert.Equal("Ann Other", clsEXIFHelper.Author(bmp))
            ' Camera still reads Canon after the author change, so only the one tag was replaced.
            Assert.Equal("Canon", clsEXIFHelper.Camera(bmp))
        End Using
    End Sub

    <Fact> Public Sub TheInfoObjectsReadABitmapAndLeaveItToItsOwner_AndAMissingFileIsReported()
        Using bmp As Bitmap = Photo("landscape.jpg")
            Assert.Equal("Jane Doe", New clsExtendedInfo(bmp, "").Author)
            Assert.Equal("Jane Doe", New clsExtendedInfo(bmp, "", Nothing).Author)
            Assert.Equal("Jane Doe", New exifBasicInfo(bmp).Author)
            ' The width is still readable after three info objects were built on this bitmap, so
            ' none of them disposed it.
            Assert.Equal(640, bmp.Width)
        End Using
        ' A missing file, passed by path, must raise ArgumentException.
        Assert.Throws(Of ArgumentException)(Function() New clsExtendedInfo(Path.Combine(sDir, "missing.jpg"), True, Nothing))
    End Sub

    <Fact> Public Sub TheHashTellsApartFilesThatDifferInBytesThatAreNoText()
        ' The two files differ only in one byte, 0xFE versus 0xFF. Text decoded as UTF-8 would
        ' turn both into the same replacement character, so differing hashes show the hash sees
        ' the raw bytes.
        File.WriteAllBytes(Path.Combine(sDir, "a.jpg"), {&H41, &HFE, &H42})
        File.WriteAllBytes(Path.Combine(sDir, "b.jpg"), {&H41, &HFF, &H42})
        Dim oA As New photoHelper With {.PicturePath = Path.Combine(sDir, "a.jpg")}
        Dim oB As New photoHelper With {.PicturePath = Path.Combine(sDir, "b.jpg")}
        Assert.NotEqual(oA.Hash, oB.Hash)
    End Sub

    <Fact> Public Sub QualityTableMapsLuminanceSumsToQualities()
        Dim cTable As SortedDictionary(Of Integer, Integer) = clsEXIFHelper.JpegQualityTable
        ' The keys are sums of a luminance quantization table's 64 entries. At quality 100 every
        ' entry scales to 1, giving 64. At 75 the sum, 1858, is about half of 3688.
        Assert.Equal(50, cTable(3688)) ' the IJG base luminance table
        Assert.Equal(75, cTable(1858))
        Assert.Equal(100, cTable(64))
        Using bmp As Bitmap = Photo("landscape.jpg")
            Assert.Equal(100, clsEXIFHelper.GetJPEGQuality(bmp, cTable)) ' Mono gives no luminance table
        End Using
    End Sub

End Class
