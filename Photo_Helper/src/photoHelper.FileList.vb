' Runs a background directory scan and a background EXIF pass for the main form. Every callback
' from those worker threads is marshalled onto the UI thread through Invoke before it touches
' controls or shared fields. The scanner thread reports progress through ScanUpdateRemote and
' finishes through ScanCompletedRemote, which can start one EXIF worker. That worker pulls paths
' with GetNextExifRemote and hands back picture data through CollectEXIFRemote, which batches new
' list rows in cFlListTemp. It ends with EXIFCompletedRemote, which flushes the batch and starts a
' timer that waits for the threads to exit, and the file also sorts, owner-draws and reloads the
' file list selection.
Imports System.Drawing.Printing
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports EXIF_Helper
Imports CommonLibrary

Partial Public Class photoHelper
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Timer tick that polls whether the scanner thread and every EXIF worker have ended; it
    ''' disables itself during the check so ticks cannot overlap, and is re-enabled only while some
    ''' thread is still alive.
    ''' </summary>
    Private Sub CheckTrClosure(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            tmrCheckThClosure.Enabled = False
            Dim bThreadOpen As Boolean = False

            'If the thread IsnNt Alive Then it has completed running
            If Not IsNothing(thFileScanner) Then bThreadOpen = thFileScanner.IsAlive
            ' Counts workers still alive, but only once the scanner has stopped, since a live
            ' scanner alone already keeps polling going.
            Dim iAnyTrFindersReady As Integer = 0
            If (Not bThreadOpen) AndAlso (Not IsNothing(thPicInformers)) Then
                For i = 0 To thPicInformers.Length - 1
                    If Not IsNothing(thPicInformers(i)) AndAlso thPicInformers(i).IsAlive Then iAnyTrFindersReady = iAnyTrFindersReady + 1
                Next
            End If

            ' From here bThreadOpen means any background thread is alive. Example: scanner done
            ' and one worker alive gives True, so the timer keeps polling; both gone gives False
            ' and polling stops.
            bThreadOpen = (bThreadOpen OrElse iAnyTrFindersReady > 0)

            'So if BOTH threads have completed, declare this directory scan finished
            If Not bThreadOpen Then FileScanner.ScanRunning = False
            'Force closure of running threads, or re-enable timer if still running
            If IsNothing(FileScanner) OrElse Now.Subtract(FileScanner.tmFinishStartTime).TotalSeconds > iWaitForExist Then KillBackThreads()
            ' Garbage collection is forced only once every background thread has ended.
            If Not bThreadOpen Then GC.Collect()
            tmrCheckThClosure.Enabled = bThreadOpen
        Catch ex As Exception
            ' On any error the timer is left running so the check is retried on the next tick.
            tmrCheckThClosure.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Aborts the scanner and each EXIF worker still alive; CheckTrClosure calls this when
    ''' FileScanner is missing or more than iWaitForExist seconds have passed since
    ''' EXIFCompletedLocal stamped tmFinishStartTime.
    ''' </summary>
    Private Sub KillBackThreads()
        Try
            If thFileScanner.IsAlive Then thFileScanner.Abort()
            For i = 0 To thPicInformers.Length - 1
                If thPicInformers(i).IsAlive Then thPicInformers(i).Abort()
            Next
        Catch ex As Exception

        End Try
    End Sub

