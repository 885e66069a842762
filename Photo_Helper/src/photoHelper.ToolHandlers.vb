' Handles the main photo form's tool buttons and menu items. The selected list item's Name holds
' the file's full path, and picPhoto.Tag holds the clsExtendedInfo of the shown photo. The date,
' title and author tools check the file with ValidateFile and dim the form while a modal dialog
' runs. They then write one ASCII EXIF tag through SaveEXIFAsciiProperty, keep reusable values in
' ConfigOptions.EXIFOptions and refresh through SynchPicSelection. The save helpers write to
' temporary files and replace the original only once a rewritten copy exists. Errors reach the
' user through message boxes or the sbarExMsg status label, which is visible only while it has
' text.
Imports System.IO
Imports CommonLibrary
Imports EXIF_Helper
Imports ExifUtils.Exif
Imports ExifUtils.Exif.IO
Imports helperClasses

Partial Public Class photoHelper
    Inherits System.Windows.Forms.Form

    Private Delegate Sub _UpdateDirLabel(ByVal DirName As String)
    Private Delegate Sub _UpdateLoader(ByVal TurnOn As Boolean)

    ''' <summary>
    ''' The inner Try lets CreateWatermark run even when the old image cannot be disposed. For
    ''' example, when Image is Nothing, Dispose throws and that exception is swallowed.
    ''' </summary>
    Private Sub ResetPicAndWatermark(ByVal tItem As ListViewItem)
        Try
            Try
                Me.picPhoto.BackgroundImage = My.Resources.WaitBack
                Me.picPhoto.Image.Dispose()
                Me.picPhoto.Image = Nothing
            Catch ex As Exception
            End Try
            CreateWatermark(tItem)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Rotates only when exactly one item is selected and ReadOnlyValidate accepts it. The button's
    ''' hover image is reset either way. The CType cast means the sender must be a PictureBox, or
    ''' the whole handler silently does nothing.
    ''' </summary>
    Private Sub picRotateSynch90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles picRotateSynch90.Click
        Try
            Dim tLItem As ListViewItem
            If (Me.lstFiles.SelectedItems.Count = 1) Then
                tLItem = Me.lstFiles.SelectedItems(0)
                If ReadOnlyValidate(tLItem) Then
                    Me.Rotate90AndSynch(tLItem)
                End If
            End If
            Dim tPict As PictureBox
            tPict = CType(sender, PictureBox)
            tPict.Image = My.Resources.bntRotateRight30MOver
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same gate as the rotate button, then synchronises EXIF for the single selected
    ''' item.
    ''' </summary>
    Private Sub picSynchEXIF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles picSynchEXIF.Click
        Try
            Dim tLItem As ListViewItem
            If (Me.lstFiles.SelectedItems.Count = 1) Then
                tLItem = Me.lstFiles.SelectedItems(0)
                If ReadOnlyValidate(tLItem) Then
                    Me.SynchEXIF(tLItem)
                End If
            End If
            Dim tPict As PictureBox
            tPict = CType(sender, PictureBox)
            tPict.Image = My.Resources.btnSynchEXIF30_MOver
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Sets the EXIF date taken. The dialog edits the object returned by Clone.
    ''' ConfigOptions.EXIFOptions is replaced, again by a Clone, only after the file write succeeds.
    ''' So a cancel or a failed save leaves the stored options as they were.
    ''' </summary>
    Private Sub picDateTaken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles picDateTaken.Click
        Dim tLItem As ListViewItem
        Dim tPict As PictureBox
        Try
            tPict = CType(sender, PictureBox)
            tPict.Image = My.Resources.bntPicDate30MOver
            If (Me.lstFiles.SelectedItems.Count = 1) Then
                tLItem = Me.lstFiles.SelectedItems(0)
                If ValidateFile(tLItem.Name) Then
                    Me.picDateTaken.Image = My.Resources.bntPicDate30
                    Dim tTakenDateSetup As New fTakenDateSet
                    AdjustFonts(tTakenDateSetup)
                    tTakenDateSetup.StartPosition = FormStartPosition.CenterParent
                    tTakenDateSetup.tExifExtInfo = CType(Me.picPhoto.Tag, clsExtendedInfo)
                    tTakenDateSetup.tExifOpt = CType(Me.ConfigOptions.EXIFOptions.Clone, clsEXIFOptions)
                    Me.Opacity = 0.9
                    tPict.Image = My.Resources.bntPicDate30
                    ' The form is dimmed to 0.9 while the dialog is open and to 0.5 while saving.
                    ' The Catch restores opacity and the cursor if anything throws.
                    If tTakenDateSetup.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Me.Cursor = Cursors.WaitCursor
                        Me.Opacity = 0.5
                        Dim tInfo As clsExtendedInfo
                        ' A Date left at its default of 1 January 0001 has Year 1. A dialog that
                        ' never set NewTakenDate therefore writes nothing and returns quietly.
                        If tTakenDateSetup.tExifOpt.NewTakenDate.Year > 1 Then
                            tInfo = CType(Me.picPhoto.Tag, clsExtendedInfo)
                            ' The date is formatted with FormatDateToEXIF before the call, so the
                            ' save helper's pattern test accepts it as it stands.
                            If Me.SaveEXIFAsciiProperty(tInfo.FullPath, 36867, clsEXIFHelper.FormatDateToEXIF(tTakenDateSetup.tExifOpt.NewTakenDate)) Then
                                Me.ConfigOptions.EXIFOptions = CType(tTakenDateSetup.tExifOpt.Clone, clsEXIFOptions)
                                Me.ConfigOptions.EXIFOptions.TDateLastUsedNew = tTakenDateSetup.tExifOpt.NewTakenDate
                                ' Remembers the date just written as the last used date, then
                                ' refreshes the view.
                                Me.SynchPicSelection(True)
                            End If
                        End If

                    End If
                    Me.Opacity = 1
                    Me.Cursor = Cursors.Default
                End If
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SET DATE TAKEN - ERROR")
            Me.Opacity = 1
        End Try

    End Sub

    ''' <summary>
    ''' Sets the title tag. The title dialog is filled from the shown photo's clsExtendedInfo and
    ''' the last used title base. The value written is ConfigOptions.EXIFOptions.NewTitle as it
    ''' stands after the dialog closes, not any field read from the dialog here.
    ''' </summary>
    Private Sub picTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTitle.Click
        Dim tLItem As ListViewItem
        Dim tPict As PictureBox
        Try
            tPict = CType(sender, PictureBox)
            tPict.Image = My.Resources.btnTitle30_MOver
            If (Me.lstFiles.SelectedItems.Count = 1) Then
                tLItem = Me.lstFiles.SelectedItems(0)
                If ValidateFile(tLItem.Name) Then
                    Dim tTitleSetup As New fNewTitleSetup
                    AdjustFonts(tTitleSetup)
                    tTitleSetup.StartPosition = FormStartPosition.CenterParent
                    tTitleSetup.picOverwriteCurrent.Visible = False
                    tTitleSetup.lbSetTitle.Visible = True
                    tTitleSetup.oExifOpt = Me.ConfigOptions.EXIFOptions
                    Dim tInfo As clsExtendedInfo
                    tInfo = CType(Me.picPhoto.Tag, clsExtendedInfo)
                    tTitleSetup.oFileInfo = tInfo
                    tTitleSetup.sbarCurrentTitle.Text = tInfo.Title
                    ' The status bar parts showing the current title appear only when the photo
                    ' already has a title.
                    tTitleSetup.sbarStatus.Visible = tTitleSetup.sbarCurrentTitle.Text.Length > 0
                    tTitleSetup.sbarCurrentTitle.Visible = tTitleSetup.sbarCurrentTitle.Text.Length > 0
                    tTitleSetup.txTitleBase.Text = Me.ConfigOptions.EXIFOptions.LastUsedTitleBase
                    Me.Opacity = 0.8
                    If tTitleSetup.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Me.Cursor = Cursors.WaitCursor
                        ' On success, the title base is remembered and TitleLastPicNumber goes up
                        ' by one. NewTitle is cleared so the next title run starts empty. A failed
                        ' save changes none of these.
                        If Me.SaveEXIFAsciiProperty(tInfo.FullPath, &H320, Me.ConfigOptions.EXIFOptions.NewTitle) Then
                            Me.ConfigOptions.EXIFOptions.LastUsedTitleBase = tTitleSetup.txTitleBase.Text
                            Me.ConfigOptions.EXIFOptions.TitleLastPicNumber += 1
                            Me.ConfigOptions.EXIFOptions.NewTitle = ""
                            Me.SynchPicSelection(False)
                        End If
                    End If
                    Me.Cursor = Cursors.Default
                    Me.Opacity = 1
                End If
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SET TITLE - ERROR")
            Me.Opacity = 1
        End Try

    End Sub

    Private Sub lbTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbTitle.Click

    End Sub

    ''' <summary>
    ''' The caption label for the title is visible only while lbTitle has text.
    ''' </summary>
    Private Sub lbTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbTitle.TextChanged
        Me.lbTitleLB.Visible = Me.lbTitle.Text.Length > 0
    End Sub

    ''' <summary>
    ''' Sets the author tag. The dialog shows the photo's current author and is prefilled with the
    ''' last used author when one exists. The value written is ConfigOptions.EXIFOptions.Author
    ''' after the dialog closes.
    ''' </summary>
    Private Sub picAuthor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAuthor.Click
        Try
            Dim tLItem As ListViewItem
            Dim tPict As PictureBox
            Dim tInfo As clsExtendedInfo
            tPict = CType(sender, PictureBox)
            tPict.Image = My.Resources.btnAuthor30_MOver
            If (Me.lstFiles.SelectedItems.Count = 1) Then
                tLItem = Me.lstFiles.SelectedItems(0)
                If ValidateFile(tLItem.Name) Then
                    Dim tAuthorSetup As New fAuthor
                    AdjustFonts(tAuthorSetup)
                    tAuthorSetup.lbCurrentAuthor.Text = CType(Me.picPhoto.Tag, clsExtendedInfo).Author
                    tAuthorSetup.sbarCurrentAuthor.Text = CType(Me.picPhoto.Tag, clsExtendedInfo).Author
                    tAuthorSetup.sbarStatus.Visible = tAuthorSetup.sbarCurrentAuthor.Text.Length > 0
                    tAuthorSetup.sbarCurrentAuthor.Visible = tAuthorSetup.sbarCurrentAuthor.Text.Length > 0
                    tAuthorSetup.StartPosition = FormStartPosition.CenterParent
                    tAuthorSetup.tExifOpt = Me.ConfigOptions.EXIFOptions
                    If Me.ConfigOptions.EXIFOptions.LastUsedAuthor.Length > 0 Then
                        tAuthorSetup.txNewAuthor.Text = Me.ConfigOptions.EXIFOptions.LastUsedAuthor
                    End If
                    Me.Opacity = 0.8
                    If tAuthorSetup.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Me.Cursor = Cursors.WaitCursor
                        Me.Opacity = 0.5
                        tInfo = CType(Me.picPhoto.Tag, clsExtendedInfo)
                        ' After a successful write, that author becomes LastUsedAuthor and Author
                        ' is cleared. A failed write leaves both unchanged.
                        If Me.SaveEXIFAsciiProperty(tInfo.FullPath, &H13B, Me.ConfigOptions.EXIFOptions.Author) Then
                            Me.ConfigOptions.EXIFOptions.LastUsedAuthor = Me.ConfigOptions.EXIFOptions.Author
                            Me.ConfigOptions.EXIFOptions.Author = ""
                            Me.SynchPicSelection(False)
                        End If
                    End If
                    Me.Opacity = 1
                    Me.Cursor = Cursors.Default
                End If
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SET AUTHOR - ERROR")
            Me.Opacity = 1
        End Try

    End Sub

    ''' <summary>
    ''' Decides whether a file may be modified, and it can end in three ways. It returns True when
    ''' every check passes. It returns False after showing its own error dialog. It throws
    ''' ApplicationException for an empty or missing path, or when the user declines the removable
    ''' drive warning. The callers in this file catch the exception and show its message in their
    ''' error box or the status label.
    ''' </summary>
    Friend Function ValidateFile(ByVal sFPath As String) As Boolean
        Try
            Dim tDInfo As DriveInfo
            Dim bResult As Boolean = True
            Dim bRemovable As Boolean = False
            Dim bFailedTest As Boolean = False
            ' An empty string or a path to a file that does not exist goes straight to the 5925
            ' exception.
            If (sFPath.Length > 0) AndAlso (File.Exists(sFPath)) Then
                Dim tFInfo As New FileInfo(sFPath)
                If (tFInfo.IsReadOnly) Then
                    Me.Opacity = 0.6
                    Dim tResponse As New fCustomMsg
                    tResponse.picOK.Visible = False
                    tResponse.lbDragBar.Text = "FILE ACCESS ERROR"
                    tResponse.lbMsg01.Text =
                        "File Access Error (2195)" _
                        & Chr(13) & Chr(10) & Chr(13) & Chr(10) _
                        & "This operation is not available for Read-Only files." _
                        & Chr(13) & Chr(10) _
                        & "If you are using a Read-Only media (CD/DVD), copy your photos to a Read-Write drive and try again."
                    tResponse.lbMsg02.Visible = False
                    tResponse.ShowDialog()
                    tResponse.Dispose()
                    Me.Opacity = 1
                    Return False
                Else
                    ' Drive checks run only for drive letter paths, where ":\" starts at index 1,
                    ' as in "D:\photos\a.jpg". A UNC path such as "\\server\share\a.jpg" gives
                    ' IndexOf -1, so it gets only the read-only attribute check and then returns
                    ' True.
                    If sFPath.IndexOf(":\") = 1 Then
                        tDInfo = New DriveInfo(sFPath.Substring(0, 1))
                        ' A drive counts as removable for the warning only when DriveType is
                        ' Removable and its total size is below the fixed byte limit. Larger
                        ' removable drives skip the prompt.
                        bRemovable = (tDInfo.DriveType = DriveType.Removable) _
                                     AndAlso (tDInfo.TotalSize < 85899345920)
                        Select Case tDInfo.DriveType
                            Case DriveType.CDRom
                                Me.Opacity = 0.6
                                Dim tResponse As New fCustomMsg
                                tResponse.picOK.Visible = False
                                tResponse.lbDragBar.Text = "DRIVE TYPE ERROR"

                                tResponse.lbMsg01.Text =
                                    "Drive Type Error (2212)" _
                                    & Chr(13) & Chr(10) & Chr(13) & Chr(10) _
                                    & "This operation is not available for selected drive type." _
                                    & Chr(13) & Chr(10) _
                                    & "If you are using a Read-Only media (CD/DVD), copy your photos to another drive and try again."
                                tResponse.lbMsg02.Visible = False
                                tResponse.ShowDialog()
                                tResponse.Dispose()
                                Me.Opacity = 1
                                ' A CD-ROM does not return here. It sets bFailedTest so the shared
                                ' check after the Select returns False.
                                bFailedTest = True
                            Case DriveType.Removable
                                Try
                                    Dim tWriter As StreamWriter
                                    ' Writability is tested by creating, closing and deleting
                                    ' ~tmp.txt in the drive's root. Any exception in that sequence
                                    ' counts as a read-only drive.
                                    tWriter = File.CreateText(tDInfo.RootDirectory.FullName & "~tmp.txt")
                                    tWriter.Close()
                                    tWriter.Dispose()
                                    bFailedTest = (Not File.Exists(tDInfo.RootDirectory.FullName & "~tmp.txt"))
                                    File.Delete(tDInfo.RootDirectory.FullName & "~tmp.txt")
                                Catch ex As Exception
                                    Me.Opacity = 0.6
                                    Dim tResponse As New fCustomMsg
                                    tResponse.picOK.Visible = False
                                    tResponse.lbDragBar.Text = "DRIVE TYPE ERROR"
                                    tResponse.lbMsg01.Text =
                                        "Drive Type Error (2231)" _
                                        & Chr(13) & Chr(10) & Chr(13) & Chr(10) _
                                        & "Selected drive is Read-Only." _
                                        & Chr(13) & Chr(10) _
                                        & "If you are using a Read-Only/Locked media, try to Un-Lock your media or copy your photos to another drive and try again."
                                    tResponse.lbMsg02.Visible = False
                                    tResponse.ShowDialog()
                                    tResponse.Dispose()
                                    Me.Opacity = 1
                                    Return False
                                End Try
                            Case Else
                                Try
                                    Dim tWriter As StreamWriter
                                    ' Other drive types run the same create and delete test, but
                                    ' in the file's own folder rather than the drive root.
                                    tWriter = File.CreateText(Path.GetDirectoryName(sFPath) & "\~tmp.txt")
                                    tWriter.Close()
                                    tWriter.Dispose()
                                    bFailedTest = (Not File.Exists(Path.GetDirectoryName(sFPath) & "\~tmp.txt"))
                                    File.Delete(Path.GetDirectoryName(sFPath) & "\~tmp.txt")
                                Catch ex As Exception
                                    Me.Opacity = 0.6
                                    Dim tResponse As New fCustomMsg
                                    tResponse.picOK.Visible = False
                                    tResponse.lbDragBar.Text = "DRIVE TYPE ERROR"
                                    tResponse.lbMsg01.Text =
                                        "Drive Type Error (2251)" _
                                        & Chr(13) & Chr(10) & Chr(13) & Chr(10) _
                                        & "Selected drive is Read-Only." _
                                        & Chr(13) & Chr(10) _
                                        & "If you are using a Read-Only/Locked media, try to Un-Lock your media or copy your photos to another drive and try again."
                                    tResponse.lbMsg02.Visible = False
                                    tResponse.ShowDialog()
                                    tResponse.Dispose()
                                    Me.Opacity = 1
                                    Return False
                                End Try
                        End Select
                        If bFailedTest Then
                            Return False
                        End If
                        ' The removable drive prompt appears only after the write test has passed.
                        ' Declining it throws rather than returning False.
                        If bRemovable Then
                            Dim tRespRem As New fCustomMsg
                            tRespRem.lbDragBar.Text = "REMOVABLE DRIVE WARNING"
                            tRespRem.lbMsg01.Text =
                                "Selected file source looks like a removable media. " _
                                & "We do not recommend modifying files on removable drives. You should copy your " _
                                & "original photos to a hard drive before you modify them in any way." _
                                & "       Do you wish to continue?"
                            tRespRem.lbMsg02.Visible = False
                            tRespRem.picCancel.Visible = True
                            tRespRem.picOK.Visible = True
                            If tRespRem.ShowDialog = Windows.Forms.DialogResult.OK Then
                                bResult = True
                            Else
                                bResult = False
                            End If
                            tRespRem.Dispose()
                            If Not bResult Then
                                Throw New ApplicationException("Operation CANCELED by user. (2345)")
                            End If
                        End If
                    End If
                End If
            Else
                Throw New ApplicationException("Error - Invalid path selection. (5925)")
            End If
            ' Every path that sets bResult to False throws right after, so reaching this line
            ' always returns True.
            Return bResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Disables itself before refreshing, so each time the timer is enabled it causes exactly one
    ''' SynchPicSelection call. The call is told whether any item is selected.
    ''' </summary>
    Private Sub tmrReSynch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrReSynch.Tick
        Try
            Me.tmrReSynch.Enabled = False
            Me.SynchPicSelection(Me.lstFiles.SelectedItems.Count > 0)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Swaps in the exit button's hover image. The sender must be a PictureBox.
    ''' </summary>
    Private Sub picExit_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.MouseEnter
        Try
            Dim tPicBox As PictureBox
            tPicBox = CType(sender, PictureBox)
            tPicBox.Image = My.Resources.roundExit30
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Restores the source button's normal image when the mouse leaves.
    ''' </summary>
    Private Sub picSourceSelect_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles picSourceSelect.MouseLeave
        Try
            Dim tPBox As PictureBox
            tPBox = CType(sender, PictureBox)
            tPBox.Image = My.Resources.btnGetFiles30
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes one ASCII EXIF tag. The source is first copied to a temporary file named by
    ''' commLib.NextFileName in the system temp folder with the source's extension. ExifWriter then
    ''' writes a second temporary file from that copy with the property added. Only when that second
    ''' file exists is the original deleted and the new file moved into its place. The result is
    ''' True only when a file exists at the original path afterwards. Every exception, including a
    ''' rejected date value, gives False.
    ''' </summary>
    Friend Function SaveEXIFAsciiProperty(ByVal sSourcePath As String, ByVal iPropID As Integer, _
                                          ByVal sPropValue As String) As Boolean
        Dim bResult As Boolean = False
        Try
            Dim tEP As New ExifProperty
            tEP.ID = iPropID
            tEP.Type = ExifType.Ascii
            Select Case iPropID
                ' Date tags go through this branch, including the 36867 sent by picDateTaken,
                ' because 36867 is &H9003. A trimmed value in the EXIF "YYYY:MM:DD HH:MM:SS"
                ' form, or an empty value, is stored as it is. Anything else must parse as a
                ' date, or the call returns False without touching the file.
                Case &H132, &H9003, &H9004
                    If (sPropValue.Trim Like "####:##:## ##:##:##") OrElse (sPropValue.Trim.Length = 0) Then
                        tEP.Value = sPropValue.Trim
                    Else
                        If IsDate(sPropValue) Then
                            tEP.Value = clsEXIFHelper.FormatDateToEXIF(Convert.ToDateTime(sPropValue))
                        Else
                            Return False
                        End If
                    End If
                Case Else
                    tEP.Value = sPropValue
            End Select
            Dim sTempFo, sTemp2Fo As String
            ' Replace collapses any doubled backslash in the returned path into one.
            sTempFo = commLib.NextFileName(Path.GetTempPath, "~PHM", Path.GetExtension(sSourcePath), 0).Replace("\\", "\")
            ' File.Copy throws if the target name already exists. That exception lands in the
            ' Catch and the method returns False.
            File.Copy(sSourcePath, sTempFo)
            If Not File.Exists(sTempFo) Then
                Return False
            End If
            sTemp2Fo = commLib.NextFileName(Path.GetTempPath, "~PHM", Path.GetExtension(sSourcePath), 0).Replace("\\", "\")
            ExifWriter.AddExifData(sTempFo, sTemp2Fo, tEP)
            If Not File.Exists(sTemp2Fo) Then
                Return False
            End If
            ' The original is removed only now. If Move then throws, the method returns False and
            ' the rewritten copy stays at sTemp2Fo.
            File.Delete(sSourcePath)
            File.Move(sTemp2Fo, sSourcePath)
            bResult = File.Exists(sSourcePath)
        Catch ex As Exception
            bResult = False
        End Try
        Return bResult
    End Function

    ''' <summary>
    ''' Writes any prebuilt ExifProperty, not just ASCII. It reads the source directly instead of
    ''' from a copy, then swaps the rewritten file in with the same delete-and-move step. The temp
    ''' name is computed outside the Try, so an exception from NextFileName reaches the caller
    ''' instead of returning False.
    ''' </summary>
    Friend Function SaveEXIFProperty(ByVal sSourcePath As String, ByVal tExifProp As ExifProperty) As Boolean
        Dim bResult As Boolean = False
        Dim sTemp2Fo As String
        sTemp2Fo = commLib.NextFileName(Path.GetTempPath, "~PHM", Path.GetExtension(sSourcePath), 0).Replace("\\", "\")
        Try
            ExifWriter.AddExifData(sSourcePath, sTemp2Fo, tExifProp)
            If Not File.Exists(sTemp2Fo) Then
                Return False
            End If
            File.Delete(sSourcePath)
            File.Move(sTemp2Fo, sSourcePath)
            bResult = File.Exists(sSourcePath)
        Catch ex As Exception
            bResult = False
        End Try

        Return bResult
    End Function

    ''' <summary>
    ''' Copies the source to a temporary file and decodes that copy as a Bitmap. FromStream is
    ''' called with color management and image data validation both off. It returns True when the
    ''' copy, open and decode all succeed and False on any exception.
    ''' </summary>
    Private Function SaveGPS(ByVal sSource As String, ByVal tExifProp As ExifProperty, ByVal sTarget As String) _
        As Boolean
        Dim bReturn As Boolean
        Try
            Dim fs As FileStream
            Dim bm As Bitmap
            Dim sTempSource As String
            sTempSource = commLib.NextFileName(Path.GetTempPath, "~PHM", Path.GetExtension(sSource), 0).Replace("\\", "\")
            File.Copy(sSource, sTempSource)
            If Not File.Exists(sTempSource) Then
                Return False
            End If
            fs = File.Open(sTempSource, FileMode.Open, FileAccess.Read)
            bm = CType(Image.FromStream(fs, False, False), Bitmap)
            bm.Dispose()
            fs.Close()
            fs.Dispose()
            bReturn = True
        Catch ex As Exception
            bReturn = False
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Opens the EXIF viewer for the single selected file. ValidateFile is not called here, so
    ''' read-only files and files on CD can also be viewed.
    ''' </summary>
    Private Sub picExifInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExifInfo.Click
        Try
            Dim tLItem As ListViewItem
            Dim tPict As PictureBox
            tPict = CType(sender, PictureBox)
            tPict.Image = My.Resources.btnExif30MOver
            If (Me.lstFiles.SelectedItems.Count = 1) Then
                tLItem = Me.lstFiles.SelectedItems(0)
                Dim InitDir As String = tLItem.Name
                Me.picExifInfo.Image = My.Resources.btnExif30
                ShowExif(InitDir)
            End If
        Catch ex As Exception
            Me.Opacity = 1
        End Try

    End Sub

    ''' <summary>
    ''' Dims the form to 0.4 while the viewer is open, then restores it and disposes the viewer.
    ''' SynchPicSelection(True) refreshes the selection after the viewer closes. Any failure only
    ''' restores opacity.
    ''' </summary>
    Friend Sub ShowExif(ByVal sPath As String)
        Try
            Dim tEInfo As New fExifInfo
            AdjustFonts(tEInfo)
            tEInfo.sImgPath = sPath
            Me.Opacity = 0.4
            tEInfo.ShowDialog()
            Me.Opacity = 1
            tEInfo.Dispose()
            Me.SynchPicSelection(True)
        Catch ex As Exception
            Me.Opacity = 1
        End Try
    End Sub

    ''' <summary>
    ''' Starts Explorer on the selected file's folder. A failure is shown in the status label
    ''' instead of a message box.
    ''' </summary>
    Private Sub mnuOpenSourceFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuOpenSourceFolder.Click
        Try
            If Me.lstFiles.SelectedItems.Count = 1 Then
                Dim DirToOpen As String = Path.GetDirectoryName(lstFiles.SelectedItems(0).Name)
                Process.Start("explorer.exe", DirToOpen)
            End If
        Catch ex As Exception
            Me.sbarExMsg.Text = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Clicking the photo and the full screen menu item both lead to FullScreen.
    ''' </summary>
    Private Sub picPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPhoto.Click
        Try
            Me.FullScreen()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub mnuShowFScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuShowFScreen.Click
        Try
            Me.FullScreen()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Strips all EXIF data from a single selected JPG after a confirmation. If ValidateFile
    ''' returns False, its own dialog has already been shown, so the handler exits silently. A
    ''' non-JPG type, a cancel, or a failed copy or scrub becomes an exception whose text goes to
    ''' the status label. SynchPicSelection runs only after a successful scrub.
    ''' </summary>
    Private Sub picRemEXIF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRemEXIF.Click
        Try
            Dim tPict As PictureBox
            tPict = CType(sender, PictureBox)
            tPict.Image = My.Resources.btnClearEXIF30_MOver
            Me.sbarExMsg.Text = ""
            Dim sSource As String = ""
            If (Me.lstFiles.SelectedItems.Count = 1) Then
                sSource = Me.lstFiles.SelectedItems(0).Name
                If Not Me.ValidateFile(sSource) Then Exit Sub
                If exifBasicInfo.GetImageType(sSource) <> exifBasicInfo.IMAGE_JPG Then
                    Throw New ArgumentException("This Image Type Is Not Supported (2509)")
                End If
                Dim tDialog As New fCustomMsg
                AdjustFonts(tDialog)
                tDialog.lbDragBar.Text = "EXIF DATA REMOVAL - WARNING"
                tDialog.lbMsg01.Text =
                    "You are about to permanently modify the current photo. All EXIF information (Author, Title, Date Taken, Camera Orientation etc.) will be permanently removed. " _
                    & "We stronly recommend creating an archive/backup copy before you use this tool."
                tDialog.lbMsg02.Text = "Do you want to continue and remove EXIF information?"
                tDialog.lbMsg02.Visible = True
                tPict.Image = My.Resources.btnClearEXIF30
                If tDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    tDialog.Dispose()
                    ' The source is copied to a "~PHelp" .jpg in the temp folder first. The
                    ' scrubber reads that copy and writes the cleaned image over the original
                    ' path.
                    Dim sTemp As String = commLib.NextFileName(Path.GetTempPath, "~PHelp", ".jpg", 0).Replace("\\", "\")
                    File.Copy(sSource, sTemp)
                    If Not File.Exists(sTemp) Then
                        Throw New ApplicationException("Application Failed To Create Temporary Storage (2523)")
                    End If
                    Dim sResult As String = EXIF_Helper.EXIF_Scrubber.JPEG_ExifScrub(sTemp, sSource)
                    ' Success means the scrubber returned the target path, compared without case.
                    ' For example, "c:\pics\a.jpg" matches "C:\Pics\A.JPG".
                    If sResult.ToLower <> sSource.ToLower Then
                        Throw New ApplicationException("Application Failed To Remove EXIF Information (2527)")
                    End If
                Else
                    Throw New ApplicationException("Operation Canceled By User (2518)")
                End If
                Me.SynchPicSelection(True)
            End If

        Catch ex As Exception
            Me.sbarExMsg.Text = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Clearing the text also hides the label, through the TextChanged handler below.
    ''' </summary>
    Private Sub sbarExMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbarExMsg.Click
        Try
            Me.sbarExMsg.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the status label visible only while it holds a message.
    ''' </summary>
    Private Sub sbarExMsg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles sbarExMsg.TextChanged
        Try
            Me.sbarExMsg.Visible = Me.sbarExMsg.Text.Length > 0
        Catch ex As Exception
        End Try
    End Sub

End Class
