Imports System.IO
Imports Xunit

''' <summary>
''' The ~PHelp copy is written only after the window has started, so the final assertion checks what
''' the exit path removes rather than anything done while loading.
''' </summary>
Public Class MainWindowTests
    <Fact> Public Sub StartsAndTheExitButtonClearsTheTempCopies()
        Dim sTemp As String = Path.Combine(Path.GetTempPath(), "~PHelp999.jpg")
        Dim f = MainWindow.Start()
        Assert.True(f.Visible)  ' a failing Load closes the window
        File.Copy(Path.Combine(MainWindow.sData, "landscape.jpg"), sTemp, True)
        MainWindow.Raise(MainWindow.Ctl(Of PictureBox)(f, "picExit"))
        ' DoEvents drains pending messages, so any close the exit handler started has finished
        ' before Visible is read.
        Application.DoEvents()
        Assert.False(f.Visible)
        Assert.False(File.Exists(sTemp))
    End Sub

    <Fact> Public Sub HoveringAToolButtonShowsItsHelp()
        Dim f = MainWindow.Start()
        ' Each MouseEnter replaces lbToolHelp's text, so the second check shows that the label
        ' follows the last button hovered.
        MainWindow.Raise(MainWindow.Ctl(Of PictureBox)(f, "picSynchEXIF"), "MouseEnter")
        Assert.StartsWith("Synchronize EXIF Data", MainWindow.Ctl(Of Label)(f, "lbToolHelp").Text)
        MainWindow.Raise(MainWindow.Ctl(Of PictureBox)(f, "picRemEXIF"), "MouseEnter")
        Assert.StartsWith("Remove EXIF Data", MainWindow.Ctl(Of Label)(f, "lbToolHelp").Text)
        f.Close()
    End Sub
End Class
