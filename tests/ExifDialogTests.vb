Imports System.IO
Imports clsExtendedInfo = EXIF_Helper.clsExtendedInfo
Imports clsEXIFHelper = EXIF_Helper.clsEXIFHelper
Imports Photo_Helper
Imports Xunit

''' <summary>
''' Set taken date, title and author, remove Exif: the main window's own click handler runs, and
''' the modal dialog it opens is driven from a timer tick inside the dialog's message loop.
''' </summary>
Public Class ExifDialogTests
    Implements IDisposable

    ''' <summary>
    ''' Set by Open: the main window, the temporary folder and the copied photo that Dispose clears
    ''' away; they stay Nothing when a test fails before Open.
    ''' </summary>
    Private f As photoHelper
    Private sDir As String
    Private sPhoto As String
    ' The temporary copies SaveEXIFAsciiProperty leaves behind (~PHM*) that were there before
    Private ReadOnly lOldTemps As New List(Of String)(Directory.GetFiles(Path.GetTempPath(), "~PHM*"))

    ''' <summary>
    ''' xUnit disposes the instance after each test: picExit closes the window first and DoEvents
    ''' lets its messages run; Finally deletes only ~PHM files absent at construction and sets the
    ''' photo back to Normal, since a test may leave it read-only.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If f IsNot Nothing Then MainWindow.Raise(f.picExit)  ' also clears the ~PHelp display copies
            Application.DoEvents()
        Finally
            For Each sFile As String In Directory.GetFiles(Path.GetTempPath(), "~PHM*").Except(lOldTemps)
                File.Delete(sFile)
            Next
            If sDir IsNot Nothing Then
                File.SetAttributes(sPhoto, FileAttributes.Normal)
                Directory.Delete(sDir, True)
            End If
        End Try
    End Sub

    ''' <summary>The main window showing a folder with a copy of landscape.jpg, its row selected.</summary>
    Private Sub Open()
        ' Setting txPath loads the folder; Pump's result is asserted, so a wait that never
        ' succeeds fails the test. It waits for the one photo to be listed and picCancel hidden,
        ' then for the selected row's details to reach picPhoto.Tag.
        f = MainWindow.Start()
        sDir = MainWindow.PhotoFolder("landscape.jpg")
        sPhoto = Path.Combine(sDir, "landscape.jpg")
        f.txPath.Text = sDir
        Dim lst = f.lstFiles
        Assert.True(MainWindow.Pump(Function() lst.Items.Count = 1 AndAlso Not f.picCancel.Visible))
        lst.Items(0).Selected = True
        Assert.True(MainWindow.Pump(Function() TypeOf f.picPhoto.Tag Is clsExtendedInfo AndAlso lst.Enabled))
    End Sub

    ''' <summary>
    ''' Runs oDo on the dialog of type T once it is shown (modally, by the main window); with
    ''' bEvery on each one shown until the returned timer is disposed.
    ''' </summary>
    Private Function WhenShown(Of T As Form)(ByVal oDo As Action(Of T), Optional ByVal bEvery As Boolean = False) As Timer
        ' While the main window sits in ShowDialog, Raise does not return, so the dialog is worked
        ' from a timer whose Tick runs inside the dialog's own message loop. fLast keeps one
        ' dialog from being handled twice while ticks keep coming; without bEvery the timer is
        ' disposed before oDo, so a modal opened inside oDo cannot set it off again.
        Dim tmr As New Timer With {.Interval = 50}
        Dim fLast As T = Nothing
        AddHandler tmr.Tick, Sub()
                                 Dim fDlg As T = Application.OpenForms.OfType(Of T).FirstOrDefault
                                 If fDlg Is Nothing OrElse Not fDlg.Visible OrElse fDlg Is fLast Then Return
                                 fLast = fDlg
                                 If Not bEvery Then tmr.Dispose()
                                 oDo(fDlg)
                             End Sub
        tmr.Start()
        Return tmr
    End Function

    <Fact> Public Sub SetTakenDatePicked()
        Open()
        Dim dtNew As New Date(2020, 2, 29, 8, 15, 30)
        WhenShown(Of fTakenDateSet)(Sub(d)
                                        MainWindow.Raise(d.lbSelectNew)
                                        ' The date comes from one picker and the time of day from
                                        ' the other: the date picker holds 23:00 and the time
                                        ' picker another day, yet the saved value must equal
                                        ' dtNew, so each picker's other half is ignored.
                                        d.dtpicCameraDate.Value = dtNew.Date.AddHours(23)
                                        d.dtpicCameraTime.Value = New Date(2001, 1, 1).Add(dtNew.TimeOfDay)
                                        MainWindow.Raise(d.picSave)
                                    End Sub)
        MainWindow.Raise(f.picDateTaken)
        Using bmp As New Bitmap(sPhoto)
            Assert.Equal(dtNew, clsEXIFHelper.PictureTakenDate(bmp))
        End Using
        ' Both the list row's second column and the details label must show the new date without a
        ' reload.
        Assert.Equal(dtNew.ToString, f.lstFiles.Items(0).SubItems(1).Text)
        Assert.Equal(dtNew.ToString, f.lbTakenDate.Text)
    End Sub

    Private Function Tag0x0320() As String
        ' Read with TagLib rather than the program's reader, from the first directory's entry the
        ' title is saved into; the cast fails if that entry is missing or not a string.
        Using oFile As TagLib.File = TagLib.File.Create(sPhoto)
            Dim oIFD As TagLib.IFD.IFDTag = CType(oFile.GetTag(TagLib.TagTypes.TiffIFD), TagLib.IFD.IFDTag)
            Return CType(oIFD.Structure.GetEntry(0, &H320US), TagLib.IFD.Entries.StringIFDEntry).Value
        End Using
    End Function

    Private Function TakenDate() As Date
        ' A new Bitmap on each call rereads the file after every save; Using releases it for the
        ' next write.
        Using bmp As New Bitmap(sPhoto)
            Return clsEXIFHelper.PictureTakenDate(bmp)
        End Using
    End Function

    <Fact> Public Sub SetTakenDateFromTheFileDateAndFromTheOffsetCalculator()
        Open()
        Dim dtFile As Date = CType(f.picPhoto.Tag, clsExtendedInfo).FileDate
        Dim sFileDateShown As String = ""
        WhenShown(Of fTakenDateSet)(Sub(d)
                                        MainWindow.Raise(d.lbUseFileDate)
                                        sFileDateShown = d.lbCurrentFDate.Text
                                        MainWindow.Raise(d.picSave)
                                    End Sub)
        MainWindow.Raise(f.picDateTaken)
        Assert.Equal("(" & dtFile.ToString & ")", sFileDateShown)
        ' The file date is saved without its fraction of a second: a file time ending in .750
        ' seconds reads back ending in .000.
        Assert.Equal(dtFile.AddTicks(-(dtFile.Ticks Mod TimeSpan.TicksPerSecond)), TakenDate())
        ' The camera's clock ran 1 day 1:29:45 behind real time: the shift is filled from the
        ' calculator and added to the photo's current date, here the file date just saved
        Dim sOffsets As String = ""
        WhenShown(Of fTakenDateSet)(Sub(d)
                                        MainWindow.Raise(d.lbOffsetDate)
                                        ' Registered inside the outer callback, before
                                        ' picTakenDateHelp opens the calculator modally from
                                        ' within the date dialog; 12:00:00 against 10:30:15 a day
                                        ' earlier gives 1 day 1:29:45, filling the boxes as 1 1 29
                                        ' 45.
                                        WhenShown(Of fDateOffsetCalc)(Sub(c)
                                                                          c.dtpicNowDate.Value = New Date(2024, 1, 10, 12, 0, 0)
                                                                          c.dtpicCameraTime.Value = New Date(2024, 1, 9, 10, 30, 15)
                                                                          MainWindow.Raise(c.picSave)
                                                                      End Sub)
                                        MainWindow.Raise(d.picTakenDateHelp)
                                        sOffsets = String.Join(" ", {d.cmbDays.Text, d.cmbHours.Text, d.cmbMinutes.Text, d.cmbSeconds.Text})
                                        MainWindow.Raise(d.picSave)
                                    End Sub)
        Dim dtBefore As Date = TakenDate()
        MainWindow.Raise(f.picDateTaken)
        Assert.Equal("1 1 29 45", sOffsets)
        Assert.Equal(dtBefore.Add(New TimeSpan(1, 1, 29, 45)), TakenDate())
    End Sub

    <Fact> Public Sub AReadOnlyPhotoIsRefusedWithTheProgramsMessage()
        Open()
        File.SetAttributes(sPhoto, FileAttributes.ReadOnly)
        Dim lShown As New List(Of String)
        ' Closes fTakenDateSet should it open; since lShown must hold only the two messages, the
        ' date dialog is expected never to open for a read-only file.
        Dim tmrDate As Timer = WhenShown(Of fTakenDateSet)(Sub(d)
                                                               lShown.Add("fTakenDateSet")
                                                               d.Close()
                                                           End Sub)
        ' With bEvery each message box is handled, and only the text before the first carriage
        ' return is kept, so further lines of the message do not matter.
        Dim tmrMsg As Timer = WhenShown(Of fCustomMsg)(Sub(m)
                                                           lShown.Add(m.lbDragBar.Text & ": " & m.lbMsg01.Text.Split(ChrW(13))(0))
                                                           m.Close()
                                                       End Sub, True)
        MainWindow.Raise(f.picDateTaken)
        MainWindow.Raise(f.picRemEXIF)
        tmrDate.Dispose()
        tmrMsg.Dispose()
        Assert.Equal({"FILE ACCESS ERROR: File Access Error (2195)", "FILE ACCESS ERROR: File Access Error (2195)"}, lShown)
        ' The taken date is still the sample's own, so neither refused action touched the file.
        Assert.Equal(New Date(2013, 5, 3, 14, 22, 10), TakenDate())
    End Sub

    <Fact> Public Sub SetTitleFromBaseMonthDayYearAndPictureNumber()
        Open()
        Dim sPreview As String = ""
        WhenShown(Of fNewTitleSetup)(Sub(d)
                                         d.txTitleBase.Text = "Harbour"
                                         For Each sOption As String In {"lbUseMonth", "lbUseDay", "lbUseYear", "lbAddSequenceNo"}
                                             ' Options are labels found by name and clicked as a
                                             ' user would; with start 7 the number shows padded to
                                             ' three digits.
                                             MainWindow.Raise(MainWindow.Ctl(Of Label)(d, sOption))
                                         Next
                                         d.txStartWith.Text = "7"
                                         sPreview = d.lbTitlePreview.Text
                                         MainWindow.Raise(d.picSave)
                                     End Sub)
        MainWindow.Raise(f.picTitle)
        Assert.Equal("Harbour May 3, 2013 #007", sPreview)
        Assert.Equal(sPreview, Tag0x0320())
    End Sub

    <Fact> Public Sub TitleFullDateTakesThePartsPlaceAndTheNumberGoesOnAfterASave()
        Open()
        Dim sPreview As String = ""
        ' The second opening clicks only full date and day, yet the preview still ends in a
        ' number, so options persist between openings; the number counts on from the first save to
        ' 002, and the empty base leaves a leading space before the full date.
        For Each sOptions As String() In {New String() {"lbAddSequenceNo"}, New String() {"lbUseFullDate", "lbUseDay"}}
            WhenShown(Of fNewTitleSetup)(Sub(d)
                                             For Each sOption As String In sOptions
                                                 MainWindow.Raise(MainWindow.Ctl(Of Label)(d, sOption))
                                             Next
                                             sPreview = d.lbTitlePreview.Text
                                             MainWindow.Raise(d.picSave)
                                         End Sub)
            MainWindow.Raise(f.picTitle)
        Next
        Assert.Equal(" " & New Date(2013, 5, 3, 14, 22, 10).ToString & " #002", sPreview)
        Assert.Equal(sPreview, Tag0x0320())
    End Sub

    <Fact> Public Sub SetAuthor()
        Open()
        Dim sCurrent As String = ""
        WhenShown(Of fAuthor)(Sub(d)
                                  ' The current author shown is the sample's value before the
                                  ' change.
                                  sCurrent = d.lbCurrentAuthor.Text
                                  d.txNewAuthor.Text = "Ann Other"
                                  MainWindow.Raise(d.picSave)
                              End Sub)
        MainWindow.Raise(f.picAuthor)
        Assert.Equal("Jane Doe", sCurrent)
        Using bmp As New Bitmap(sPhoto)
            ' Read back through clsEXIFHelper and shown in the details label, so both the file and
            ' the window update.
            Assert.Equal("Ann Other", clsEXIFHelper.Author(bmp))
        End Using
        Assert.Equal("Ann Other", f.lbAuthor.Text)
    End Sub

    <Fact> Public Sub RemoveAllExifKeepsThePicture()
        Open()
        ' Confirms the prompt; afterwards the picture keeps its 640 by 480 size while every
        ' property item is gone.
        WhenShown(Of fCustomMsg)(Sub(m) MainWindow.Raise(m.picOK))
        MainWindow.Raise(f.picRemEXIF)
        Using bmp As New Bitmap(sPhoto)
            Assert.Equal(New Size(640, 480), bmp.Size)
            Assert.Empty(bmp.PropertyIdList)
        End Using
    End Sub

    <Fact> Public Sub RemoveExifChangesNothingWhenCancelledOrNotAJpeg()
        Open()
        Dim byBefore() As Byte = File.ReadAllBytes(sPhoto)
        WhenShown(Of fCustomMsg)(Sub(m) MainWindow.Raise(m.picCancel))
        MainWindow.Raise(f.picRemEXIF)
        Assert.Equal(byBefore, File.ReadAllBytes(sPhoto))
        ' After Cancel the bytes are unchanged and the status bar holds the program's cancel
        ' message.
        Assert.Equal("Operation Canceled By User (2518)", f.sbarExMsg.Text)
        ' A PNG under the photo's name: refused before the confirmation
        File.Copy(Path.Combine(MainWindow.sData, "logo.png"), sPhoto, True)
        byBefore = File.ReadAllBytes(sPhoto)
        ' The timer only confirms a message if one shows, and is disposed so it cannot act on a
        ' later dialog; the PNG's bytes must stay the same.
        Dim tmr As Timer = WhenShown(Of fCustomMsg)(Sub(m) MainWindow.Raise(m.picOK))
        MainWindow.Raise(f.picRemEXIF)
        tmr.Dispose()
        Assert.Equal(byBefore, File.ReadAllBytes(sPhoto))
        Assert.Equal("This Image Type Is Not Supported (2509)", f.sbarExMsg.Text)
    End Sub

    <Fact> Public Sub TheFlashValueShowsInTheDetailsPanel()
        Open()
        Dim lb = f.lbFlashUsed
        Assert.Equal("YES (AUTO mode)", lb.Text)
        ' PreferredWidth no larger than Width means the whole text fits without being cut.
        Assert.True(lb.Width >= lb.PreferredWidth)
    End Sub
End Class