#Region "File Scanner Code"
    ''' <summary>
    ''' Called by the scanner thread when it is done; off the UI thread it blocks on Invoke until
    ''' ScanCompletedLocal has run on the form's thread.
    ''' </summary>
    Public Sub ScanCompletedRemote(ByVal cFileList As List(Of String), ByVal bScanCanceled As Boolean)
        Try
            If Me.InvokeRequired Then
                Dim d As New clsDirScan._ScanCompleted(AddressOf ScanCompletedLocal)
                Me.Invoke(d, New Object() {cFileList, bScanCanceled})
            Else
                ScanCompletedLocal(cFileList, bScanCanceled)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ScanCompletedLocal(ByVal cFileList As List(Of String), ByVal bScanCanceled As Boolean)
        Try
            ' Stores the found list on FileScanner before ResetPreExifQueue runs; the status label
            ' count below comes from the same list.
            FileScanner.FileNames = cFileList
            'Somehow tells users when queue watching is finished
            UpdateLoaderRemote(False)
            UpdateDirLabelRemote("Directory Scan Finished - " & cFileList.Count.ToString & " Files Found")
            FileScanner.tmEndTime = Now
            FileScanner.ResetPreExifQueue()
            FileScanner.ScanRunning = False
            ' A non-empty queue hands off to the EXIF phase and returns early, leaving picCancel
            ' visible so the user can still cancel; only an empty queue hides it here.
            If FileScanner.PreEXIFQueue.Count > 0 Then StartExifInformer() : Exit Sub

            picCancel.Visible = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UpdateLoaderRemote(ByVal TurnOn As Boolean)
        Try
        Catch ex As Exception
        End Try
    End Sub


    Private Sub UpdateLoaderLocal(ByVal TurnOn As Boolean)
        Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Callable from any thread; marshals to UpdateDirLabelLocal through Invoke when needed.
    ''' </summary>
    Private Sub UpdateDirLabelRemote(ByVal DirName As String)
        Try
            If Me.InvokeRequired Then
                Dim d As New _UpdateDirLabel(AddressOf UpdateDirLabelLocal)
                Me.Invoke(d, New Object() {DirName})
            Else
                UpdateDirLabelLocal(DirName)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UpdateDirLabelLocal(ByVal DirName As String)
        Try
            Dim sTmp As String
            ' Text is shortened to its first and last 20 characters around an ellipsis only when
            ' it is over 50 characters and also longer than a tenth of the label width. Example: a
            ' 120 character path with a 600 pixel label (limit 60) becomes 20 characters, " ... ",
            ' 20 characters.
            If DirName.Length > 50 AndAlso DirName.Length > CInt(sbarExMsg.Width / 10) Then
                sTmp = DirName.Substring(0, 20) & " ... " & DirName.Substring(DirName.Length - 20)
            Else : sTmp = DirName
            End If
            sbarExMsg.Text = sTmp
            sbarExMsg.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    'This returns true if the scan was canceled and false if it has completed
    Public Function ScanUpdateRemote(ByVal iFileCount As Integer, ByVal sCurrentFolder As String) As Boolean
        ' Returns True to tell the scanner to stop; the Object that Invoke returns from
        ' ScanUpdateLocal is converted back to Boolean.
        Try
            ScanUpdateRemote = False
            If Me.InvokeRequired Then
                Dim d As New clsDirScan._SendFeedback(AddressOf ScanUpdateLocal)
                ScanUpdateRemote = Me.Invoke(d, New Object() {iFileCount, sCurrentFolder})
            Else
                ScanUpdateRemote = ScanUpdateLocal(iFileCount, sCurrentFolder)
            End If
        Catch ex As Exception
            ' Any failure, including a failed Invoke, is reported as a cancellation so the scanner
            ' is told to stop.
            ScanUpdateRemote = True
        End Try
    End Function

    Private Function ScanUpdateLocal(ByVal iFileCount As Integer, ByVal sCurrentFolder As String) As Boolean
        Try
            UpdateDirLabelRemote(sCurrentFolder)
            ' Both branches yield the current CancelScan flag, so the result is True exactly when
            ' the user asked to cancel.
            If FileScanner.CancelScan Then ScanUpdateLocal = True Else ScanUpdateLocal = FileScanner.CancelScan
        Catch ex As Exception
            ScanUpdateLocal = True
        End Try
    End Function
#End Region


#Region "EXIF Finder Code"

    ''' <summary>
    ''' Resets the pending row batch and the progress bar, then starts the workers; iExifFinders is
    ''' the highest array index, so 0 starts exactly one thread, named ExifFinder00.
    ''' </summary>
    Private Sub StartExifInformer()
        Try
            cFlListTemp = New Dictionary(Of String, ListViewItem)
            If FileScanner.PreEXIFQueue.Count > 0 Then
                ' Pixels gained per dequeued file, so the bar spans the panel when the queue
                ' drains. Example: a 400 pixel panel and 200 queued files give 2 pixels per file.
                sngPicProgRatio = pnlProgress.Width / (FileScanner.PreEXIFQueue.Count)
                sngPicWidth = 0
                picProgress.Width = 0
            End If
            Dim iExifFinders As Integer = 0
            ReDim thPicInformers(iExifFinders)
            Dim thPicInformer As picInformer
            Dim thThread As Thread
            For i = 0 To iExifFinders
                ' Each worker gets three callbacks: one to fetch the next path, one to return a
                ' file's picture data and one to report that it has stopped.
                thPicInformer = New picInformer(AddressOf GetNextExifRemote, AddressOf CollectEXIFRemote, AddressOf EXIFCompletedRemote)
                thThread = New Thread(AddressOf thPicInformer.PicInfoGenerator)
                thThread.Name = "ExifFinder" & i.ToString("00")
                thPicInformers(i) = thThread
                thPicInformers(i).Start()
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Called by a worker to pull its next path; running the dequeue on the UI thread through
    ''' Invoke serialises access to the shared queue and progress fields.
    ''' </summary>
    Public Function GetNextExifRemote(ByVal sInitValue As String) As String
        Try
            If Me.InvokeRequired Then
                Dim d As New picInformer._GetNextFile(AddressOf GetNextExifLocal)
                Return Me.Invoke(d, New Object() {sInitValue})
            Else
                Return GetNextExifLocal(sInitValue)
            End If
        Catch ex As Exception
            ' Errors return the same empty string that GetNextExifLocal returns for an exhausted
            ' queue.
            Return ""
        End Try
    End Function

    Private Function GetNextExifLocal(ByVal sInitValue As String) As String
        Try
            If FileScanner.PreEXIFQueue.Count > 0 Then
                ' Progress advances before each dequeue, so after the last file the accumulated
                ' width equals the panel width.
                sngPicWidth = sngPicWidth + sngPicProgRatio
                picProgress.Width = CInt(sngPicWidth)
                If Not picProgress.Visible Then picProgress.Visible = True
                picProgress.Width = sngPicWidth
                Return FileScanner.PreEXIFQueue.Dequeue
            Else
                picProgress.Width = 0
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Receives one file's picture data from a worker and returns iContinueEXIF as computed in
    ''' CollectExifLocal, or -1 if marshalling fails.
    ''' </summary>
    Public Function CollectEXIFRemote(ByVal oExifInfo As picInfo) As Integer
        Try
            If Me.InvokeRequired Then
                Dim d As New picInformer._SendFeedback(AddressOf CollectExifLocal)
                Return Me.Invoke(d, New Object() {oExifInfo})
            Else
                Return CollectExifLocal(oExifInfo)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Private Function CollectExifLocal(ByVal oExifInfo As picInfo) As Integer
        Try
            ' A row is created only for a non-empty path that is in neither the list nor the
            ' pending batch, keyed by full path, so a file reported twice appears once.
            If oExifInfo.PicturePath.Length > 0 AndAlso Not lstFiles.Items.ContainsKey(oExifInfo.PicturePath) AndAlso Not cFlListTemp.ContainsKey(oExifInfo.PicturePath) Then

                'Create the new listview entry
                Dim ItemNew As ListViewItem = New ListViewItem(oExifInfo.picName)
                ItemNew.Name = oExifInfo.PicturePath
                ItemNew.SubItems.Add(oExifInfo.PictureDate.ToString)
                'Especial and simple routine for checking orientation. EXIF_Helper model is more thourogh
                'Do not associate it with a physical path here, as that may invoke a synchronous process that slows this down
                Select Case oExifInfo.PictureOrientation
                    ' Orientation value 1 is decided by dimensions: 3000 wide by 4000 high is
                    ' Portrait, while a square image counts as Landscape; any other orientation
                    ' value is marked Mismatch.
                    Case Is = 1
                        If oExifInfo.PictureWidth < oExifInfo.PictureHeight Then ItemNew.SubItems.Add("Portrait") Else ItemNew.SubItems.Add("Landscape")
                    Case Else : ItemNew.SubItems.Add("Mismatch")
                End Select


                'Add the current path for later use
                ItemNew.SubItems.Add(oExifInfo.PicturePath)
                cFlListTemp.Add(ItemNew.Name, ItemNew)
                ' Rows are buffered and added through AddRange once the buffer passes 100, at the
                ' 101st pending row; whatever remains is flushed in EXIFCompletedLocal.
                If cFlListTemp.Count > 100 Then
                    Me.Cursor = Cursors.WaitCursor
                    ' Copies the dictionary values into an array because AddRange takes an array.
                    Dim cFlArray(cFlListTemp.Count - 1) As ListViewItem
                    Dim iPos As Integer = 0
                    For Each lstTmp In cFlListTemp.Values
                        cFlArray(iPos) = lstTmp
                        iPos = iPos + 1
                    Next
                    lstFiles.Items.AddRange(cFlArray)
                    ' A fresh dictionary starts the next batch; rows already flushed are still
                    ' caught as duplicates by the lstFiles.Items key check.
                    cFlListTemp = New Dictionary(Of String, ListViewItem)
                    Me.Cursor = Cursors.Default
                End If
            End If
            ' Sets the value returned to the worker: TrUnDecided while the directory scan is still
            ' running, TrFalse once it has stopped and the queue is empty, otherwise the previous
            ' value; a requested cancel overrides all of these with TrTrue.
            If FileScanner.ScanRunning Then
                FileScanner.iContinueEXIF = TRISTATE.TrUnDecided
            ElseIf FileScanner.PreEXIFQueue.Count = 0 Then
                FileScanner.iContinueEXIF = TRISTATE.TrFalse
            End If
            If FileScanner.CancelScan Then FileScanner.iContinueEXIF = TRISTATE.TrTrue
            Return FileScanner.iContinueEXIF
        Catch ex As Exception
            ' Restores the wait cursor a batch flush may have set, then returns the flag as it
            ' stands.
            Me.Cursor = Cursors.Default
            Return FileScanner.iContinueEXIF
        End Try
    End Function

    ''' <summary>
    ''' Called by a worker when it stops; marshals to EXIFCompletedLocal.
    ''' </summary>
    Public Sub EXIFCompletedRemote(ByVal iExitResult As Integer)
        Try
            If Me.InvokeRequired Then
                Dim d As New picInformer._ScanCompleted(AddressOf EXIFCompletedLocal)
                Me.Invoke(d, New Object() {iExitResult})
            Else
                EXIFCompletedLocal(iExitResult)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub EXIFCompletedLocal(ByVal iExitResult As Integer)
        Try
            ' Stamps the time that CheckTrClosure measures against iWaitForExist before aborting
            ' lingering threads, then starts that timer.
            FileScanner.tmFinishStartTime = Now
            tmrCheckThClosure.Enabled = True
            picProgress.Width = 0
            ' Flushes the rows left in the batch, at most 100, so every collected file reaches the
            ' list.
            If cFlListTemp.Count > 0 Then
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()

                Dim cFlArray(cFlListTemp.Count - 1) As ListViewItem
                Dim iPos As Integer = 0
                For Each lstTmp In cFlListTemp.Values
                    cFlArray(iPos) = lstTmp
                    iPos = iPos + 1
                Next
                lstFiles.Items.AddRange(cFlArray)
                cFlListTemp = New Dictionary(Of String, ListViewItem)
                Me.Cursor = Cursors.Default
            End If
            picCancel.Visible = False
            ' Sorting is enabled only here, after the list is complete, so column clicks during
            ' loading are ignored.
            bAllowSort = True
            If FileScanner.CancelScan Then
                UpdateDirLabelRemote("Photo Analysis Interupted - " & lstFiles.Items.Count.ToString & " Pictures Found")
            Else : UpdateDirLabelRemote("Photo Analysis Completed - " & lstFiles.Items.Count.ToString & " Pictures Found")
            End If
        Catch ex As Exception
            picCancel.Visible = False
        End Try
    End Sub

