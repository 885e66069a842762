''' <summary>
''' Lets the user change a photo's date taken, either by entering a new date and time or by adding
''' or subtracting days, hours, minutes and seconds. On load it clips the borderless window to a
''' shape with rounded top corners, fills the interval lists and sets the controls from the shared
''' photoHelper.ProcessingInfo. On Continue it writes the choice back to that same object, and it
''' closes with OK only when ProcessingInfo.NewDate() differs from OriginalDate. The radio buttons
''' switch between two panels. A label acts as a drag bar: MouseDown, MouseMove and MouseUp share
''' the drag flag and the two start points held in the fields.
''' </summary>
Public Class fDateTakenWizard
    Dim bDrag As Boolean = False         'Used to determine if form is being dragged
    ''' <summary>
    ''' Screen position of the cursor when the drag began. Together with pntFStart it lets MouseMove
    ''' place the form by the total distance from the start, rather than adding up small moves from
    ''' each event.
    ''' </summary>
    Dim pntMStart As Point
    Dim pntFStart As Point

    Public Sub New()
        InitializeComponent()
        ' MouseDown is hooked here rather than with Handles, and it sets the fields that MouseMove
        ' reads.
        AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
    End Sub

    Private Sub fDateTakenWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Each corner arc is drawn in a square this many pixels wide. Only the top corners are
            ' rounded, because the right and bottom edges run straight to the form's corners.
            Const iRadius As Integer = 21

            'To create rounded corners in a non-rectangular form
            Dim grPhoto As New Drawing2D.GraphicsPath

            ' CloseFigure adds the left edge back to the start point. Once the path becomes the
            ' Region, pixels outside it are neither drawn nor clickable.
            With grPhoto
                .StartFigure()
                'top left corner
                .AddArc(New Rectangle(0, 0, iRadius, iRadius), 180, 90)
                'top line
                .AddLine(iRadius, 0, Me.Width - (iRadius * 2), 0)
                'top right corner
                .AddArc(New Rectangle(Me.Width - iRadius, 0, iRadius, iRadius), -90, 90)
                '
                'right line
                .AddLine(Me.Width, iRadius, Me.Width, Me.Height)
                'bottom line
                .AddLine(Me.Width, Me.Height, 0, Me.Height)
                '
                'Draw left line
                .CloseFigure()
                '
                Me.Region = New Region(grPhoto)
            End With

            ' The lists must be filled before the stored values are written below, because
            ' SetAdIntervals sets each box back to "0".
            SetAdIntervals()

            With photoHelper

                ' The starting value is chosen in this order: an existing NewDate, then
                ' OriginalDate if its year is after 1800, and otherwise the current time. Both
                ' pickers get the same full value.
                If IsDate(.ProcessingInfo.NewDate()) Then
                    dtpicNewDate.Value = .ProcessingInfo.NewDate
                    dtpicNewTime.Value = .ProcessingInfo.NewDate
                ElseIf .ProcessingInfo.OriginalDate.Year > 1800 Then
                    dtpicNewDate.Value = .ProcessingInfo.OriginalDate
                    dtpicNewTime.Value = .ProcessingInfo.OriginalDate
                Else
                    dtpicNewDate.Value = Now
                    dtpicNewTime.Value = Now
                End If


                ' The boxes show only the size of each offset, and the sign comes back through the
                ' option chosen below. For example, AddHours = -3 shows "3" and checks
                ' optSubtractTime.
                cmbDays.Text = Math.Abs(.ProcessingInfo.AddDays)
                cmbHours.Text = Math.Abs(.ProcessingInfo.AddHours)
                cmbMinutes.Text = Math.Abs(.ProcessingInfo.AddMinutes)
                cmbSeconds.Text = Math.Abs(.ProcessingInfo.AddSeconds)

                Select Case .ProcessingInfo.ChangeType

                    ' If any one part is negative, the whole offset loads as a subtraction. Days 2
                    ' with hours -1 therefore shows as subtract 2 days and 1 hour.
                    Case clsEXIFHelper.DateChangeType.dtAddTime
                        'If adding or subtracting (turn on optAdd - compensating for automatic adjustments
                        '   for negative values) or opt Enter and Add if positive numbers or result date is later
                        If (.ProcessingInfo.AddDays < 0) OrElse _
               (.ProcessingInfo.AddHours < 0) OrElse _
               (.ProcessingInfo.AddMinutes < 0) OrElse _
               (.ProcessingInfo.AddSeconds < 0) Then
                            optSubtractTime.Checked = True
                        Else
                            optAddTime.Checked = True
                        End If

                    ' Any other change type, including one not yet set, opens in the enter-date
                    ' mode.
                    Case Else
                        optEnterDate.Checked = True

                End Select


            End With


        Catch ex As Exception
            ' Load errors are only shown in a message box, and the form still opens.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills each box with the strings "0" to N and selects "0". Days run 0–365 (366 items), hours
    ''' 0–24, and minutes and seconds 0–60. Clearing the lists first stops repeated calls from
    ''' adding duplicate entries.
    ''' </summary>
    Private Sub SetAdIntervals()
        Try

            With cmbDays
                .Items.Clear()
                For i As Integer = 0 To 365
                    .Items.Add(i.ToString)
                Next i
                .SelectedIndex = 0
            End With

            With cmbHours
                .Items.Clear()
                For i As Integer = 0 To 24
                    .Items.Add(i.ToString)
                Next i
                .SelectedIndex = 0
            End With

            With cmbMinutes
                .Items.Clear()
                For i As Integer = 0 To 60
                    .Items.Add(i.ToString)
                Next i
                .SelectedIndex = 0
            End With

            With cmbSeconds
                .Items.Clear()
                For i As Integer = 0 To 60
                    .Items.Add(i.ToString)
                Next i
                .SelectedIndex = 0
            End With

        Catch ex As Exception
            'Intentionally Left Blank
        End Try
    End Sub


    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        ' Setting DialogResult closes a form that was shown modally.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag = True Then
                ' Screen coordinates are used because the label moves with the form. For example,
                ' if the drag starts at screen (500,300) with the form at (400,250), a cursor at
                ' (520,310) moves the form to (420,260).
                Dim p1 As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                Dim p3 As Integer = (p1.X - pntMStart.X)      'Calculate Distance moved in X direction
                Me.Left = (pntFStart.X + p3)                  'Set left boundary

                Dim p2 As Integer = (p1.Y - pntMStart.Y)      'Calculate Distance moved in Y direction
                Me.Top = (pntFStart.Y + p2)                   'Set top boundary
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
        Catch ex As Exception
            bDrag = False
        End Try
    End Sub
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Only the left button starts a drag, and MouseUp clears the flag again.
        If e.Button = MouseButtons.Left Then
            bDrag = True
            pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
            pntFStart = Me.Location
        End If
    End Sub

    Private Sub picExit_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.MouseEnter
        Try
            ' As hover feedback the exit picture grows from 34 to 38 pixels tall, and MouseLeave
            ' sets it back to 34.
            Dim picBox As PictureBox = CType(sender, PictureBox)  'Change Picturebox properties based
            picBox.Height = 38                                    'on the name of sender control
        Catch ex As Exception
            'Intentioanlly left blank
        End Try
    End Sub

    Private Sub picExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExit.MouseLeave
        Try
            Dim picBox As PictureBox = CType(sender, PictureBox)  'Change Picturebox properties based
            picBox.Height = 34                                    'on the name of sender control
        Catch ex As Exception
            'Intentioanlly left blank
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all three buttons. It fires both for the button being unchecked and for
    ''' the one being checked, so only the checked button acts. Without that check, the unchecked
    ''' button's event could hide the panel that was just shown. Add and subtract share one panel.
    ''' </summary>
    Private Sub optAddTime_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSubtractTime.CheckedChanged, optAddTime.CheckedChanged, optEnterDate.CheckedChanged
        Try
            Dim rButton As RadioButton = CType(sender, RadioButton)
            Select Case rButton.Name
                Case optAddTime.Name, optSubtractTime.Name

                    If rButton.Checked = True Then
                        panAddSubtract.Visible = rButton.Checked
                        panEnterNew.Visible = Not rButton.Checked
                    End If

                Case optEnterDate.Name

                    If rButton.Checked = True Then
                        panEnterNew.Visible = rButton.Checked
                        panAddSubtract.Visible = Not rButton.Checked
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dtpicNewDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpicNewDate.ValueChanged
        Try
            ' Continue reads the date from this text box rather than from the picker.
            txEnteredDate.Text = dtpicNewDate.Value.ToShortDateString
        Catch ex As Exception
            txEnteredDate.Text = ""
        End Try
    End Sub

    Private Sub cmdContinue_Click(sender As Object, e As EventArgs) Handles cmdContinue.Click
        Try
            Dim bValid As Boolean = False

            If optEnterDate.Checked = True Then

                bValid = IsDate(txEnteredDate.Text)
                photoHelper.ProcessingInfo.ChangeType = clsEXIFHelper.DateChangeType.dtChangeDate
                ' The entered date text is joined with the time picker's hour and minute in
                ' 24-hour form, so seconds are dropped. For example, a time of 14:05:37 is sent as
                ' "14:05".
                photoHelper.ProcessingInfo.EnterDate(txEnteredDate.Text.Trim & " " & dtpicNewTime.Value.ToString("HH:mm"))

            ElseIf optAddTime.Checked = True Then
                ' An empty box is set to its first item, "0", so that CInt below gets a number.
                If cmbDays.Text.Length = 0 Then cmbDays.SelectedIndex = 0
                If cmbHours.Text.Length = 0 Then cmbHours.SelectedIndex = 0
                If cmbMinutes.Text.Length = 0 Then cmbMinutes.SelectedIndex = 0
                If cmbSeconds.Text.Length = 0 Then cmbSeconds.SelectedIndex = 0

                bValid = IsNumeric(cmbDays.Text) AndAlso _
                IsNumeric(cmbHours.Text) AndAlso _
                IsNumeric(cmbMinutes.Text) AndAlso _
                IsNumeric(cmbSeconds.Text)

                ' Text that CInt cannot convert throws, and the message goes to the status bar
                ' while the dialog stays open. Numbers typed beyond the list, such as 500 days,
                ' are used as typed.
                photoHelper.ProcessingInfo.AddDays = CInt(cmbDays.Text)
                photoHelper.ProcessingInfo.AddHours = CInt(cmbHours.Text)
                photoHelper.ProcessingInfo.AddMinutes = CInt(cmbMinutes.Text)
                photoHelper.ProcessingInfo.AddSeconds = CInt(cmbSeconds.Text)
                photoHelper.ProcessingInfo.ChangeType = clsEXIFHelper.DateChangeType.dtAddTime

            ElseIf optSubtractTime.Checked = True Then
                If cmbDays.Text.Length = 0 Then cmbDays.SelectedIndex = 0
                If cmbHours.Text.Length = 0 Then cmbHours.SelectedIndex = 0
                If cmbMinutes.Text.Length = 0 Then cmbMinutes.SelectedIndex = 0
                If cmbSeconds.Text.Length = 0 Then cmbSeconds.SelectedIndex = 0

                bValid = IsNumeric(cmbDays.Text) AndAlso _
                    IsNumeric(cmbHours.Text) AndAlso _
                    IsNumeric(cmbMinutes.Text) AndAlso _
                    IsNumeric(cmbSeconds.Text)

                ' Subtraction stores negated values under the same dtAddTime type. Only the sign
                ' tells the two apart, and Load reads it back that way.
                photoHelper.ProcessingInfo.AddDays = 0 - CInt(cmbDays.Text)
                photoHelper.ProcessingInfo.AddHours = 0 - CInt(cmbHours.Text)
                photoHelper.ProcessingInfo.AddMinutes = 0 - CInt(cmbMinutes.Text)
                photoHelper.ProcessingInfo.AddSeconds = 0 - CInt(cmbSeconds.Text)
                photoHelper.ProcessingInfo.ChangeType = clsEXIFHelper.DateChangeType.dtAddTime

            Else
                ' Reached only when no option is checked.
                Throw New ApplicationException("Invalid Processing Option Selected (186)")
            End If

            ' The form closes with OK only when the new date differs from the original. A zero
            ' offset, with every box at "0", leaves the dialog open with no message.
            If photoHelper.ProcessingInfo.OriginalDate.Subtract(photoHelper.ProcessingInfo.NewDate()).
                                                        TotalSeconds <> 0.0 Then DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    Private Sub cmbDays_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbDays.KeyPress, cmbHours.KeyPress, cmbMinutes.KeyPress, cmbSeconds.KeyPress
        Try
            ' Allows the digits 0–9 (codes 48–57) and backspace (8), and swallows every other key
            ' by setting Handled. Because the minus sign is blocked, the direction can only come
            ' from the radio buttons.
            Select Case Asc(e.KeyChar)
                Case 48 To 57       'numerics
                Case 8              'backspace

                Case Else
                    e.Handled = True
                    Exit Sub
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmbDays_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDays.SelectedIndexChanged
        'intentionally blank
    End Sub

    Private Sub cmbDays_TextChanged(sender As Object, e As EventArgs) Handles cmbDays.TextChanged
        'intentionally blank
    End Sub

    Private Sub sbarExMsg_Click(sender As Object, e As EventArgs) Handles sbarExMsg.Click
        ' Clicking the status bar clears an error message that Continue has shown.
        sbarExMsg.Text = "Ready"
    End Sub
End Class
