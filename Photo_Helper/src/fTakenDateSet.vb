' A borderless dialog for choosing how a photo's taken date will be replaced: a date and time from
' two pickers, the file's date, or the current taken date shifted by day, hour, minute and second
' offsets. The mode flags, offsets and resulting NewTakenDate all live in the shared tExifOpt
' object, and the current dates are read from tExifExtInfo; both must be assigned before the form
' loads. Every option click, picker change and offset edit writes into tExifOpt and then calls
' SynchFormToOpt. SynchFormToOpt redraws the option images, enables or disables controls, and
' recomputes NewTakenDate. The OK and Cancel images end the dialog by setting DialogResult, so the
' chosen date is left in tExifOpt.NewTakenDate.
Imports helperClasses
Imports EXIF_Helper


Public Class fTakenDateSet

    ''' <summary>
    ''' Shared option state that this form both reads and writes. If it is Nothing when the form
    ''' loads, the access in the load handler throws and the form closes itself.
    ''' </summary>
    Friend tExifOpt As clsEXIFOptions
    ''' <summary>
    ''' Source of the photo's current FileDate and TakenDate. Throughout the form, a year of 1700 or
    ''' less counts as no date.
    ''' </summary>
    Friend tExifExtInfo As EXIF_Helper.clsExtendedInfo

    ''' <summary>
    ''' Drag state: bDrag is true between MouseDown and MouseUp on the drag bar. pntMStart holds the
    ''' cursor's screen position at that MouseDown, and pntFStart holds the form's location at the
    ''' same moment.
    ''' </summary>
    Dim bDrag As Boolean = False
    Dim pntMStart As Point
    Dim pntFStart As Point
    ''' <summary>
    ''' While true, the picker and combo change handlers skip writing to tExifOpt. Load sets it
    ''' while filling the combos, so that SetAddIntervals selecting "0" does not overwrite the saved
    ''' offsets before they are read back.
    ''' </summary>
    Dim bSusspendSynch As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' Wired by AddHandler rather than a Handles clause. It must come after
        ' InitializeComponent, which creates lbDragBar.
        AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
    End Sub

    ''' <summary>
    ''' The picClose mouse handlers swap between the pressed, hover and resting images. The press
    ''' image appears only for the left button.
    ''' </summary>
    Private Sub picClose_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                picClose.Image = My.Resources.ExitSquare50_MClick
            End If
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub picClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseEnter
        Try
            picClose.Image = My.Resources.ExitSquare50_MOver
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub picClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseLeave
        Try
            picClose.Image = My.Resources.ExitSquare50
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Closes without setting DialogResult, which for a modally shown form leaves the result as
    ''' Cancel.
    ''' </summary>
    Private Sub picClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Moves the form by the cursor's displacement since MouseDown, so the grab point stays under
    ''' the cursor. For example, with the cursor starting at (500,300) and the form at (400,250), a
    ''' cursor at (520,290) puts the form at (420,240).
    ''' </summary>
    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                Dim pntNewM As Point
                ' Converted to screen coordinates because the label moves with the form;
                ' label-relative points would make each move feed back into the next.
                pntNewM = lbDragBar.PointToScreen(New Point(e.X, e.Y))

                Dim lXDiff As Integer = pntNewM.X - pntMStart.X
                Me.Left = pntFStart.X + lXDiff

                Dim lYDiff As Integer = pntNewM.Y - pntMStart.Y
                Me.Top = pntFStart.Y + lYDiff
            End If
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Ends the drag and restores full opacity. The catch forces Opacity to 1 so a failed fade
    ''' cannot leave the form translucent.
    ''' </summary>
    Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
            FadeIn(1)
        Catch ex As Exception
            bDrag = False
            Opacity = 1
        End Try
    End Sub
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            bDrag = True
            pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
            pntFStart = Me.Location
            ' Dims the form to 0.8 for the duration of the drag; MouseUp brings it back.
            FadeOut(0.8)
        End If
    End Sub

    ''' <summary>
    ''' Busy loop on the UI thread that lowers Opacity by 0.001 per pass until it is at or below the
    ''' target; going from 1 to 0.8 takes about 200 passes. On a non-64-bit OS it sets full opacity
    ''' instead, so there is no dimming there.
    ''' </summary>
    Private Sub FadeOut(ByVal sngOpacity As Single)
        Try
            Dim d1 As Date = Now
            If Environment.Is64BitOperatingSystem Then
                While Opacity > sngOpacity
                    Opacity = Opacity - 0.001
                    ' Caps the fade at 600 ms by snapping straight to the target, which also ends
                    ' the loop.
                    If Now.Subtract(d1).TotalMilliseconds > 600 Then
                        Opacity = sngOpacity
                    End If
                End While
            Else
                Opacity = 1
            End If
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Raises Opacity by 0.002 per pass until it reaches 0.99, so the loop target is fixed rather
    ''' than taken from the argument; from 0.8 this is about 95 passes. The 600 ms cap snaps it to
    ''' 1.
    ''' </summary>
    Private Sub FadeIn(ByVal sngOpacity As Single)
        Try
            Dim d1 As Date = Now
            If Environment.Is64BitOperatingSystem Then
                While Opacity < 0.99
                    Opacity = Opacity + 0.002
                    If Now.Subtract(d1).TotalMilliseconds > 600 Then
                        Opacity = 1
                    End If
                End While
            Else
                Opacity = 1
            End If

            ' Once the fade finishes, the form no longer stays above other windows.
            If TopMost Then
                TopMost = False
            End If
        Catch ex As Exception
            Opacity = 1
        End Try
    End Sub

    ''' <summary>
    ''' Clips the form to a shape with rounded top corners and square bottom corners. With iArcSpan
    ''' 40, each top corner is a quarter circle of radius 20.
    ''' </summary>
    Private Sub fTakenDateSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim iArcSpan As Integer = 40
            Dim gpath As New System.Drawing.Drawing2D.GraphicsPath
            gpath.StartFigure()
            ' Sweeping from 180 to 270 degrees inside the 40x40 box at the origin traces the
            ' top-left corner.
            gpath.AddArc(New Rectangle(0, 0, iArcSpan, iArcSpan), 180, 90)
            gpath.AddLine(iArcSpan \ 2, 0, Me.Width - iArcSpan, 0)
            ' Sweeping from -90 to 0 degrees in the box at the right edge traces the top-right
            ' corner.
            gpath.AddArc(New Rectangle(Me.Width - iArcSpan, 0, iArcSpan, iArcSpan), -90, 90)
            ' The right side and the bottom edge are straight lines; CloseFigure then draws the
            ' left side back to the start of the first arc.
            gpath.AddLine(Me.Width, iArcSpan \ 2, Me.Width, Me.Height)
            gpath.AddLine(Me.Width, Me.Height, 0, Me.Height)
            gpath.CloseFigure()
            Me.Region = New Region(gpath)


            ' Suspends syncing so that the combo changes made during setup do not write into
            ' tExifOpt.
            bSusspendSynch = True

            photoHelper.AdjustFonts(Me)
            SetAddIntervals()
            ' An inner Try, so a failure while restoring the saved offsets still lets the form
            ' sync and open.
            Try
                cmbDays.Text = tExifOpt.DaysOffset.ToString
                cmbHours.Text = tExifOpt.HoursOffset
                cmbMinutes.Text = tExifOpt.MinutesOffset
                cmbSeconds.Text = tExifOpt.SecondsOffset
            Catch ex As Exception
                'do nothing
            End Try

            bSusspendSynch = False


            ' Runs once the suspension is lifted, so the controls reflect the saved mode flags and
            ' a first NewTakenDate is computed.
            SynchFormToOpt()

            ' Year 1700 is the cutoff for treating a date as set. Moving the pickers syncs
            ' NewTakenDate again through their ValueChanged handler.
            If tExifOpt.TDateLastUsedNew.Year > 1700 Then
                dtpicCameraDate.Value = tExifOpt.TDateLastUsedNew
                dtpicCameraTime.Value = tExifOpt.TDateLastUsedNew
            End If

        Catch ex As Exception
            ' Any failure during load closes the form instead of showing it half set up.
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The single place that maps tExifOpt onto the controls and derives NewTakenDate. It is called
    ''' after every change and is meant for one mode flag at a time. With no flag set, NewTakenDate
    ''' becomes Nothing and Save is disabled.
    ''' </summary>
    Private Sub SynchFormToOpt()
        Try
            With tExifOpt

                If .TDateSelectNew Then
                    picSelectNew.Image = My.Resources.optButtonChecked
                    dtpicCameraDate.Enabled = True
                    dtpicCameraTime.Enabled = True
                Else
                    picSelectNew.Image = My.Resources.optButtonUnChecked
                    dtpicCameraDate.Enabled = False
                    dtpicCameraTime.Enabled = False
                End If

                ' The file-date option is offered only when FileDate has a real year; that date is
                ' shown in parentheses beside it.
                If tExifExtInfo.FileDate.Year > 1700 Then
                    lbCurrentFDate.Text = "(" & tExifExtInfo.FileDate.ToString & ")"
                    lbUseFileDate.Enabled = True
                    lbUseFileDate.ForeColor = Color.WhiteSmoke
                    picUseFileDate.Enabled = True
                Else
                    lbUseFileDate.Enabled = False
                    lbUseFileDate.ForeColor = Color.LightGray
                    picUseFileDate.Enabled = False
                End If

                If .UseFileDate Then
                    picUseFileDate.Image = My.Resources.optButtonChecked
                Else
                    picUseFileDate.Image = My.Resources.optButtonUnChecked
                End If

                ' Without a real TakenDate there is nothing to offset, so the offset mode is
                ' forced off. If it was the only mode set, no mode remains and NewTakenDate
                ' becomes Nothing.
                If tExifExtInfo.TakenDate.Year > 1700 Then
                    picOffsetDate.Enabled = True
                    lbOffsetDate.Enabled = True
                Else
                    .OffsetCurrentDate = False
                    picOffsetDate.Enabled = False
                    lbOffsetDate.Enabled = False
                End If
                If .OffsetCurrentDate Then
                    picOffsetDate.Image = My.Resources.optButtonChecked
                    cmbDays.Enabled = True
                    cmbHours.Enabled = True
                    cmbMinutes.Enabled = True
                    cmbSeconds.Enabled = True
                Else
                    picOffsetDate.Image = My.Resources.optButtonUnChecked
                    cmbDays.Enabled = False
                    cmbHours.Enabled = False
                    cmbMinutes.Enabled = False
                    cmbSeconds.Enabled = False
                End If

                If .TDateSelectNew Then
                    ' Takes the calendar day from the date picker and the time of day from the
                    ' time picker; for example, the picked day plus 14:30:00 gives that day at
                    ' 14:30:00.
                    .NewTakenDate = dtpicCameraDate.Value.Date.Add(dtpicCameraTime.Value.TimeOfDay)
                ElseIf .UseFileDate Then
                    If tExifExtInfo.FileDate.Year > 1700 Then
                        .NewTakenDate = tExifExtInfo.FileDate
                    Else
                        ' Nothing for a Date is the minimum value, with year 1, which the Save
                        ' check further down treats as no date.
                        .NewTakenDate = Nothing
                    End If
                ElseIf .OffsetCurrentDate Then
                    ' Rebuilt from its parts, which drops any fraction of a second from TakenDate.
                    Dim dtNewTakenDate As New DateTime(tExifExtInfo.TakenDate.Year, _
                                                       tExifExtInfo.TakenDate.Month, _
                                                       tExifExtInfo.TakenDate.Day, _
                                                       tExifExtInfo.TakenDate.Hour, _
                                                       tExifExtInfo.TakenDate.Minute, _
                                                       tExifExtInfo.TakenDate.Second)
                    ' The offsets are applied in order, and negative values move the date earlier.
                    ' For example, a taken time of 10:15:00 with hours -2 and minutes 30 gives
                    ' 08:45:00. A result outside the DateTime range throws, and the outer catch
                    ' then leaves NewTakenDate at its previous value.
                    dtNewTakenDate = dtNewTakenDate.AddDays(.DaysOffset)
                    dtNewTakenDate = dtNewTakenDate.AddHours(.HoursOffset)
                    dtNewTakenDate = dtNewTakenDate.AddMinutes(.MinutesOffset)
                    dtNewTakenDate = dtNewTakenDate.AddSeconds(.SecondsOffset)

                    .NewTakenDate = dtNewTakenDate
                    lbNewTakenDate.Text = dtNewTakenDate.ToString
                Else
                    .NewTakenDate = Nothing
                End If

                If tExifExtInfo.TakenDate.Year > 1700 Then
                    lbCurrentTakenDate.Text = tExifExtInfo.TakenDate.ToString
                Else
                    lbCurrentTakenDate.Text = "--/--/---- --:-- ??"
                End If


                ' Any year above 1 counts as a real date, since Nothing has year 1. Save is
                ' enabled only in that case.
                If .NewTakenDate.Year > 1 Then
                    lbNewTakenDate.Text = .NewTakenDate.ToString
                    picSave.Enabled = True
                    picSave.Image = My.Resources.btnOK_CheckGreen30
                Else
                    lbNewTakenDate.Text = "--/--/---- --:-- ??"
                    picSave.Enabled = False
                    picSave.Image = My.Resources.btnOK_CheckGreen30_Disabled
                End If

            End With

        Catch ex As Exception
            'do nothing
        End Try


    End Sub

    ''' <summary>
    ''' Opens fDateOffsetCalc with its now picker set to the current time and its camera picker set
    ''' to now minus the current offsets. For example, offsets of 2 days and 3 hours give now minus
    ''' 2 days 3 hours. On OK, its numeric text boxes are copied back into the combos.
    ''' </summary>
    Private Sub picTakenDateHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTakenDateHelp.Click
        Try
            Dim picSender As PictureBox = DirectCast(sender, PictureBox)
            picSender.Image = My.Resources.btnHelp19

            Dim fFrm As New fDateOffsetCalc
            photoHelper.AdjustFonts(fFrm)

            fFrm.dtpicNowDate.Value = Now()
            Dim dtNew As Date = fFrm.dtpicNowDate.Value

            ' Empty or non-numeric combos are skipped, so those fields leave the date unchanged.
            If cmbDays.Text.Length > 0 And IsNumeric(cmbDays.Text) Then
                dtNew = dtNew.AddDays(0 - CInt(cmbDays.Text))
            End If
            If cmbHours.Text.Length > 0 And IsNumeric(cmbHours.Text) Then
                dtNew = dtNew.AddHours(0 - CInt(cmbHours.Text))
            End If
            If cmbMinutes.Text.Length > 0 And IsNumeric(cmbMinutes.Text) Then
                dtNew = dtNew.AddMinutes(0 - CInt(cmbMinutes.Text))
            End If
            If cmbSeconds.Text.Length > 0 And IsNumeric(cmbSeconds.Text) Then
                dtNew = dtNew.AddSeconds(0 - CInt(cmbSeconds.Text))
            End If

            fFrm.dtpicCameraDate.Value = dtNew

            ' Places the helper form half its width left of this form's left edge and 80 pixels
            ' above this form's bottom.
            fFrm.Left = Me.Left - fFrm.Width \ 2
            fFrm.Top = Me.Top + Me.Height - 80

            If fFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Each assignment fires that combo's TextChanged handler, which stores the offset
                ' in tExifOpt and syncs again.
                If IsNumeric(fFrm.txDays.Text) Then cmbDays.Text = fFrm.txDays.Text
                If IsNumeric(fFrm.txHours.Text) Then cmbHours.Text = fFrm.txHours.Text
                If IsNumeric(fFrm.txMinutes.Text) Then cmbMinutes.Text = fFrm.txMinutes.Text
                If IsNumeric(fFrm.txSeconds.Text) Then cmbSeconds.Text = fFrm.txSeconds.Text
            End If
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub picTakenDateHelp_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTakenDateHelp.MouseDown
        Try
            Dim picSender As PictureBox = DirectCast(sender, PictureBox)
            picSender.Image = My.Resources.btnHelp19_MClick
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub picTakenDateHelp_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTakenDateHelp.MouseEnter
        Try
            Dim picSender As PictureBox = DirectCast(sender, PictureBox)
            picSender.Image = My.Resources.btnHelp19_MOver
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub picTakenDateHelp_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTakenDateHelp.MouseLeave
        Try
            Dim picSender As PictureBox = DirectCast(sender, PictureBox)
            picSender.Image = My.Resources.btnHelp19
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult ends a modal dialog. NewTakenDate has already been computed by the last
    ''' sync, and this image is enabled only when that date is real.
    ''' </summary>
    Private Sub picSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSave.Click
        Try
            Dim picSender As PictureBox = DirectCast(sender, PictureBox)
            picSender.Image = My.Resources.btnOK_CheckGreen30
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    Private Sub picSave_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSave.MouseDown
        Try
            Dim picSender As PictureBox = DirectCast(sender, PictureBox)
            picSender.Image = My.Resources.btnOK_CheckGreen30_MClick
        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    Private Sub picSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSave.MouseEnter
        Try
            Dim picSender As PictureBox = DirectCast(sender, PictureBox)
            picSender.Image = My.Resources.btnOK_CheckGreen30_MOver
        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    Private Sub picSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSave.MouseLeave
        Try
            Dim picSender As PictureBox = DirectCast(sender, PictureBox)
            picSender.Image = My.Resources.btnOK_CheckGreen30
        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    ''' <summary>
    ''' Ends the dialog with Cancel. Changes already written into tExifOpt stay there.
    ''' </summary>
    Private Sub picCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Try
            Dim picSender As PictureBox = DirectCast(sender, PictureBox)
            picSender.Image = My.Resources.btnCancel_XRed30
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    Private Sub picCancel_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCancel.MouseDown
        Try
            Dim picSender As PictureBox = DirectCast(sender, PictureBox)
            picSender.Image = My.Resources.btnCancel_XRed30_MClick
        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    Private Sub picCancel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseEnter
        Try
            Dim picSender As PictureBox = DirectCast(sender, PictureBox)
            picSender.Image = My.Resources.btnCancel_XRed30_MOver
        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    Private Sub picCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseLeave
        Try
            Dim picSender As PictureBox = DirectCast(sender, PictureBox)
            picSender.Image = My.Resources.btnCancel_XRed30
        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    ''' <summary>
    ''' The three option handlers keep the modes mutually exclusive by setting one flag and clearing
    ''' the other two. Clicking the option that is already set only syncs again.
    ''' </summary>
    Private Sub lbSelectNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbSelectNew.Click, picSelectNew.Click
        Try
            If Not tExifOpt.TDateSelectNew Then
                tExifOpt.TDateSelectNew = True
                tExifOpt.UseFileDate = False
                tExifOpt.OffsetCurrentDate = False
            End If
            SynchFormToOpt()
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' The sync that follows disables this option again when FileDate has no real year, though it
    ''' keeps the flag.
    ''' </summary>
    Private Sub picUseFileDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbUseFileDate.Click, picUseFileDate.Click
        Try
            If Not tExifOpt.UseFileDate Then
                tExifOpt.UseFileDate = True
                tExifOpt.TDateSelectNew = False
                tExifOpt.OffsetCurrentDate = False
            End If
            SynchFormToOpt()
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' If TakenDate has no real year, the sync that follows clears this flag again straight away.
    ''' </summary>
    Private Sub picOffsetDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbOffsetDate.Click, picOffsetDate.Click
        Try
            If Not tExifOpt.OffsetCurrentDate Then
                tExifOpt.OffsetCurrentDate = True
                tExifOpt.UseFileDate = False
                tExifOpt.TDateSelectNew = False
            End If
            SynchFormToOpt()
        Catch ex As Exception
            'do nothing
        End Try
    End Sub


    ''' <summary>
    ''' The date comes from the date picker and the time of day from the time picker.
    ''' </summary>
    Private Sub dtpicCamera_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpicCameraDate.ValueChanged, dtpicCameraTime.ValueChanged
        Try
            ' Without the suspension check, setting the pickers during load would compute dates
            ' from half-filled state. Once the flag is cleared, picker moves recompute
            ' NewTakenDate whenever the new-date mode is set.
            If Not bSusspendSynch Then
                SynchFormToOpt()
            End If
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Empty or non-numeric text stores an offset of 0. CInt rounds decimals to even, so "2.5"
    ''' gives 2 and "3.5" gives 4. Text beyond the Integer range throws and is swallowed, leaving
    ''' the previous offset.
    ''' </summary>
    Private Sub cmbDays_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDays.TextChanged
        Try
            If Not bSusspendSynch Then
                Dim cmbSender As ComboBox = DirectCast(sender, ComboBox)
                If IsNumeric(cmbSender.Text) Then
                    tExifOpt.DaysOffset = CInt(cmbSender.Text)
                Else
                    tExifOpt.DaysOffset = 0
                End If
                SynchFormToOpt()
            End If
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as the days handler, for the hours offset.
    ''' </summary>
    Private Sub cmbHours_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHours.TextChanged
        Try
            If Not bSusspendSynch Then
                Dim cmbSender As ComboBox = DirectCast(sender, ComboBox)
                If IsNumeric(cmbSender.Text) Then
                    tExifOpt.HoursOffset = CInt(cmbSender.Text)
                Else
                    tExifOpt.HoursOffset = 0
                End If
                SynchFormToOpt()
            End If
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as the days handler, for the minutes offset.
    ''' </summary>
    Private Sub cmbMinutes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMinutes.TextChanged
        Try
            If Not bSusspendSynch Then
                Dim cmbSender As ComboBox = DirectCast(sender, ComboBox)
                If IsNumeric(cmbSender.Text) Then
                    tExifOpt.MinutesOffset = CInt(cmbSender.Text)
                Else
                    tExifOpt.MinutesOffset = 0
                End If
                SynchFormToOpt()
            End If
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as the days handler, for the seconds offset.
    ''' </summary>
    Private Sub cmbSeconds_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSeconds.TextChanged
        Try
            If Not bSusspendSynch Then
                Dim cmbSender As ComboBox = DirectCast(sender, ComboBox)
                If IsNumeric(cmbSender.Text) Then
                    tExifOpt.SecondsOffset = CInt(cmbSender.Text)
                Else
                    tExifOpt.SecondsOffset = 0
                End If
                SynchFormToOpt()
            End If

        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills each combo with a symmetric range of whole numbers as text and selects the middle
    ''' item, which is "0". For days, -365 to 365 makes 731 items, and "0" sits at index 365.
    ''' Likewise "0" is at index 23 for hours and 59 for minutes and seconds.
    ''' </summary>
    Private Sub SetAddIntervals()
        Try
            cmbDays.Items.Clear()
            For iX As Integer = -365 To 365
                cmbDays.Items.Add(iX.ToString)
            Next
            cmbDays.SelectedIndex = 365

            cmbHours.Items.Clear()
            For iX As Integer = -23 To 23
                cmbHours.Items.Add(iX.ToString)
            Next
            cmbHours.SelectedIndex = 23

            cmbMinutes.Items.Clear()
            For iX As Integer = -59 To 59
                cmbMinutes.Items.Add(iX.ToString)
            Next
            cmbMinutes.SelectedIndex = 59

            cmbSeconds.Items.Clear()
            For iX As Integer = -59 To 59
                cmbSeconds.Items.Add(iX.ToString)
            Next
            cmbSeconds.SelectedIndex = 59
        Catch ex As Exception
            'do nothing
        End Try
    End Sub
End Class
