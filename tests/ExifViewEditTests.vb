Imports System.IO
Imports ExifUtils.Exif
Imports ExifUtils.Exif.IO
Imports Photo_Helper
Imports clsEXIFHelper = EXIF_Helper.clsEXIFHelper
Imports Xunit

''' <summary>
''' View all Exif (fExifInfo), edit one entry (fExifEdit) and the Ascii tag writer behind set date /
''' title / author. The dialogs are opened by the main window's own handlers and driven
''' from a timer while they are shown modally.
''' </summary>
Public Class ExifViewEditTests
    Implements IDisposable

    ''' <summary>
    ''' A new folder holding copies of every sample jpg. The ShowFolder calls below wait for 4 rows
    ''' from it.
    ''' </summary>
    Private ReadOnly sDir As String = MainWindow.PhotoFolder()
    ''' <summary>
    ''' Start clears the default instance first, so each test works with a new main window.
    ''' </summary>
    Private ReadOnly f As photoHelper = MainWindow.Start()
    ''' <summary>
    ''' A snapshot of the ~PHM files that exist before the test, so cleanup deletes only the ones
    ''' this test made.
    ''' </summary>
    Private ReadOnly lstTemp As New List(Of String)(Directory.GetFiles(Path.GetTempPath, "~PHM*"))

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Close()
        ' Pumping after Close lets the window's handlers run and release the photos before the
        ' folder is deleted.
        Application.DoEvents()
        Directory.Delete(sDir, True)
        ' The program leaves its ~PHM working copies in the temp folder
        For Each sFile As String In Directory.GetFiles(Path.GetTempPath, "~PHM*").Except(lstTemp)
            File.Delete(sFile)
        Next
    End Sub

    Private Shared Function Rows(ByVal oInfo As fExifInfo) As Dictionary(Of String, String)
        ' Maps each tag name to its value column. ToDictionary throws on a repeated name, so every
        ' listed tag name must be unique.
        Return oInfo.lstExifProps.Items.Cast(Of ListViewItem).ToDictionary(Function(x) x.Text, Function(x) x.SubItems(1).Text)
    End Function

    <Fact> Public Sub ViewAllExifListsEveryTag()
        MainWindow.ShowFolder(f, sDir, 4)
        ' SelectPhoto waits until the picture box's Tag holds this file's info. Opening the Exif
        ' dialog before that point could show the wrong photo.
        MainWindow.SelectPhoto(f, Path.Combine(sDir, "landscape.jpg"))
        Dim dicRows As Dictionary(Of String, String) = Nothing
        Dim sTaken As String = ""
        ' The action is registered before the click because the dialog is modal. Raise does not
        ' return until it closes, and the timer ticks run inside its message loop.
        MainWindow.WhenShown(Of fExifInfo)(Sub(oInfo)
                                               dicRows = Rows(oInfo)
                                               sTaken = oInfo.lbTakenDate.Text
                                               ' Closing from inside the action ends the modal
                                               ' loop, so the Raise below returns.
                                               MainWindow.Raise(oInfo.picClose)
                                           End Sub)
        MainWindow.Raise(MainWindow.Ctl(Of PictureBox)(f, "picExifInfo"))
        MainWindow.DialogsDone()
        ' The label shows the date in the raw Exif form with colons. The helper instead parses it
        ' to a Date.
        Assert.Equal("PHOTO TAKEN ON:  2013:05:03 14:22:10", sTaken)
        Assert.Equal("Canon", dicRows("Make"))
        Assert.Equal("Canon EOS 500D", dicRows("Model"))
        Assert.Equal("1", dicRows("Orientation"))
        Assert.Equal("Jane Doe", dicRows("Artist"))
        Assert.Equal("Harbour at dusk", dicRows("Image Description"))
        Assert.Equal("1/125", dicRows("Exposure Time"))
        ' Values appear as stored: the aperture as the rational 56/10 and the flash as the number
        ' 25. Only the 35mm focal length gets a "mm" suffix.
        Assert.Equal("56/10", dicRows("F Number"))
        Assert.Equal("200", dicRows("ISO Speed Ratings"))
        Assert.Equal("Daylight", dicRows("Light Source"))
        Assert.Equal("25", dicRows("Flash"))
        Assert.Equal("50/1", dicRows("Focal Length"))
        Assert.Equal("80 mm", dicRows("Focal Length In 35mm Film"))
        Assert.Equal("640", dicRows("Pixel X Dimension"))
        Assert.Equal("EF50mm f/1.8 II", dicRows("Lens Model"))
        ' The row count equals the number of entries ExifReader reads from the file, so every tag
        ' is listed.
        Assert.Equal(ExifReader.GetExifData(Path.Combine(sDir, "landscape.jpg")).Count, dicRows.Count)
    End Sub

    ''' <summary>In the shown fExifInfo: selects the row alone, as a click does, and clicks the edit button; oEdit drives the editor.</summary>
    Private Sub EditRow(ByVal oInfo As fExifInfo, ByVal sRow As String, ByVal oEdit As Action(Of fExifEdit))
        ' Clearing first makes the named row the only selection, which the edit button works on.
        oInfo.lstExifProps.SelectedItems.Clear()
        oInfo.lstExifProps.Items.Cast(Of ListViewItem).First(Function(x) x.Text = sRow).Selected = True
        ' The editor opens modally inside fExifInfo's own modal loop. Its timer still ticks there,
        ' so the nested action runs.
        MainWindow.WhenShown(oEdit)
        MainWindow.Raise(oInfo.picExifEdit)
    End Sub

    <Fact> Public Sub EditingATagWritesItAndCancelLeavesTheFileAlone()
        Dim sPath As String = Path.Combine(sDir, "landscape.jpg")
        MainWindow.ShowFolder(f, sDir, 4)
        MainWindow.SelectPhoto(f, sPath)
        Dim dicRows As Dictionary(Of String, String) = Nothing
        Dim byBeforeCancel() As Byte = Nothing
        MainWindow.WhenShown(Of fExifInfo)(
            Sub(oInfo)
                ' Each kind of tag has its own input and save button: txText and picSaveT for
                ' text, txValue and picSaveSV for a number, txRational and picSaveR for a
                ' rational.
                EditRow(oInfo, "Artist", Sub(oEdit)
                                             oEdit.txText.Text = "Ann Lee"
                                             MainWindow.Raise(oEdit.picSaveT)
                                         End Sub)
                EditRow(oInfo, "ISO Speed Ratings", Sub(oEdit)
                                                        oEdit.txValue.Text = "800"
                                                        MainWindow.Raise(oEdit.picSaveSV)
                                                    End Sub)
                EditRow(oInfo, "Exposure Time", Sub(oEdit)
                                                    ' The editor opens filled with the tag's current
                                                    ' value.
                                                    Assert.Equal("1/125", oEdit.txRational.Text)
                                                    oEdit.txRational.Text = "1/60"
                                                    MainWindow.Raise(oEdit.picSaveR)
                                                End Sub)
                ' These rows are read after the three saves, from the list the dialog reloaded.
                dicRows = Rows(oInfo)
                ' The bytes are taken after the saves and before the cancelled edit. The later
                ' comparison then shows the cancel wrote nothing.
                byBeforeCancel = File.ReadAllBytes(sPath)
                EditRow(oInfo, "Model", Sub(oEdit)
                                            oEdit.txText.Text = "Other"
                                            MainWindow.Raise(oEdit.picCancel)
                                        End Sub)
                MainWindow.Raise(oInfo.picClose)
            End Sub)
        MainWindow.Raise(MainWindow.Ctl(Of PictureBox)(f, "picExifInfo"))
        MainWindow.DialogsDone()
        ' The reloaded list, the file and the main window's labels show the new values
        Assert.Equal("Ann Lee", dicRows("Artist"))
        Assert.Equal("800", dicRows("ISO Speed Ratings"))
        Assert.Equal("1/60", dicRows("Exposure Time"))
        Assert.Equal(byBeforeCancel, File.ReadAllBytes(sPath))
        Using bmp As New Bitmap(sPath)
            Assert.Equal("Ann Lee", clsEXIFHelper.Author(bmp))
            Assert.Equal("800", clsEXIFHelper.ISO(bmp))
            Assert.Equal("1/60s", clsEXIFHelper.ShutterSpeed(bmp))
            Assert.Equal("Canon EOS 500D", clsEXIFHelper.Model(bmp))
            Assert.Equal(New Size(640, 480), bmp.Size)
        End Using
        Assert.Equal("Ann Lee", MainWindow.Ctl(Of Label)(f, "lbAuthor").Text)
        ' The ISO label shows the new value in its "ISO-" form.
        Assert.Equal("ISO-800", MainWindow.Ctl(Of Label)(f, "lbISO").Text)
    End Sub

    <Fact> Public Sub TheAsciiTagWriterReplacesOrAddsATagAndReleasesItsInput()
        Dim sPresent As String = Path.Combine(sDir, "landscape.jpg")
        Dim sAbsent As String = Path.Combine(sDir, "no-exif.jpg")
        ' &H13B is the tag that Author reads back. It is replaced in a file that has it and added
        ' to the untagged file.
        Assert.True(f.SaveEXIFAsciiProperty(sPresent, &H13B, "Ann Lee"))
        Assert.True(f.SaveEXIFAsciiProperty(sAbsent, &H13B, "Ann Lee"))
        For Each sPath As String In {sPresent, sAbsent}
            Using bmp As New Bitmap(sPath)
                Assert.Equal("Ann Lee", clsEXIFHelper.Author(bmp))
            End Using
        Next
        Using bmp As New Bitmap(sPresent)
            ' Replacing one tag kept the description tag.
            Assert.Equal("Harbour at dusk", clsEXIFHelper.PictureDescription(bmp))
        End Using
        ' A taken date in the local format is stored in the Exif format
        Dim dTaken As New Date(2013, 1, 2, 3, 4, 5)
        ' The date goes in as the local culture's ToString text. Reading it back as the same Date
        ' shows the writer converted it to the Exif form.
        Assert.True(f.SaveEXIFAsciiProperty(sPresent, &H9003, dTaken.ToString))
        Using bmp As New Bitmap(sPresent)
            Assert.Equal(dTaken, clsEXIFHelper.PictureTakenDate(bmp))
        End Using
        ' The working copies it wrote from are closed again
        For Each sFile As String In Directory.GetFiles(Path.GetTempPath, "~PHM*").Except(lstTemp)
            ' Opening each new ~PHM file with FileShare.None throws if any handle to it is still
            ' open.
            Using New FileStream(sFile, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            End Using
        Next
    End Sub
End Class
