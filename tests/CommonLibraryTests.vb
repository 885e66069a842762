Imports Xunit
Imports CommonLibrary

''' <summary>
''' Drives clsDirScan and picInformer only through their callbacks, over real files on disk.
''' </summary>
Public Class CommonLibraryTests
    ''' <summary>
    ''' Resolved from the base directory so the sample photos next to the test assembly are found
    ''' whatever the working directory is.
    ''' </summary>
    Private Shared ReadOnly sData As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")

    ' A folder with photos named in mixed case, a non-photo file and a subfolder with one more photo.
    Private Shared Function PhotoFolder() As String
        ' A fresh GUID-named folder per call keeps tests from sharing files; each caller deletes
        ' it in its Finally.
        Dim sRoot As String = IO.Path.Combine(IO.Path.GetTempPath(), "dirscan_" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(sRoot, "sub"))
        ' Every entry, notes.txt too, is a copy of the same JPEG, so only the name decides a
        ' match; the mixed-case extensions check that matching ignores case.
        For Each sName In {"a.jpg", "B.JPG", "c.jpeg", "notes.txt", IO.Path.Combine("sub", "d.JpG")}
            IO.File.Copy(IO.Path.Combine(sData, "landscape.jpg"), IO.Path.Combine(sRoot, sName))
        Next
        Return sRoot
    End Function

    <Fact> Public Sub DirScan_ListsMatchingPhotosOnce_WithAndWithoutSubfolders()
        Dim sRoot As String = PhotoFolder()
        Try
            For Each bSubs In {False, True}
                Dim cCalls As New List(Of List(Of String))
                Dim cFolders As New List(Of String)
                Dim bCanceledSeen As Boolean = False
                ' Two masks split by a semicolon; the expected list shows both apply, each file
                ' comes back once and notes.txt is left out.
                Dim oScan As New clsDirScan(sRoot, "*.jpg;*.JPEG", bSubs,
                                            Sub(cList, bCanceled)
                                                bCanceledSeen = bCanceledSeen Or bCanceled
                                                cCalls.Add(cList)
                                            End Sub,
                                            Function(iCount, sFolder)
                                                cFolders.Add(sFolder)
                                                Return False
                                            End Function)
                oScan.GetFiles()
                Dim cExpected As New List(Of String) From {"a.jpg", "B.JPG", "c.jpeg"}
                If bSubs Then cExpected.Add(IO.Path.Combine("sub", "d.JpG"))
                Assert.False(bCanceledSeen)
                Assert.Equal(1, cCalls.Count)
                ' Sorted on both sides: only which paths come back is checked, not the order the
                ' scan finds them in.
                Assert.Equal(cExpected.Select(Function(s) IO.Path.Combine(sRoot, s)).OrderBy(Function(s) s),
                             cCalls(0).OrderBy(Function(s) s))
                ' One feedback call per folder visited: the root alone, or the root and sub.
                Assert.Equal(If(bSubs, 2, 1), cFolders.Count)
            Next
        Finally
            IO.Directory.Delete(sRoot, True)
        End Try
    End Sub

    <Fact> Public Sub DirScan_StopsWhenFeedbackCancels_AndStillCompletesOnce()
        Dim sRoot As String = PhotoFolder()
        Try
            Dim iCompleted As Integer = 0
            Dim iFolders As Integer = 0
            Dim bCanceledSeen As Boolean = False
            Dim cListSeen As List(Of String) = Nothing
            Dim oScan As New clsDirScan(sRoot, "*.jpg", True,
                                        Sub(cList, bCanceled)
                                            iCompleted += 1
                                            bCanceledSeen = bCanceled
                                            cListSeen = cList
                                        End Sub,
                                        Function(iCount, sFolder)
                                            iFolders += 1
                                            ' Returning True asks the scan to stop: the asserts
                                            ' expect it to end after the root, never visiting sub,
                                            ' while completion still runs once with bCanceled
                                            ' True.
                                            Return True
                                        End Function)
            oScan.GetFiles()
            Assert.Equal(1, iCompleted)
            Assert.True(bCanceledSeen)
            Assert.NotNull(cListSeen)
            Assert.Equal(1, iFolders)
        Finally
            IO.Directory.Delete(sRoot, True)
        End Try
    End Sub

    ' Runs picInformer on its own thread as the program does, over the sample photos, answering
    ' every row with iReply.
    Private Shared Function RunInformer(ByVal iReply As Integer, ByRef iCompleted As Integer) As List(Of EXIF_Helper.photoHelper)
        ' The first callback gets the next path, or an empty string once the queue runs out; the
        ' second receives each row and answers iReply; the third counts exits.
        Dim qFiles As New Queue(Of String)({"landscape.jpg", "turned.jpg", "no-exif.jpg"}.Select(Function(s) IO.Path.Combine(sData, s)))
        Dim cRows As New List(Of EXIF_Helper.photoHelper)
        Dim iDone As Integer = 0
        Dim oInformer As New picInformer(Function(sInit) If(qFiles.Count > 0, qFiles.Dequeue, ""),
                                         Function(oInfo)
                                             cRows.Add(oInfo)
                                             Return iReply
                                         End Function,
                                         Sub(iExit) iDone += 1)
        ' Join's 30-second limit turns a hang of PicInfoGenerator into a failed assert rather than
        ' a stuck run.
        Dim thInformer As New Threading.Thread(AddressOf oInformer.PicInfoGenerator)
        thInformer.Start()
        Assert.True(thInformer.Join(30000))
        ' VB lambdas cannot capture a ByRef parameter, so the count is kept in iDone and copied
        ' out here.
        iCompleted = iDone
        Return cRows
    End Function

    <Fact> Public Sub PicInformer_SendsEachPhotosInfo_UntilNoneIsLeft()
        Dim iCompleted As Integer
        ' TrUnDecided keeps the informer going: one row per queued file in queue order, the photo
        ' without Exif included, then one exit call.
        Dim cRows As List(Of EXIF_Helper.photoHelper) = RunInformer(TRISTATE.TrUnDecided, iCompleted)
        Assert.Equal(1, iCompleted)
        Assert.Equal({"landscape.jpg", "turned.jpg", "no-exif.jpg"}, cRows.Select(Function(o) o.picName))
        ' Values read from the files' Exif: orientation 1 for the first sample, 6 for the turned
        ' one.
        Assert.Equal(New Date(2013, 5, 3, 14, 22, 10), cRows(0).PictureDate)
        Assert.Equal(1S, cRows(0).PictureOrientation)
        Assert.Equal(6S, cRows(1).PictureOrientation)
    End Sub

    ''' <summary>
    ''' TrFalse and TrTrue both stop the informer after the first row, yet the exit callback still
    ''' runs once.
    ''' </summary>
    <Theory>
    <InlineData(TRISTATE.TrFalse)>
    <InlineData(TRISTATE.TrTrue)>
    Public Sub PicInformer_StopsOnDoneOrCancel(ByVal eReply As TRISTATE)
        Dim iCompleted As Integer
        Assert.Single(RunInformer(eReply, iCompleted))
        Assert.Equal(1, iCompleted)
    End Sub
End Class