#End Region

#Region "ListView Sort Code"
    ''' <summary>
    ''' Cycles the clicked column through ascending, descending and unsorted, and a different column
    ''' starts at ascending; a trailing space is appended to the sort column's header text and Trim
    ''' removes it.
    ''' </summary>
    Private Sub lstFiles_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstFiles.ColumnClick

        Try
            If bAllowSort Then
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()

                Dim ItemSorter As ListView = CType(sender, ListView)
                Dim clmnItem As ColumnHeader = ItemSorter.Columns.Item(e.Column)
                'A column has been clicked
                If clmnItemSortColumn Is Nothing Then
                    clmnItemSortColumn = clmnItem
                    iItemSortOrder = SortOrder.Ascending
                    clmnItemSortColumn.Text = clmnItemSortColumn.Text & " "
                ElseIf clmnItem.Equals(clmnItemSortColumn) Then
                    'Same column was clicked
                    If iItemSortOrder = SortOrder.Ascending Then
                        iItemSortOrder = SortOrder.Descending
                        clmnItemSortColumn.Text = clmnItemSortColumn.Text & " "
                    ElseIf iItemSortOrder = SortOrder.Descending Then
                        iItemSortOrder = SortOrder.None
                        clmnItemSortColumn.Text = clmnItemSortColumn.Text.Trim
                    Else
                        clmnItemSortColumn = clmnItem
                        iItemSortOrder = SortOrder.Ascending
                        clmnItemSortColumn.Text = clmnItemSortColumn.Text.Trim
                        clmnItemSortColumn.Text = clmnItemSortColumn.Text & " "
                    End If
                Else
                    clmnItemSortColumn = clmnItem
                    iItemSortOrder = SortOrder.Ascending
                    clmnItemSortColumn.Text = clmnItemSortColumn.Text & " "
                End If

                ' A new comparer is built on every click so it carries the current column index
                ' and direction.
                If iItemSortOrder <> SortOrder.None Then
                    ' Create the comparer.
                    ItemSorter.ListViewItemSorter = New ListViewComparer(e.Column, iItemSortOrder)
                    ' Sort.
                    ItemSorter.Sort()
                Else
                    ItemSorter.Sorting = SortOrder.None
                    ItemSorter.Sort()
                End If

                ' Keeps a single selected row in view after rows move.
                If ItemSorter.SelectedItems.Count = 1 Then ItemSorter.SelectedItems(0).EnsureVisible()

                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            sbarExMsg.Text = ex.Message
        End Try
    End Sub


    ''' <summary>
    ''' Owner-draws each header: standard background, then a sort arrow over the left of the sort
    ''' column while sorting is allowed, then bold text one point smaller than the list font.
    ''' </summary>
    Private Sub lstFiles_DrawColumnHeader(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles lstFiles.DrawColumnHeader
        Try
            Dim ThisList As ListView = CType(sender, ListView)
            Dim format As New StringFormat
            ' Header text is always drawn left aligned.
            format.Alignment = StringAlignment.Near

            format.LineAlignment = StringAlignment.Center

            ' Draw the standard header background.
            e.DrawBackground()

            If Not IsNothing(clmnItemSortColumn) Then
                ' The sort column is matched by header text, including the trailing space the
                ' click handler adds.
                If ThisList.Columns(e.ColumnIndex).Text = clmnItemSortColumn.Text Then
                    Dim iTrWidth As Integer = e.Bounds.Width
                    If e.Bounds.Width > 40 Then iTrWidth = 40
                    ' The arrow is at most 40 pixels wide and 93 percent of the header height.
                    Dim rectTri As New Rectangle(e.Bounds.X, e.Bounds.Y, iTrWidth, e.Bounds.Height * 0.93)
                    Dim bmImage As Bitmap

                    If bAllowSort Then
                        If iItemSortOrder = SortOrder.Ascending Then
                            bmImage = My.Resources.SortAscend
                            e.Graphics.DrawImage(bmImage, rectTri)
                            ' Each My.Resources access creates a new Bitmap, so disposing it after
                            ' drawing does not affect later draws.
                            bmImage.Dispose()
                        ElseIf iItemSortOrder = SortOrder.Descending Then
                            bmImage = My.Resources.SortDescend
                            e.Graphics.DrawImage(bmImage, rectTri)
                            bmImage.Dispose()
                        End If
                    End If
                End If
            End If

            ' Draw the column headings.
            Dim hFont As New System.Drawing.Font(ThisList.Font.Name,
                                                                ThisList.Font.Size - 1, FontStyle.Bold)
            e.Graphics.DrawString(e.Header.Text, hFont,
                        Brushes.LightSlateGray, e.Bounds, format)
            hFont.Dispose() : format.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lstFiles_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) Handles lstFiles.DrawItem

        Try
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Owner-draws each cell: selected rows get a vertical gradient from light to dark slate gray
    ''' with pale turquoise text, other rows a white fill with dark slate gray text.
    ''' </summary>
    Private Sub lstFiles_DrawSubItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles lstFiles.DrawSubItem
        Try
            Dim ThisList As ListView = DirectCast(sender, ListView)

            ' Draw the default background.
            Dim bounds As Rectangle
            If e.Bounds.X = 0 Then
                bounds = New Rectangle(e.Bounds.X,
                        e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
            Else
                bounds = e.Bounds
            End If

            ' The font and brushes are created per cell and disposed before the call returns.
            Dim fnt As New Font(ThisList.Font.Name, ThisList.Font.Size, FontStyle.Regular)
            If e.Item.Selected Then
                Dim clr1 As Color = Color.LightSlateGray
                Dim clr2 As Color = Color.DarkSlateGray

                Dim br As Brush =
                    New LinearGradientBrush(bounds, clr1, clr2,
                    LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(br, bounds)
                e.Graphics.DrawString(e.SubItem.Text, fnt,
                            Brushes.PaleTurquoise, bounds)
                br.Dispose()
            Else
                Dim clr1 As Color = Color.White
                Dim br As Brush = New SolidBrush(clr1)
                e.Graphics.FillRectangle(br, bounds)
                e.Graphics.DrawString(e.SubItem.Text, fnt,
                            Brushes.DarkSlateGray, bounds)
                br.Dispose()

            End If
            fnt.Dispose()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "ListView Reselect Code"
    Private Sub lstFiles_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstFiles.KeyDown
        ' A key press or left click restarts the count of selection changes that
        ' SelectedIndexChanged accumulates for tmrReSynch.
        iSynchCount = 0
        Application.DoEvents()
    End Sub

    Private Sub lstFiles_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstFiles.KeyPress
    End Sub

    Private Sub lstFiles_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstFiles.KeyUp
        ' Down key releases are marked handled on key up.
        If e.KeyCode = Keys.Down Then e.Handled = True
    End Sub

    Private Sub lstFiles_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFiles.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then iSynchCount = 0
    End Sub

    Private Sub lstFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFiles.SelectedIndexChanged
        Try
            ' Changes are counted and the reload is left to tmrReSynch rather than done inside
            ' this event.
            iSynchCount = iSynchCount + 1
            tmrReSynch.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reloads the preview and picture details for a single selected row, keeping the list disabled
    ''' during the load; with zero or several rows selected it clears the picture and shows the
    ''' NoImage background.
    ''' </summary>
    Private Sub SynchPicSelection(ByVal bUpdateLstOrientation As Boolean)
        Dim bmPhoto As Bitmap = Nothing
        Try
            lstFiles.Enabled = False
            ToolTip1.SetToolTip(lstFiles, "")
            Me.Cursor = Cursors.WaitCursor
            ResetForm(False)
            ProcessingInfo.OriginalDate = Nothing
            ProcessingInfo.ChangeType = 0

            If lstFiles.SelectedItems.Count = 1 Then
                Dim lstTmp As ListViewItem
                lstTmp = lstFiles.SelectedItems(0)
                ' Remembers the row index in iReselect; the row's Name holds the full path set
                ' when the row was created.
                iReselect = lstTmp.Index
                Dim sFileName As String = lstTmp.Name
                ' A file that no longer exists is skipped, leaving the form in its reset state.
                If System.IO.File.Exists(sFileName) Then
                    bmPhoto = LoadPic(sFileName)
                    Application.DoEvents()
                    Dim oExifTk As New clsExtendedInfo(sFileName, True, cJQualityTable)
                    LoadPicInfo(oExifTk)
                    ' When requested, the row's date and orientation columns are refreshed from
                    ' the full read, replacing the values CollectExifLocal wrote; a taken date
                    ' with year 1700 or earlier falls back to the file date.
                    If bUpdateLstOrientation Then
                        'Need to update orientation, and may need the correct date
                        If oExifTk.TakenDate.Year > 1700 Then lstTmp.SubItems(1).Text = oExifTk.TakenDate.ToString Else lstTmp.SubItems(1).Text = oExifTk.FileDate
                        ' Same orientation rule as CollectExifLocal: value 1 decides by width
                        ' against height, anything else is Mismatch.
                        Select Case oExifTk.ExifOrientation
                            Case Is = 1
                                If oExifTk.ImageWidth < oExifTk.ImageHeight Then lstTmp.SubItems(2).Text = "Portrait" Else lstTmp.SubItems(2).Text = "Landscape"
                            Case Else : lstTmp.SubItems(2).Text = "Mismatch"
                        End Select
                    End If
                    ' The tooltip shows the row's first column and the full path.
                    ToolTip1.SetToolTip(lstFiles, lstFiles.SelectedItems(0).SubItems(0).Text & vbCrLf & vbCrLf & "File Location: " & lstFiles.SelectedItems(0).Name)
                End If
                lstTmp = Nothing
            Else
                If Not IsNothing(picPhoto.Image) Then picPhoto.Image.Dispose() : picPhoto.Image = Nothing
                picPhoto.BackgroundImage = My.Resources.NoImage
            End If

            Application.DoEvents()
            Me.Cursor = Cursors.Default
            lstFiles.Enabled = True
            lstFiles.Focus()
        Catch ex As Exception
            lstFiles.Enabled = True
            sbarExMsg.Text = ex.Message
            Me.Cursor = Cursors.Default
        Finally
            ' The bitmap LoadPic returned is disposed on every path, errors included.
            If Not IsNothing(bmPhoto) Then bmPhoto.Dispose() : bmPhoto = Nothing
        End Try

    End Sub

#End Region


End Class
