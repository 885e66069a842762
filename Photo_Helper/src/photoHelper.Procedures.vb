' Loads a chosen photo into the picture box and fills the info labels from its Exif data. It also
' rewrites photo files on disk: rotation, Exif sync, date taken, title/description and author.
' Each rewrite follows the same order. It makes a temp backup of the file and checks it by MD5
' hash. It makes a second temp work copy and passes that copy and the original path to a
' clsEXIFHelper routine. On success it refreshes the selection; on failure it restores the
' original from the backup. Every temp file uses the "~PHelp" prefix with ".jpg", which ClearTemp
' later deletes.
Imports System.IO
Imports ExifUtils
Imports ExifUtils.Exif
Imports System.Text.RegularExpressions
Imports System.Drawing.Imaging

Partial Public Class photoHelper
    Inherits System.Windows.Forms.Form


#Region "Procedures"

#Region "Picture Functions"

    ''' <summary>
    ''' Only sets label text and never clears it, except for the make and model labels. Labels this
    ''' method skips keep their previous text, so the form is expected to be reset first; ResetForm
    ''' clears all of them. Any exception ends the method silently, leaving the labels after the
    ''' failing step unchanged.
    ''' </summary>
    Private Sub LoadPicInfo(ByVal tExifInfo As EXIF_Helper.clsExtendedInfo)
        'load exif data
        Dim eData As ExifPropertyCollection
        Try

            ' A missing file gives an empty property collection, so every Contains test below is
            ' False and those labels are skipped.
            If File.Exists(tExifInfo.FullPath) Then
                eData = ExifUtils.Exif.IO.ExifReader.GetExifData(tExifInfo.FullPath)
            Else
                eData = New ExifUtils.Exif.ExifPropertyCollection
            End If

            'image dimensions
            If eData.Contains(ExifTag.PixelXDimension) AndAlso eData.Contains(ExifTag.PixelYDimension) Then
                ' Both Exif pixel dimensions must be positive. A 4000 x 0 pair leaves
                ' lbExifDimensions unchanged.
                If eData(ExifTag.PixelXDimension).Value > 0 AndAlso eData(ExifTag.PixelYDimension).Value > 0 Then
                    Me.lbExifDimensions.Text = eData(ExifTag.PixelXDimension).Value.ToString & " x " & eData(ExifTag.PixelYDimension).Value.ToString
                End If
            End If
            ' The Exif sizes above and these sizes from tExifInfo are shown in separate labels, so
            ' a mismatch between them is visible.
            Me.lbPhotoDimensions.Text = tExifInfo.ImageWidth.ToString & " x " & tExifInfo.ImageHeight.ToString

            'date taken
            If tExifInfo.TakenDate.Year > 1 Then Me.lbTakenDate.Text = tExifInfo.TakenDate.ToString

            Me.lbAuthor.Text = tExifInfo.Author

            'camera rotate
            Select Case tExifInfo.ExifOrientation
                ' Only orientations 1, 6 and 8 are handled. Any other value leaves both the label
                ' text and its tooltip as they were.
                Case 1
                    Me.lbCameraPosition.Text = "TOP - LEFT"
                    Me.ToolTip1.SetToolTip(Me.lbCameraPosition, "TOP - LEFT" & vbCrLf & vbCrLf & _
                                           "This value indicates that the picture and camera rotation match and no adjustments are required.")
                Case 6
                    Me.lbCameraPosition.Text = "RIGHT - TOP"
                    Me.ToolTip1.SetToolTip(Me.lbCameraPosition, "RIGHT - TOP" & vbCrLf & vbCrLf & _
                                                                "Picture has been taken with a camera rotated 90 degrees clockwise" & vbCrLf & _
                                                                "To display the photograph properly image needs to be rotated 90 degrees clockwise.")
                Case 8
                    Me.lbCameraPosition.Text = "LEFT - BOTTOM"
                    Me.ToolTip1.SetToolTip(Me.lbCameraPosition, "LEFT - BOTTOM" & vbCrLf & vbCrLf & _
                                                                "Picture has been taken with a camera rotated 90 degrees counter clockwise" & vbCrLf & _
                                                                "To display the photograph propely image needs to be rotate 90 degrees counter clockwise.")
            End Select

            ' These lookups show an empty text when the tag is not present in eData.
            Me.lbCamera.Text = If(eData.Contains(ExifTag.EquipMake), eData(ExifTag.EquipMake).DisplayValue, "")
            Me.lbModel.Text = If(eData.Contains(ExifTag.EquipModel), eData(ExifTag.EquipModel).DisplayValue, "")
            Me.lbShutter.Text = tExifInfo.ShutterSpeed
            Me.lbAperture.Text = tExifInfo.Aperture
            ' The prefix is added only when there is a value, so "200" becomes "ISO-200" and an
            ' empty ISO leaves the label as it was.
            If tExifInfo.ISO.Length > 0 Then Me.lbISO.Text = "ISO-" & tExifInfo.ISO

            'Flash
            If eData.Contains(ExifTag.Flash) Then
                ' Maps the numeric Exif Flash value to text; for example, 25 shows "YES (AUTO
                ' mode)". Values 5 and 7, and any value not listed, leave lbFlashUsed with its
                ' earlier text.
                Select Case CInt(eData(ExifTag.Flash).Value)
                    Case 0
                        Me.lbFlashUsed.Text = "NO"
                    Case 1
                        Me.lbFlashUsed.Text = "YES"
                    Case 5, 7
                        'do nothing
                    Case 9
                        Me.lbFlashUsed.Text = "YES (Compulsory flash mode)"
                    Case 13
                        Me.lbFlashUsed.Text = "YES (Compulsory flash mode)"
                    Case 15
                        Me.lbFlashUsed.Text = "YES (Compulsory flash mode)"
                    Case 16
                        Me.lbFlashUsed.Text = "NO (Compulsory flash mode)"
                    Case 24
                        Me.lbFlashUsed.Text = "NO (AUTO mode)"
                    Case 25
                        Me.lbFlashUsed.Text = "YES (AUTO mode)"
                    Case 29
                        Me.lbFlashUsed.Text = "YES (AUTO mode)"
                    Case 31
                        Me.lbFlashUsed.Text = "YES (AUTO mode)"
                    Case 32
                        Me.lbFlashUsed.Text = "No flash function"
                    Case 65
                        Me.lbFlashUsed.Text = "YES (Red-Eye reduction mode)"
                    Case 69
                        Me.lbFlashUsed.Text = "YES (Red-Eye reduction mode)"
                    Case 71
                        Me.lbFlashUsed.Text = "YES (Red-Eye reduction mode)"
                    Case 73
                        Me.lbFlashUsed.Text = "YES (Red-Eye reduction mode)"
                    Case 77
                        Me.lbFlashUsed.Text = "YES (Red-Eye reduction mode)"
                    Case 79
                        Me.lbFlashUsed.Text = "YES (Red-Eye reduction mode)"
                    Case 89
                        Me.lbFlashUsed.Text = "YES (AUTO/Red-Eye reduction mode)"
                    Case 93
                        Me.lbFlashUsed.Text = "YES (AUTO/Red-Eye reduction mode)"
                    Case 95
                        Me.lbFlashUsed.Text = "YES (AUTO/Red-Eye reduction mode)"
                    Case Else
                        'do nothing
                End Select
            End If

            ' Unlike the make and model lookups, these index eData without a Contains check. If an
            ' index throws, the Catch ends the method and every label from here down keeps its
            ' earlier text.
            Me.lbLightSource.Text = eData(ExifTag.LightSource).DisplayValue
            Me.lbFocalLength.Text = tExifInfo.FocalLength
            ' A 35 mm value displayed as "0 mm" is treated as absent, and the label is left
            ' unchanged.
            If eData(ExifTag.Fnumber35mm).DisplayValue <> "0 mm" Then Me.lb35FocalLenght.Text = eData(ExifTag.Fnumber35mm).DisplayValue
            Me.lbContrast.Text = eData(ExifTag.Contrast).DisplayValue
            Me.lbWhiteBalance.Text = eData(ExifTag.WhiteBalance).DisplayValue


            Me.lbDescription.Text = eData(ExifTag.ImageDescription).DisplayValue
            Me.lbTitle.Text = tExifInfo.Title


        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    ''' <summary>
    ''' Toggles the photo panel between landscape and portrait, using Top = 50 as the state. The two
    ''' branches must keep different Top values or the toggle stops switching. The picture box
    ''' stays 20 px smaller than the panel, as in SetPicPanel.
    ''' </summary>
    Private Sub panPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles panPhoto.Click
        Try
            With Me.panPhoto
                If .Top = 50 Then
                    .Top = 100
                    .Left = 388
                    .Width = 360
                    .Height = 260
                    .BackgroundImage = My.Resources.PhotoPanelLandscape
                Else
                    .Top = 50
                    .Left = 438
                    .Width = 260
                    .Height = 360
                    .BackgroundImage = My.Resources.PhotoPanelPortrait
                End If
                Me.picPhoto.Size = New Size(.Width - 20, .Height - 20)
            End With

        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Shows the photo at sPath in picPhoto, sizes the panel to the photo's orientation, and stores
    ''' a clsExtendedInfo for the photo in picPhoto.Tag. The bitmap is loaded from a temp copy, so
    ''' the original file is not held open by Bitmap.FromFile. Returns the loaded bitmap, which the
    ''' caller then owns. The picture box keeps its own clone. On any failure the function returns
    ''' Nothing and picPhoto shows the NoImage background.
    ''' </summary>
    Private Function LoadPic(ByVal sPath As String) As Bitmap
        Dim bmpSized As Bitmap
        Dim PicStream As FileStream
        Try
            ' The previous image is disposed before it is replaced, releasing its memory and any
            ' file it holds.
            If Not IsNothing(Me.picPhoto.Image) Then
                Me.picPhoto.Image.Dispose()
                Me.picPhoto.Image = Nothing
            End If
            ' The wait background is set and DoEvents runs so it is painted before the slower copy
            ' and decode start.
            Me.picPhoto.BackgroundImage = My.Resources.WaitBack
            Application.DoEvents()
            ' The Replace collapses any doubled backslash in the joined temp path into one. This
            ' temp copy is not deleted here; ClearTemp removes it later by its "~PHelp*.jpg"
            ' pattern.
            Dim tFile = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg").Replace("\\", "\")
            File.Copy(sPath, tFile)
            Try


                ' The stream is used only for its Name. It is still opened so it can be closed on
                ' both the success and the error path.
                PicStream = File.Open(tFile, FileMode.Open, FileAccess.Read)
                ' libgdiplus (Mono) reads the Exif PropertyItems only when the image is loaded from a file.
                bmpSized = Bitmap.FromFile(PicStream.Name)
                Dim iNum = bmpSized.PropertyIdList.Count
                ' The bitmap's width and height decide the panel shape. 4000 x 3000 selects
                ' landscape (2); a square 3000 x 3000 image selects portrait (1).
                If bmpSized.Width > bmpSized.Height Then
                    Call SetPicPanel(2) 'landscape
                Else
                    Call SetPicPanel(1) 'portrait
                End If
                ' The picture box gets a clone, so it stays valid after the caller disposes the
                ' returned bitmap.
                Me.picPhoto.Image = bmpSized.Clone
                Me.picPhoto.Tag = New EXIF_Helper.clsExtendedInfo(bmpSized, sPath)

                PicStream.Close()
                PicStream.Dispose()
                Return bmpSized

            Catch exc As Exception
                'something went wrong
                Me.picPhoto.BackgroundImage = My.Resources.NoImage
                ' bmpSized is still Nothing if FromFile threw, so it is disposed only when it was
                ' actually created.
                If Not IsNothing(bmpSized) Then bmpSized.Dispose()
                If Not IsNothing(PicStream) Then
                    Try
                        PicStream.Close()
                    Catch ex As Exception
                        'do nothing
                    End Try

                    PicStream.Dispose()
                End If

            End Try
        Catch ex As Exception
            ' Reached when an error happens before the inner Try, for example in disposing the old
            ' image or copying the file. The function then returns Nothing.
            Me.picPhoto.BackgroundImage = My.Resources.NoImage
        End Try

    End Function

    ''' <summary>
    ''' Sizes panPhoto and picPhoto for orientation 2 (landscape) or any other value (portrait). The
    ''' picture box stays 20 px smaller than the panel in each direction. Top and Left are not
    ''' changed, so the Top = 50 state that panPhoto_Click toggles on is kept while the panel size
    ''' may change.
    ''' </summary>
    Private Sub SetPicPanel(ByVal iOrientation As Integer)
        Try
            With Me.panPhoto
                ' The panel is hidden during the resize so it is shown only once, at its final
                ' size and background.
                .Visible = False
                If iOrientation = 2 Then
                    .Width = 360
                    .Height = 260
                    .BackgroundImage = My.Resources.PhotoPanelLandscape
                    Me.picPhoto.Width = 340
                    Me.picPhoto.Height = 240
                Else
                    .Width = 260
                    .Height = 360
                    .BackgroundImage = My.Resources.PhotoPanelPortrait
                    Me.picPhoto.Width = 240
                    Me.picPhoto.Height = 340
                End If
                .Visible = True
            End With

        Catch ex As Exception
            'do nothing
        End Try
    End Sub

