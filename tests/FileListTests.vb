Imports System.Drawing.Imaging
Imports System.IO
Imports Xunit

''' <summary>The main window's file list: scanning a source folder typed in txPath, cancel, sort.</summary>
Public Class FileListTests
    Implements IDisposable

    ''' <summary>
    ''' A new main window for each test. The folder below starts with only landscape.jpg.
    ''' </summary>
    Private ReadOnly f As Photo_Helper.photoHelper = MainWindow.Start()
    Private ReadOnly sDir As String = MainWindow.PhotoFolder("landscape.jpg")

    ''' <summary>
    ''' Fills sDir with photos named in mixed case, a non-photo file and a subfolder holding a
    ''' portrait photo (the landscape sample turned by the program's own rotate).
    ''' </summary>
    Public Sub New()
        ' The mixed-case .JPG and .Jpeg names must be listed like .jpg. notes.txt must not be, so
        ' the full scan finds 4 pictures, counting sub\Portrait.jpg.
        File.Copy(Path.Combine(MainWindow.sData, "turned.jpg"), Path.Combine(sDir, "Turned.JPG"))
        File.Copy(Path.Combine(MainWindow.sData, "no-exif.jpg"), Path.Combine(sDir, "NoExif.Jpeg"))
        File.WriteAllText(Path.Combine(sDir, "notes.txt"), "not a photo")
        Directory.CreateDirectory(Path.Combine(sDir, "sub"))
        ' The rotated copy is written straight into the subfolder. It is taken from the data
        ' folder, so the landscape.jpg in sDir keeps its original form.
        EXIF_Helper.clsEXIFHelper.RotateSynchJPEG(Path.Combine(MainWindow.sData, "landscape.jpg"),
                                                 Path.Combine(sDir, "sub", "Portrait.jpg"), EncoderValue.TransformRotate90, True)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Close()
        Application.DoEvents()
        Directory.Delete(sDir, True)
    End Sub

    ''' <summary>Types the folder into txPath as a user does and pumps until the status bar starts with sDone.</summary>
    Friend Shared Function Scan(ByVal f As Photo_Helper.photoHelper, ByVal sFolder As String, ByVal sDone As String) As Boolean
        ' Setting Text starts the scan as typing does. Pump gives False after 20 s, and the
        ' callers then report the status text.
        f.txPath.Text = sFolder
        Return MainWindow.Pump(Function() f.sbarExMsg.Text.StartsWith(sDone))
    End Function

    Private Function Rows() As String()
        ' Each row becomes its subitems joined by "|": name, date, orientation text and full path.
        Return f.lstFiles.Items.Cast(Of ListViewItem).Select(Function(o) String.Join("|", o.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray
    End Function

    <Fact> Public Sub ListsEachPhotoOnce_WithAndWithoutTheSubfolder()
        Assert.True(Scan(f, sDir, "Photo Analysis Completed - 4 Pictures Found"), f.sbarExMsg.Text)
        ' Dates are compared as the list shows them, in the current culture's ToString form.
        Dim sTaken As String = New Date(2013, 5, 3, 14, 22, 10).ToString
        Dim sNoExif As String = Path.Combine(sDir, "NoExif.Jpeg")
        ' NoExif.Jpeg has no taken date, so its row shows the file's creation time. The ordinal
        ' sort puts upper-case names first, so landscape.jpg comes last.
        Assert.Equal({"NoExif.Jpeg|" & File.GetCreationTime(sNoExif).ToString & "|Mismatch|" & sNoExif,
                      "Portrait.jpg|" & sTaken & "|Portrait|" & Path.Combine(sDir, "sub", "Portrait.jpg"),
                      "Turned.JPG|" & New Date(2011, 12, 24, 9, 5, 0).ToString & "|Mismatch|" & Path.Combine(sDir, "Turned.JPG"),
                      "landscape.jpg|" & sTaken & "|Landscape|" & Path.Combine(sDir, "landscape.jpg")},
                     Rows.OrderBy(Function(s) s, StringComparer.Ordinal))

        ' Clicking this label drops the subfolder and rescans, giving 3 pictures. Clicking
        ' picSubFoldersCheck below turns it back on, giving 4.
        MainWindow.Raise(f.lbSubFoldersInclude)
        Assert.True(MainWindow.Pump(Function() f.sbarExMsg.Text.StartsWith("Photo Analysis Completed - 3 Pictures Found")), f.sbarExMsg.Text)
        Assert.DoesNotContain(Rows, Function(s) s.StartsWith("Portrait.jpg"))
        MainWindow.Raise(f.picSubFoldersCheck)
        Assert.True(MainWindow.Pump(Function() f.sbarExMsg.Text.StartsWith("Photo Analysis Completed - 4 Pictures Found")), f.sbarExMsg.Text)
    End Sub

    <Fact> Public Sub AFolderThatDoesNotExistIsRefused()
        ' A missing folder clears both the path box and the list.
        Assert.True(Scan(f, Path.Combine(sDir, "missing"), "Invalid Picture Source Selected"), f.sbarExMsg.Text)
        Assert.Equal("", f.txPath.Text)
        Assert.Equal(0, f.lstFiles.Items.Count)
    End Sub

    <Fact> Public Sub CancelStopsTheScanAndSaysItWasInterrupted()
        ' The user clicks picCancel as soon as the folder walk has ended.
        AddHandler f.sbarExMsg.TextChanged, Sub()
                                                ' Cancel is clicked from the status bar's own
                                                ' TextChanged, at the moment the walk-finished
                                                ' message appears. The test then expects the
                                                ' interrupted message with 1 picture.
                                                If f.sbarExMsg.Text.StartsWith("Directory Scan Finished") Then MainWindow.Raise(f.picCancel)
                                            End Sub
        Assert.True(Scan(f, sDir, "Photo Analysis Interupted - 1 Pictures Found"), f.sbarExMsg.Text)
        ' The cancel button is hidden again once the scan stops.
        Assert.False(f.picCancel.Visible)
    End Sub

    <Fact> Public Sub DateColumnSortsChronologically_ThenReversed_ThenItsMarkGoes()
        Assert.True(Scan(f, sDir, "Photo Analysis Completed"), f.sbarExMsg.Text)
        ' The lambda re-reads the list on every call. Date.Parse uses the same culture that wrote
        ' the column.
        Dim aDates = Function() f.lstFiles.Items.Cast(Of ListViewItem).Select(Function(o) Date.Parse(o.SubItems(1).Text)).ToArray
        Dim sHeader As String = f.hdrDate.Text
        ' The first click sorts ascending, so Turned.JPG, from 2011, comes first. The second
        ' reverses the order and puts it at index 3 of 4. The third restores the header text.
        MainWindow.Raise(f.lstFiles, "ColumnClick", New ColumnClickEventArgs(1))
        Assert.Equal(aDates().OrderBy(Function(d) d), aDates())
        Assert.Equal("Turned.JPG", f.lstFiles.Items(0).Text)
        MainWindow.Raise(f.lstFiles, "ColumnClick", New ColumnClickEventArgs(1))
        Assert.Equal(aDates().OrderByDescending(Function(d) d), aDates())
        Assert.Equal("Turned.JPG", f.lstFiles.Items(3).Text)
        MainWindow.Raise(f.lstFiles, "ColumnClick", New ColumnClickEventArgs(1))
        Assert.Equal(sHeader, f.hdrDate.Text)
    End Sub

    <Fact> Public Sub NextFileNameGivesTheFirstFreeNumberedName()
        ' The counter starts at 000. Once ~PHelp000.jpg exists, the next call gives 001.
        ' GetFullPath makes the comparison independent of how the path was built.
        Dim sFirst As String = helperClasses.commLib.NextFileName(sDir, "~PHelp", ".jpg")
        Assert.Equal(Path.Combine(sDir, "~PHelp000.jpg"), Path.GetFullPath(sFirst))
        File.WriteAllText(sFirst, "")
        Assert.Equal(Path.Combine(sDir, "~PHelp001.jpg"), Path.GetFullPath(helperClasses.commLib.NextFileName(sDir, "~PHelp", ".jpg")))
    End Sub
End Class
