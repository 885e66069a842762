''' <summary>
''' A shaped dialog for building a photo title that reads its starting values from the shared
''' photoHelper.ProcessingInfo object and writes each edit straight back to it. A label acts as a
''' drag bar to move the window, and clicking the exit picture cancels. On load the window is
''' clipped to a shape with rounded top corners, then PopulateFields copies ProcessingInfo into the
''' controls. Each checkbox and text handler stores its value and rebuilds the txTrailer preview
''' from TitleDateComponent and TitlePicNumber. PopulateFields runs again whenever the
''' use-current-title box changes.
''' </summary>
Public Class fTitle

    ''' <summary>
    ''' True only between a left-button press on the drag bar and its release; while true, mouse
    ''' moves reposition the form.
    ''' </summary>
    Private bDrag As Boolean = False
    ''' <summary>
    ''' Mouse position in screen coordinates and form location, both captured at the press; the
    ''' mouse's offset from pntMStart is added to pntFStart.
    ''' </summary>
    Private pntMStart, pntFStart As Point

#Region " WINDOW AND CONTROL EVENTS "

    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        ' Setting DialogResult on a form shown with ShowDialog closes it and returns Cancel to the
        ' caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                ' Screen coordinates are used because the label moves with the form, so
                ' label-relative points would drift. Example: pressing at screen (500,300) with
                ' the form at (100,50), then moving to (520,310), puts the form at (120,60).
                Dim pntD As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                Dim intX As Integer = pntD.X - Me.pntMStart.X
                Me.Left = Me.pntFStart.X + intX
                Dim intY As Integer = pntD.Y - Me.pntMStart.Y
                Me.Top = Me.pntFStart.Y + intY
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
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseDown
        ' Only the left button starts a drag; other buttons leave bDrag unchanged.
        If e.Button = MouseButtons.Left Then
            bDrag = True
            pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
            pntFStart = Me.Location
        End If
    End Sub

    Private Sub picExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExit.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' Grows the exit picture from 34 to 38 pixels tall on hover; MouseLeave restores 34.
            pic.Height = 38
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExit.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Height = 34
        Catch ex As Exception

        End Try
    End Sub
    Private Sub fTitle_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            'Define focused area of the window:
            Dim iR As Integer = 21
            Dim gpWin As New Drawing2D.GraphicsPath

            gpWin.StartFigure()
            ' A 21-pixel box in the top-left corner, swept from 180 to 270 degrees, rounds that
            ' corner; the path joins each new segment to the previous end point.
            gpWin.AddArc(New Rectangle(0, 0, iR, iR), 180, 90)
            gpWin.AddLine(iR, 0, Me.Width - (iR * 2), 0)
            gpWin.AddArc(New Rectangle(Me.Width - iR, 0, iR, iR), -90, 90)
            ' The right and bottom edges stay square, and CloseFigure draws the left edge back to
            ' the start.
            gpWin.AddLine(Me.Width, iR, Me.Width, Me.Height)
            gpWin.AddLine(Me.Width, Me.Height, 0, Me.Height)
            gpWin.CloseFigure()

            ' Outside this region the form is neither drawn nor hit by the mouse; the path is
            ' disposed once the region is built.
            Me.Region = New Region(gpWin)
            gpWin.Dispose()

            PopulateFields()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


#End Region

    Private Sub PopulateFields()
        Try
            ' g is only a local reference to the shared object, so setting it to Nothing later
            ' leaves ProcessingInfo intact.
            Dim g As clsProcessingInfo = photoHelper.ProcessingInfo
            ' Clears any tooltip left from an earlier pass, since this method runs more than once.
            ToolTip1.SetToolTip(lbTitlePreview, "")

            If g.OriginalTitle.Trim.Length = 0 Then
                'There is no Current Title - lets not try to go find any components of that title.
                g.UseCurrentTitle = False
            Else
                'Let's show folks what the current title is:
                lbTitlePreview.Text = "[" & g.OriginalTitle.Trim & "]"
                ' Titles over 90 characters are cut to 90 plus " . . ." with no closing bracket,
                ' and the full title goes in the tooltip.
                If g.OriginalTitle.Trim.Length > 90 Then
                    lbTitlePreview.Text = "[" & g.OriginalTitle.Trim.Substring(0, 90) & " . . ."
                    ToolTip1.SetToolTip(lbTitlePreview, g.OriginalTitle)
                End If
            End If
            chUseCurrentTitle.Visible = g.OriginalTitle.Trim.Length > 0
            ' Setting Checked raises chUseCurrentTitle_CheckedChanged only on a real change; that
            ' handler re-enters this method, and the second pass assigns the same value, so no
            ' further event follows.
            chUseCurrentTitle.Checked = g.UseCurrentTitle

            ' Parsing runs before the Title values are copied into the controls below, so whatever
            ' it changes there is shown.
            If g.UseCurrentTitle Then
                'We should parse the current title and set the date fields accordingly:
                g.ParseCurrentTitle()
            End If

            ' Each assignment that changes a box raises its handler, which writes back to
            ' ProcessingInfo and refreshes txTrailer; full date is set after year, month and day,
            ' so its value is the one left standing.
            chYear.Checked = g.TitleUseYear
            chMonth.Checked = g.TitleUseMonth
            chDay.Checked = g.TitleUseDay
            chFullDate.Checked = g.TitleUseFullDate
            chAddNumber.Checked = g.TitleUsePicNumber
            txTitleBase.Text = g.TitleBase
            ' Modified is set only by user typing, so a description the user has entered survives
            ' repopulation.
            If Not txDescription.Modified Then
                If g.OriginalDescription.Trim.Length = 0 Then g.EnteredDescription = ""
                ' This assignment raises txDescription_TextChanged, which copies the text into
                ' EnteredDescription when it differs.
                txDescription.Text = g.OriginalDescription
            End If
            chAddNumber.Checked = g.TitleUsePicNumber
            If g.TitleUsePicNumber Then
                ' The box shows the number after the last one used, e.g. 8 when TitleLastPicNumber
                ' is 7; its TextChanged handler then stores 8 - 1.
                txStartWith.Text = g.TitleLastPicNumber + 1
            End If
            g = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub chAddNumber_CheckedChanged(sender As Object, e As System.EventArgs) Handles chAddNumber.CheckedChanged
        Try
            If chAddNumber.Checked Then
                chAddNumber.Text = "Add Picture Number. Start With:"
            Else
                chAddNumber.Text = "Add Picture Number."
            End If
            ' The start number box is shown only while numbering is on.
            txStartWith.Visible = chAddNumber.Checked
            photoHelper.ProcessingInfo.TitleUsePicNumber = chAddNumber.Checked
            txTrailer.Text = photoHelper.ProcessingInfo.TitleDateComponent & photoHelper.ProcessingInfo.TitlePicNumber
        Catch ex As Exception

        End Try

    End Sub

    Private Sub chYear_CheckedChanged(sender As Object, e As System.EventArgs) Handles chYear.CheckedChanged
        Try
            ' Full date is checked exactly when none of year, month and day are; checking them all
            ' off therefore turns full date on.
            chFullDate.Checked = (Not chYear.Checked And Not chMonth.Checked And Not chDay.Checked)
            photoHelper.ProcessingInfo.TitleUseYear = chYear.Checked
            txTrailer.Text = photoHelper.ProcessingInfo.TitleDateComponent & photoHelper.ProcessingInfo.TitlePicNumber
        Catch ex As Exception

        End Try
    End Sub

    Private Sub chMonth_CheckedChanged(sender As Object, e As System.EventArgs) Handles chMonth.CheckedChanged
        Try
            chFullDate.Checked = (Not chYear.Checked And Not chMonth.Checked And Not chDay.Checked)
            photoHelper.ProcessingInfo.TitleUseMonth = chMonth.Checked
            txTrailer.Text = photoHelper.ProcessingInfo.TitleDateComponent & photoHelper.ProcessingInfo.TitlePicNumber
        Catch ex As Exception

        End Try

    End Sub

    Private Sub chDay_CheckedChanged(sender As Object, e As System.EventArgs) Handles chDay.CheckedChanged
        Try
            chFullDate.Checked = (Not chYear.Checked And Not chMonth.Checked And Not chDay.Checked)
            photoHelper.ProcessingInfo.TitleUseDay = chDay.Checked
            txTrailer.Text = photoHelper.ProcessingInfo.TitleDateComponent & photoHelper.ProcessingInfo.TitlePicNumber
        Catch ex As Exception

        End Try
    End Sub

    Private Sub chFullDate_CheckedChanged(sender As Object, e As System.EventArgs) Handles chFullDate.CheckedChanged
        Try
            ' Clearing the three boxes raises their handlers, which recompute chFullDate as True;
            ' it is already True, so no further event fires.
            If chFullDate.Checked Then
                chYear.Checked = False
                chMonth.Checked = False
                chDay.Checked = False
            End If
            photoHelper.ProcessingInfo.TitleUseFullDate = chFullDate.Checked
            txTrailer.Text = photoHelper.ProcessingInfo.TitleDateComponent & photoHelper.ProcessingInfo.TitlePicNumber
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txTitleBase_TextChanged(sender As Object, e As System.EventArgs) Handles txTitleBase.TextChanged
        Try
            'Check to prevent a loop between the Descritpion Change and the form text change
            'Bill this nonsense to my enthusiasm while coding this along with my elderly, fussing mate and home improvement projects!!
            If photoHelper.ProcessingInfo.TitleBase <> txTitleBase.Text Then photoHelper.ProcessingInfo.TitleBase = txTitleBase.Text
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txDescription_TextChanged(sender As Object, e As System.EventArgs) Handles txDescription.TextChanged
        Try
            'Check to prevent a loop between the Descritpion Change and the form text change
            'Bill this nonsense to my enthusiasm while coding this along with my elderly, fussing mate and home improvement projects!!
            If photoHelper.ProcessingInfo.EnteredDescription <> txDescription.Text Then photoHelper.ProcessingInfo.EnteredDescription = txDescription.Text
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txStartWith_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txStartWith.KeyPress
        Try
            Dim iAsc As Integer = Asc(e.KeyChar)
            ' Only digits and backspace get through; every other key is swallowed by setting
            ' Handled.
            Select Case iAsc
                Case 48 To 57  'digits
                Case 8 'Backspace
                Case Else
                    e.Handled = True
            End Select
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txStartWith_TextChanged(sender As Object, e As System.EventArgs) Handles txStartWith.TextChanged
        Try
            ' The stored value is one less than the typed start number, e.g. typing 15 stores 14;
            ' blank or non-numeric text leaves it unchanged.
            If txStartWith.Text.Trim.Length > 0 AndAlso IsNumeric(txStartWith.Text.Trim) Then
                photoHelper.ProcessingInfo.TitleLastPicNumber = CInt(txStartWith.Text.Trim) - 1
                txTrailer.Text = photoHelper.ProcessingInfo.TitleDateComponent & photoHelper.ProcessingInfo.TitlePicNumber
            End If
        Catch ex As OverflowException
            ' A number too large for Integer resets the box to the last valid start value, and
            ' that assignment raises this handler again with valid text.
            txStartWith.Text = CStr(photoHelper.ProcessingInfo.TitleLastPicNumber + 1)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub chUseCurrentTitle_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chUseCurrentTitle.CheckedChanged
        Try
            If photoHelper.ProcessingInfo.UseCurrentTitle <> chUseCurrentTitle.Checked Then
                photoHelper.ProcessingInfo.UseCurrentTitle = chUseCurrentTitle.Checked
            End If
            ' Repopulating after each change re-parses the current title when the box is checked.
            PopulateFields()
        Catch ex As Exception

        End Try
    End Sub

End Class