#End Region

#Region "Form Functions"
    ''' <summary>
    ''' Deletes every "~PHelp*.jpg" file in the temp folder. These are the load copies, backups and
    ''' work copies made in this file.
    ''' </summary>
    Private Sub ClearTemp()
        Try
            '  remove any left over
            Dim tDir = Path.GetTempPath
            ' The file names are collected into a list before deleting. Each delete has its own
            ' Try, so one locked or missing file does not stop the rest.
            Dim sFiles As New List(Of String)(Directory.GetFiles(tDir, "~PHelp*.jpg"))
            For Each sFile In sFiles
                Try
                    File.Delete(sFile)
                Catch ex As Exception
                    'do nothing
                End Try

            Next

        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    ''' <summary>
    ''' Clears every info label that LoadPicInfo may fill, and drops the displayed image and its
    ''' Tag. The file list is emptied only when bClearList is True.
    ''' </summary>
    Private Sub ResetForm(ByVal bClearList As Boolean)
        Try
            'Cancel the Tool Tip
            Me.ToolTip1.SetToolTip(Me.lstFiles, "")
            If bClearList Then
                Me.lstFiles.Items.Clear()
            End If

            Me.lbExifDimensions.Text = ""
            Me.lbPhotoDimensions.Text = ""
            Me.lbTakenDate.Text = ""
            Me.lbAuthor.Text = ""
            Me.lbCameraPosition.Text = ""
            Me.lbCamera.Text = ""
            Me.lbModel.Text = ""
            Me.lbShutter.Text = ""
            Me.lbAperture.Text = ""
            Me.lbISO.Text = ""
            Me.lbFlashUsed.Text = ""
            Me.lbLightSource.Text = ""
            Me.lbFocalLength.Text = ""
            Me.lb35FocalLenght.Text = ""
            Me.lbContrast.Text = ""
            Me.lbWhiteBalance.Text = ""
            Me.lbDescription.Text = ""
            Me.lbTitle.Text = ""

            Me.picPhoto.Tag = Nothing 'reset tag
            ' The image is disposed before the reference is cleared, so the bitmap's resources are
            ' released rather than just dropped.
            If Not IsNothing(Me.picPhoto.Image) Then Me.picPhoto.Image.Dispose()
            Me.picPhoto.Image = Nothing

        Catch ex As Exception
            'do nothing
        End Try
    End Sub

