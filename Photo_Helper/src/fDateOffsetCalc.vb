''' <summary>
''' Computes the days, hours, minutes and seconds between a camera date and time and a reference
''' date and time, and shows them in four text boxes. Each date and time picker pair mirrors itself:
''' a ValueChanged handler stores its value in dtStartDate or dtEndDate, copies it to the partner
''' picker when they differ, then calls CalcDataDiff. The borderless form is moved by dragging a
''' label bar, fading to partial opacity while held and back on release. Its top corners are rounded
''' on load, and picture boxes act as close and OK buttons with hover and press images.
''' </summary>
Public Class fDateOffsetCalc
    ''' <summary>
    ''' Assigning Nothing to a Date gives Date.MinValue, which CalcDataDiff treats as "not yet set".
    ''' </summary>
    Private dtStartDate As Date = Nothing
    Private dtEndDate As Date = Nothing
    ''' <summary>
    ''' True only between a left-button press and the release on the drag bar; MouseMove ignores
    ''' motion otherwise.
    ''' </summary>
    Private bDrag As Boolean = False
    ''' <summary>
    ''' Screen position of the cursor at the press, paired with pntFStart, the form location at that
    ''' moment.
    ''' </summary>
    Private pntMStart As Point
    Private pntFStart As Point

    Public Sub New()
        InitializeComponent()
        ' Attached here because lbDragBar_MouseDown has no Handles clause.
        AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
    End Sub

#Region " **** Mouse Events *****"
    Private Sub picClose_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                picClose.Image = My.Resources.ExitSquare50_MClick
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub picClose_MouseEnter(sender As Object, e As System.EventArgs) Handles picClose.MouseEnter
        Try
            picClose.Image = My.Resources.ExitSquare50_MOver
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picClose_MouseLeave(sender As Object, e As System.EventArgs) Handles picClose.MouseLeave
        Try
            picClose.Image = My.Resources.ExitSquare50
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picClose_Click(sender As Object, e As System.EventArgs) Handles picClose.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                ' Screen coordinates are used because the label moves with the form. Example:
                ' pressed at (500,300) with the form at (100,80), cursor now at (520,290), so
                ' dX=20, dY=-10 and the form moves to (120,70).
                Dim screenDrag As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                Dim dX As Integer = screenDrag.X - pntMStart.X
                Me.Left = pntFStart.X + dX
                Dim dY As Integer = screenDrag.Y - pntMStart.Y
                Me.Top = pntFStart.Y + dY
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lbDragBar_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
            ' The catch also clears the drag flag and forces full opacity, so a failed fade never
            ' leaves the form dimmed.
            FadeIn(1)
        Catch ex As Exception
            bDrag = False
            Me.Opacity = 1
        End Try
    End Sub
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            bDrag = True
            pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
            pntFStart = Me.Location
            FadeOut(0.8)
        End If
    End Sub

    ''' <summary>
    ''' Busy-loops on the UI thread, lowering opacity by 0.001 per pass until it reaches the target;
    ''' after 600 ms it jumps straight to the target, which ends the loop. On a non-64-bit OS it
    ''' sets full opacity and returns without fading.
    ''' </summary>
    Private Sub FadeOut(sngOpacity As Single)
        Try
            Dim dStart As Date = Now
            If System.Environment.Is64BitOperatingSystem = False Then
                Me.Opacity = 1
                Exit Sub
            End If
            Do Until Me.Opacity <= sngOpacity
                Me.Opacity = Me.Opacity - 0.001
                If Now.Subtract(dStart).TotalMilliseconds > 600 Then
                    Me.Opacity = sngOpacity
                End If
            Loop
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Raises opacity by 0.002 per pass until it is at least 0.99, snapping to 1 after 600 ms. On a
    ''' non-64-bit OS the opacity set to 1 already meets the loop test, so no fade runs. TopMost is
    ''' cleared at the end.
    ''' </summary>
    Private Sub FadeIn(sngOpacity As Single)
        Try
            Dim dStart As Date = Now
            If System.Environment.Is64BitOperatingSystem = False Then
                Me.Opacity = 1
            End If
            Do Until Me.Opacity >= 0.99
                Me.Opacity = Me.Opacity + 0.002
                If Now.Subtract(dStart).TotalMilliseconds > 600 Then
                    Me.Opacity = 1
                End If
            Loop
            If Me.TopMost = True Then Me.TopMost = False
        Catch ex As Exception
            Me.Opacity = 1
        End Try
    End Sub

    ''' <summary>
    ''' Clips the form to a region with quarter-circle top corners of radius 20 (diameter 40) and
    ''' square bottom corners. If this or the font adjustment throws, the form closes.
    ''' </summary>
    Private Sub fDateOffsetCalc_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim diameter As Integer = 40
            Dim arcRectangle As New Rectangle(0, 0, diameter, diameter)
            Dim path As New System.Drawing.Drawing2D.GraphicsPath()
            path.StartFigure()
            path.AddArc(arcRectangle, 180, 90)
            path.AddLine(diameter \ 2, 0, Width - diameter, 0)
            arcRectangle = New Rectangle(Width - diameter, 0, diameter, diameter)
            path.AddArc(arcRectangle, -90, 90)
            path.AddLine(Width, diameter \ 2, Width, Height)
            path.AddLine(Width, Height, 0, Height)
            path.CloseFigure()
            Me.Region = New Region(path)

            My.Forms.photoHelper.AdjustFonts(Me)
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' An unset end defaults to the current time, and an unset start defaults to the end, giving
    ''' all zeros. The four boxes show the TimeSpan components, not totals. Example: a start at
    ''' 10:00:00 and an end two days later at 12:30:15 show 2, 2, 30 and 15. An end before the start
    ''' makes the components negative.
    ''' </summary>
    Private Sub CalcDataDiff()
        Try
            If dtEndDate = Date.MinValue Then dtEndDate = Now
            If dtStartDate = Date.MinValue Then dtStartDate = dtEndDate

            Dim tspanDiff As TimeSpan = dtEndDate.Subtract(dtStartDate)
            Dim iDays, iHours, iMinutes, iSeconds As Integer
            With tspanDiff
                iDays = .Days
                iHours = .Hours
                iMinutes = .Minutes
                iSeconds = .Seconds
            End With
            txDays.Text = iDays.ToString
            txHours.Text = iHours.ToString
            txMinutes.Text = iMinutes.ToString
            txSeconds.Text = iSeconds.ToString

        Catch ex As Exception

        End Try
    End Sub

    Private Sub dtpicCameraDate_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpicCameraDate.ValueChanged
        Try
            dtStartDate = dtpicCameraDate.Value
            ' Comparing the full values, not just the date or time part, means the partner is only
            ' assigned when it really differs. Its handler then finds the values equal, so the
            ' mutual updates stop after one round.
            If dtpicCameraTime.Value.Subtract(dtStartDate).TotalSeconds <> 0 Then
                'this will fire dtpicCameraTime.ValueChanged and properly assign the To/From valu
                dtpicCameraTime.Value = dtStartDate
            End If
            ' CalcDataDiff runs again here even when the partner's handler already ran it, so the
            ' result is identical either way.
            CalcDataDiff()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub dtpicCameraTime_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpicCameraTime.ValueChanged
        Try
            dtStartDate = dtpicCameraTime.Value
            'adjust the date
            If dtpicCameraDate.Value.Subtract(dtStartDate).TotalSeconds <> 0 Then
                'this will fire dtpicCameraDate.ValueChanged and properly assign the To/From valu
                dtpicCameraDate.Value = dtStartDate
            End If
            CalcDataDiff()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub dtpicNowDate_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpicNowDate.ValueChanged
        Try
            ' Mirrors the camera handlers but feeds dtEndDate, the end of the interval.
            dtEndDate = dtpicNowDate.Value
            If dtpicNowTime.Value.Subtract(dtEndDate).TotalSeconds <> 0 Then
                'this will fire dtpicNowTime.ValueChanged and properly assign the To value
                dtpicNowTime.Value = dtEndDate
            End If
            CalcDataDiff()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub dtpicNowTime_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpicNowTime.ValueChanged
        Try
            dtEndDate = dtpicNowTime.Value
            'adjust the date
            If dtpicNowDate.Value.Subtract(dtEndDate).TotalSeconds <> 0 Then
                'this will fire dtpicNowDate.ValueChanged and properly assign the To value
                dtpicNowDate.Value = dtEndDate
            End If
            CalcDataDiff()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult to OK lets a caller using ShowDialog see the choice and closes the
    ''' modal form. The image is reset to its normal state first.
    ''' </summary>
    Private Sub picSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.Click
        Try
            Dim pb As PictureBox
            pb = CType(sender, PictureBox)
            pb.Image = My.Resources.btnOK_CheckGreen30
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picSave_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSave.MouseDown
        Try
            Dim pb As PictureBox
            pb = CType(sender, PictureBox)
            ' The sender is cast to PictureBox, so these image handlers only work when wired to a
            ' picture box.
            pb.Image = My.Resources.btnOK_CheckGreen30_MClick
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.MouseEnter
        Try
            Dim pb As PictureBox
            pb = CType(sender, PictureBox)
            pb.Image = My.Resources.btnOK_CheckGreen30_MOver
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.MouseLeave
        Try
            Dim pb As PictureBox
            pb = CType(sender, PictureBox)
            pb.Image = My.Resources.btnOK_CheckGreen30
        Catch ex As Exception

        End Try
    End Sub

End Class