#End Region

#Region "Date Taken Functions"

    ''' <summary>
    ''' Returns True only when the item's Name is non-empty, names an existing file, and that file
    ''' is not read-only. Only the read-only case shows a message. An empty name, a missing file or
    ''' any exception returns False quietly.
    ''' </summary>
    Private Function ReadOnlyValidate(ByVal tItem As ListViewItem) As Boolean
        Try
            Dim bReadOnly As Boolean
            'validate selection
            Dim sName As String = tItem.Name
            bReadOnly = False
            If sName.Length > 0 Then
                If File.Exists(sName) Then
                    Dim tFIleIO As New FileInfo(sName)
                    bReadOnly = tFIleIO.IsReadOnly
                    If bReadOnly Then
                        ' The form is dimmed while the modal message is shown and restored to full
                        ' opacity afterwards. The Catch also restores opacity in case the dialog
                        ' throws.
                        Me.Opacity = 0.6
                        Dim tMsg As New fCustomMsg
                        tMsg.picOK.Visible = False
                        tMsg.lbDragBar.Text = "FILE ACCESS ERROR"
                        tMsg.lbMsg01.Text = "File Access Error" & vbCrLf & vbCrLf & _
                            "This operation is not available for Read-Only files." & vbCrLf & _
                            "If you are using a Read-Only media (CD/DVD), copy your photos to a Read-Write drive and try again."
                        tMsg.lbMsg02.Visible = False
                        tMsg.ShowDialog()
                        tMsg.Dispose()
                        Me.Opacity = 1
                        Return False
                    Else
                        'do it
                        Return True
                    End If
                Else
                    Return False
                End If
            Else
                Return False
            End If

        Catch ex As Exception
            Me.Opacity = 1
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Acts only when exactly one list item is selected; with zero or several selected it does
    ''' nothing to the files.
    ''' </summary>
    Private Sub picRotate270_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRotateSynch270.Click

        Try
            Dim tItem As ListViewItem
            If lstFiles.SelectedItems.Count = 1 Then
                'validate selection
                tItem = lstFiles.SelectedItems(0)
                If ReadOnlyValidate(tItem) Then Call Rotate270AndSynch(tItem)
            End If

            ' The sender's image is reset to the rotate-left resource whether or not the rotation
            ' ran. If the sender is not a PictureBox the cast throws, and the Catch ignores it.
            With CType(sender, PictureBox)
                .Image = My.Resources.bntRotateLeft30MOver
            End With


        Catch ex As Exception
            'do nothing
        End Try


    End Sub


    ''' <summary>
    ''' Rotates the selected photo file by 270 degrees through RotateSynchJPEG. The item's Name is
    ''' used as the file path.
    ''' </summary>
    Private Sub Rotate270AndSynch(ByVal tItem As ListViewItem)

        Dim sName As String = ""
        Dim BackupFile As String = ""
        Dim bBackupMade As Boolean = False
        Try
            Me.Cursor = Cursors.WaitCursor
            sName = tItem.Name
            If File.Exists(sName) Then
                'create backup
                BackupFile = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg").Replace("\\", "\")
                ' The backup is taken before anything touches the original and is kept in temp
                ' until ClearTemp runs. The Catch below uses it to put the original back.
                File.Copy(sName, BackupFile)
                ' If either file is missing after the copy, the hash check is skipped and
                ' bBackupMade stays False. The work continues, but the Catch will not restore
                ' anything.
                If File.Exists(sName) AndAlso File.Exists(BackupFile) Then
                    'make sure the copy operation has been successful
                    Dim sMD51 = helperClasses.commLib.MD5HashFile(sName)
                    Dim sMD52 = helperClasses.commLib.MD5HashFile(BackupFile)
                    ' Equal MD5 hashes of the original and the copy are the only test that marks
                    ' the backup as usable.
                    If sMD51 = sMD52 Then
                        'copy successful
                        bBackupMade = True
                    Else
                        bBackupMade = False
                        'backup copy error
                        Throw New ApplicationException("Backup Copy Operation Failed (1089)")
                    End If
                End If

                'the operation
                Dim tFile = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg").Replace("\\", "\")
                ' A separate work copy is passed to the helper together with the original path, so
                ' the backup copy itself is never handed to it.
                File.Copy(sName, tFile)
                'get rid of the pic so the file won't be locked
                Try
                    ' The displayed bitmap is released before the original file is rewritten, so
                    ' the image it came from is not held open during the write.
                    If Not IsNothing(Me.picPhoto.Image) Then
                        Me.picPhoto.Image.Dispose()
                        Me.picPhoto.Image = Nothing
                    End If
                    Me.picPhoto.BackgroundImage = My.Resources.WaitBack
                    Application.DoEvents()

                Catch ex As Exception
                    'do nothing
                End Try

                'run job
                If EXIF_Helper.clsEXIFHelper.RotateSynchJPEG(tFile, sName, EncoderValue.TransformRotate270, True) Then
                    'Success
                    bBackupMade = False
                    'make sure everything is consistant
                    Call Me.SynchPicSelection(True)
                Else
                    'process returned error
                    Throw New ApplicationException("Picture Transformation Failed (1097)")
                End If

            End If
            ' The cursor is reset here and again in the Catch, because the Catch skips this line.
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Restoring happens only while bBackupMade is True. A failure after the success branch
            ' has cleared the flag, such as in SynchPicSelection, leaves the rewritten file in
            ' place.
            If bBackupMade Then
                Call RestoreOriginal(BackupFile, sName)
                'make sure everything is consistant
                Call Me.SynchPicSelection(True)
            End If
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same backup, hash check, work copy and restore sequence as Rotate270AndSynch, but it passes
    ''' TransformRotate90 to RotateSynchJPEG.
    ''' </summary>
    Private Sub Rotate90AndSynch(ByVal tItem As ListViewItem)

        Dim sName As String = ""
        Dim BackupFile As String = ""
        Dim bBackupMade As Boolean = False
        Try
            Me.Cursor = Cursors.WaitCursor
            sName = tItem.Name
            If File.Exists(sName) Then
                'create backup
                BackupFile = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg").Replace("\\", "\")
                File.Copy(sName, BackupFile)
                If File.Exists(sName) AndAlso File.Exists(BackupFile) Then
                    'make sure the copy operation has been successful
                    Dim sMD51 = helperClasses.commLib.MD5HashFile(sName)
                    Dim sMD52 = helperClasses.commLib.MD5HashFile(BackupFile)
                    If sMD51 = sMD52 Then
                        'copy successful
                        bBackupMade = True
                    Else
                        bBackupMade = False
                        'backup copy error
                        Throw New ApplicationException("Backup Copy Operation Failed (1172)")
                    End If
                End If

                'the operation
                Dim tFile = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg").Replace("\\", "\")
                File.Copy(sName, tFile)
                'get rid of the pic so the file won't be locked
                Try
                    If Not IsNothing(Me.picPhoto.Image) Then
                        Me.picPhoto.Image.Dispose()
                        Me.picPhoto.Image = Nothing
                    End If
                    Me.picPhoto.BackgroundImage = My.Resources.WaitBack
                    Application.DoEvents()

                Catch ex As Exception
                    'do nothing
                End Try

                'run job
                If EXIF_Helper.clsEXIFHelper.RotateSynchJPEG(tFile, sName, EncoderValue.TransformRotate90, True) Then
                    'Success
                    bBackupMade = False
                    'make sure everything is consistant
                    Call Me.SynchPicSelection(True)
                Else
                    'process returned error
                    Throw New ApplicationException("Picture Transformation Failed (1186)")
                End If

            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            If bBackupMade Then
                Call RestoreOriginal(BackupFile, sName)
                'make sure everything is consistant
                Call Me.SynchPicSelection(True)
            End If
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same backup, work copy and restore sequence as the rotate methods, but it calls
    ''' clsEXIFHelper.SynchEXIF with the work copy and the original path, with no rotation value.
    ''' </summary>
    Private Sub SynchEXIF(ByVal tItme As ListViewItem)

        Dim sName As String = ""
        Dim BackupFile As String = ""
        Dim bBackupMade As Boolean = False
        Try
            Me.Cursor = Cursors.WaitCursor
            sName = tItme.Name
            If File.Exists(sName) Then
                'create backup
                BackupFile = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg").Replace("\\", "\")
                File.Copy(sName, BackupFile)
                If File.Exists(sName) AndAlso File.Exists(BackupFile) Then
                    'make sure the copy operation has been successful
                    Dim sMD51 = helperClasses.commLib.MD5HashFile(sName)
                    Dim sMD52 = helperClasses.commLib.MD5HashFile(BackupFile)
                    If sMD51 = sMD52 Then
                        'copy successful
                        bBackupMade = True
                    Else
                        bBackupMade = False
                        'backup copy error
                        Throw New ApplicationException("Backup Copy Operation Failed (1238)")
                    End If
                End If

                'the operation
                Dim tFile = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg").Replace("\\", "\")
                File.Copy(sName, tFile)
                'get rid of the pic so the file won't be locked
                Try
                    If Not IsNothing(Me.picPhoto.Image) Then
                        Me.picPhoto.Image.Dispose()
                        Me.picPhoto.Image = Nothing
                    End If
                    Me.picPhoto.BackgroundImage = My.Resources.WaitBack
                    Application.DoEvents()

                Catch ex As Exception
                    'do nothing
                End Try

                'run job
                If EXIF_Helper.clsEXIFHelper.SynchEXIF(tFile, sName, True) Then
                    'Success
                    bBackupMade = False
                    'make sure everything is consistant
                    Call Me.SynchPicSelection(True)
                Else
                    'process returned error
                    Throw New ApplicationException("Picture Transformation Failed (1253)")
                End If

            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            If bBackupMade Then
                Call RestoreOriginal(BackupFile, sName)
                'make sure everything is consistant
                Call Me.SynchPicSelection(True)
            End If
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the date returned by ProcessingInfo.NewDate into the photo through SetDateTaken,
    ''' using the same backup and restore steps as the rotate methods. Unlike them, it does not
    ''' release the displayed image before the write. Its Catch restores the backup but does not
    ''' call SynchPicSelection afterwards.
    ''' </summary>
    Private Sub SetNewDateTaken(ByVal tItme As ListViewItem)

        Dim sName As String = ""
        Dim BackupFile As String = ""
        Dim bBackupMade As Boolean = False
        Try
            Me.Cursor = Cursors.WaitCursor
            sName = tItme.Name
            If File.Exists(sName) Then
                'create backup
                BackupFile = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg").Replace("\\", "\")
                File.Copy(sName, BackupFile)
                If File.Exists(sName) AndAlso File.Exists(BackupFile) Then
                    'make sure the copy operation has been successful
                    Dim sMD51 = helperClasses.commLib.MD5HashFile(sName)
                    Dim sMD52 = helperClasses.commLib.MD5HashFile(BackupFile)
                    If sMD51 = sMD52 Then
                        'copy successful
                        bBackupMade = True
                    Else
                        bBackupMade = False
                        'backup copy error
                        Throw New ApplicationException("Backup Copy Operation Failed (1288)")
                    End If
                End If

                'run job
                Dim tFile = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg").Replace("\\", "\")
                File.Copy(sName, tFile)
                ' NewDate is read once, just before the helper call, so each file gets the value
                ' it returns at that moment.
                Dim tDt As DateTime = Me.ProcessingInfo.NewDate()
                If EXIF_Helper.clsEXIFHelper.SetDateTaken(tFile, sName, True, tDt) Then
                    'make sure everything is consistant
                    'set flag so the copy operation won't reverse the process
                    bBackupMade = False
                    Call Me.SynchPicSelection(True)
                Else
                    'process returned error
                    Throw New ApplicationException("Picture Transformation Failed (1303)")
                End If

            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            If bBackupMade Then
                'Need to restore original copy of the picture
                'Due to an error
                Call RestoreOriginal(BackupFile, sName)
            End If
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the title from NewTitle and the description from NewDescription through
    ''' SetTitleDescription, with the same backup and restore steps as SetNewDateTaken.
    ''' </summary>
    Private Sub SetTitle(ByVal tItme As ListViewItem)

        Dim sName As String = ""
        Dim BackupFile As String = ""
        Dim bBackupMade As Boolean = False
        Try
            Me.Cursor = Cursors.WaitCursor
            sName = tItme.Name
            If File.Exists(sName) Then
                'create backup
                BackupFile = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg").Replace("\\", "\")
                File.Copy(sName, BackupFile)
                If File.Exists(sName) AndAlso File.Exists(BackupFile) Then
                    'make sure the copy operation has been successful
                    Dim sMD51 = helperClasses.commLib.MD5HashFile(sName)
                    Dim sMD52 = helperClasses.commLib.MD5HashFile(BackupFile)
                    If sMD51 = sMD52 Then
                        'copy successful
                        bBackupMade = True
                    Else
                        bBackupMade = False
                        'backup copy error
                        Throw New ApplicationException("Backup Copy Operation Failed (1361)")
                    End If
                End If

                'run job
                Dim tFile = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg").Replace("\\", "\")
                File.Copy(sName, tFile)
                Dim tDt As DateTime = Me.ProcessingInfo.NewDate()
                If EXIF_Helper.clsEXIFHelper.SetTitleDescription(tFile, sName, True, Me.ProcessingInfo.NewTitle(), Me.ProcessingInfo.NewDescription) Then
                    ' The picture number advances only after a successful write, so a file that
                    ' fails does not use up a number.
                    If Me.ProcessingInfo.TitleUsePicNumber Then
                        'increment picture number
                        'only one call for multiple file operations
                        Call Me.ProcessingInfo.IncrementPicNumber()
                    End If
                    'make sure everything is consistant
                    'set flag so the copy operation won't reverse the process
                    bBackupMade = False
                    Call Me.SynchPicSelection(True)
                Else
                    'process returned error
                    Throw New ApplicationException("Picture Title/Description Update Failed (1379)")
                End If

            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            If bBackupMade Then
                'Need to restore original copy of the picture
                'Due to an error
                Call RestoreOriginal(BackupFile, sName)
            End If
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Writes ProcessingInfo.EnteredAuthor into the photo through SetAuthor, using the same backup,
    ''' work copy and restore sequence as SetNewDateTaken.
    ''' </summary>
    Private Sub SetAuthor(ByVal tItme As ListViewItem)
        Dim sName As String = ""
        Dim BackupFile As String = ""
        Dim bBackupMade As Boolean = False

        Try
            Me.Cursor = Cursors.WaitCursor
            sName = tItme.Name
            If File.Exists(sName) Then
                'create backup
                BackupFile = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg").Replace("\\", "\")
                File.Copy(sName, BackupFile)
                If File.Exists(sName) AndAlso File.Exists(BackupFile) Then
                    'make sure the copy operation has been successful
                    Dim sMD51 = helperClasses.commLib.MD5HashFile(sName)
                    Dim sMD52 = helperClasses.commLib.MD5HashFile(BackupFile)
                    If sMD51 = sMD52 Then
                        'copy successful
                        bBackupMade = True
                    Else
                        bBackupMade = False
                        'backup copy error
                        Throw New ApplicationException("Backup Copy Operation Failed (1414)")
                    End If
                End If

                'run job
                Dim tFile = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg").Replace("\\", "\")
                File.Copy(sName, tFile)
                If EXIF_Helper.clsEXIFHelper.SetAuthor(tFile, sName, True, Me.ProcessingInfo.EnteredAuthor) Then
                    'make sure everything is consistant
                    'set flag so the copy operation won't reverse the process
                    bBackupMade = False
                    Call Me.SynchPicSelection(True)
                Else
                    'process returned error
                    Throw New ApplicationException("Picture Author Info Failed (1432)")
                End If

            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' As in the other date and title methods, the restore here is not followed by
            ' SynchPicSelection, so the form is not refreshed after a rollback.
            If bBackupMade Then
                'Need to restore original copy of the picture
                'Due to an error
                Call RestoreOriginal(BackupFile, sName)
            End If
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try

    End Sub
#End Region

#End Region

End Class
