' A borderless dialog that edits the picture-title options held in oExifOpt and builds a title
' from base text, date parts of oFileInfo and a sequence number. Each option click flips one flag
' on oExifOpt and calls SynchFormToOpt, which redraws every checkbox image, enables or disables
' the dependent controls, and rebuilds the trailer and the live preview. picSave builds the same
' string the preview shows, stores it in NewTitle and sets DialogResult to OK. Both Friend fields
' are read during Load, so the caller assigns them before the form is shown. Dragging lbDragBar
' moves the form and dims it until the mouse is released.
Imports System.Drawing.Drawing2D
Partial Public Class fNewTitleSetup

    ''' <summary>
    ''' Options object that the form changes in place; every toggle is written straight into it, so
    ''' the changes stay on the object whichever button closes the form.
    ''' </summary>
    Friend oExifOpt As helperClasses.clsEXIFOptions
    ''' <summary>
    ''' Source of TakenDate and FileDate for the date parts of the title and preview.
    ''' </summary>
    Friend oFileInfo As EXIF_Helper.clsExtendedInfo

    ''' <summary>
    ''' True only between a left-button MouseDown and the following MouseUp on lbDragBar; MouseMove
    ''' does nothing while it is False.
    ''' </summary>
    Dim bDrag As Boolean = False
    ''' <summary>
    ''' Mouse position in screen coordinates at the moment the drag started.
    ''' </summary>
    Dim pntMStart As Point
    ''' <summary>
    ''' Form location at the moment the drag started; each move adds the mouse offset to this fixed
    ''' origin rather than to the current location.
    ''' </summary>
    Dim pntFStart As Point

    Public Sub New()
        InitializeComponent()
        ' MouseDown is attached here rather than with a Handles clause, and only after
        ' InitializeComponent has created lbDragBar.
        AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
    End Sub

    ''' <summary>
    ''' The close button swaps among normal, hover and pressed images; MouseLeave restores the
    ''' normal one.
    ''' </summary>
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

    ''' <summary>
    ''' Screen coordinates are used because lbDragBar moves with the form, so client coordinates
    ''' would drift during the drag. Example: press at screen (500,300) with the form at (400,250),
    ''' mouse now at (520,290), so dX = 20, dY = -10, and the form moves to Left 420, Top 240.
    ''' </summary>
    Private Sub lbDragBar_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag = True Then
                Dim pntMNow As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                Dim dX As Integer = pntMNow.X - pntMStart.X
                Left = pntFStart.X + dX

                Dim dY As Integer = pntMNow.Y - pntMStart.Y
                Top = pntFStart.Y + dY

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Ends the drag and brings the form back to full opacity; the Catch repeats both steps so a
    ''' failed fade cannot leave the form dimmed or still following the mouse.
    ''' </summary>
    Private Sub lbDragBar_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
            Call FadeIn(1)

        Catch ex As Exception
            bDrag = False
            Me.Opacity = 1
        End Try
    End Sub
    ''' <summary>
    ''' Only the left button starts a drag; the form dims to 0.8 opacity while it is moved.
    ''' </summary>
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            bDrag = True
            pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
            pntFStart = Me.Location
            FadeOut(0.8)
        End If
    End Sub

    ''' <summary>
    ''' On a 32-bit OS the form simply stays at opacity 1. Otherwise opacity drops in steps of 0.001
    ''' on the UI thread until it reaches sngOpacity; going from 1 to 0.8 takes about 200 steps.
    ''' After 600 ms the target is set directly, which ends the loop.
    ''' </summary>
    Private Sub FadeOut(ByVal sngOpacity As Single)
        Try

            Dim StartTime As DateTime = Now()

            Select Case Environment.Is64BitOperatingSystem
                Case Is = False
                    Me.Opacity = 1
                Case Else
                    Do Until Me.Opacity <= sngOpacity
                        Me.Opacity -= 0.001
                        If Now().Subtract(StartTime).TotalMilliseconds > 600 Then
                            Me.Opacity = sngOpacity
                        End If
                    Loop
            End Select

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' On a 32-bit OS opacity is set to 1 first, so the loop below exits at once. Otherwise opacity
    ''' rises in steps of 0.002, with the same 600 ms cap that jumps to 1. Afterwards TopMost is
    ''' cleared.
    ''' </summary>
    Private Sub FadeIn(ByVal sngOpacity As Single)
        Try

            Dim StartTime As DateTime = Now()

            Select Case Environment.Is64BitOperatingSystem
                Case Is = False
                    Me.Opacity = 1
            End Select

            ' The loop stops at 0.99, so without the time cap the form can end just below full
            ' opacity.
            Do Until Me.Opacity >= 0.99
                Me.Opacity += 0.002
                If Now().Subtract(StartTime).TotalMilliseconds > 600 Then
                    Me.Opacity = 1
                End If
            Loop

            If Me.TopMost = True Then
                Me.TopMost = False
            End If

        Catch ex As Exception
            Me.Opacity = 1
        End Try
    End Sub

    ''' <summary>
    ''' Clips the form to a shape with rounded top corners and square bottom corners, adjusts fonts,
    ''' then fills the controls from the options. Any failure here closes the form.
    ''' </summary>
    Private Sub fNewTitleSetup_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim value As Integer = 40

            ' Create new rounded rectangle path.
            Dim gp As New GraphicsPath
            gp.StartFigure()
            ' Top-left corner: a 90-degree arc from 180 to 270 degrees inside a 40x40 box, which
            ' gives a radius of 20.
            gp.AddArc(New Rectangle(0, 0, value, value), 180, 90)
            gp.AddLine(value \ 2, 0, Width - value, 0)
            ' Top-right corner: the same arc size, sweeping from -90 to 0 degrees, placed against
            ' the right edge.
            gp.AddArc(New Rectangle(Width - value, 0, value,
                value), -90, 90)
            ' Right edge down to the bottom, then the bottom edge; CloseFigure adds the left edge
            ' back up to the start of the first arc.
            gp.AddLine(Width, value \ 2, Width, Height)
            gp.AddLine(Width, Height, 0, Height)
            gp.CloseFigure()
            Region = New Region(gp)

            photoHelper.AdjustFonts(Me)

            ' Run once at load so the checkbox images, trailer and preview match the options
            ' passed in.
            Call SynchFormToOpt()

        Catch ex As Exception
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Each toggle handler is wired to both the picture box and its label, so clicking either flips
    ''' the same flag and redraws the whole form.
    ''' </summary>
    Private Sub lbOverwriteCurrent_Click(sender As Object, e As System.EventArgs) Handles picOverwriteCurrent.Click, lbSetTitle.Click
        Try
            With oExifOpt
                .OverwriteCurrentTitle = Not (.OverwriteCurrentTitle)
                Call SynchFormToOpt()
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbUseYear_Click(sender As Object, e As System.EventArgs) Handles lbUseYear.Click, picUseYear.Click
        Try
            With oExifOpt
                .TitleUseYear = Not (.TitleUseYear)
                Call SynchFormToOpt()
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picUseMonth_Click(sender As Object, e As System.EventArgs) Handles picUseMonth.Click, lbUseMonth.Click
        Try
            With oExifOpt
                .TitleUseMonth = Not (.TitleUseMonth)
                Call SynchFormToOpt()
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picUseDay_Click(ByVal sender As Object, e As System.EventArgs) Handles picUseDay.Click, lbUseDay.Click
        Try
            With oExifOpt
                .TitleUseDay = Not (.TitleUseDay)
                Call SynchFormToOpt()
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Turning the full date on disables year, month and day but leaves their flags untouched, so
    ''' their earlier choices come back when it is turned off.
    ''' </summary>
    Private Sub picUseFullDate_Click(ByVal sender As Object, e As System.EventArgs) Handles picUseFullDate.Click, lbUseFullDate.Click
        Try
            With oExifOpt
                .TitleUseFullDate = Not (.TitleUseFullDate)
                Call SynchFormToOpt()
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picAddSequenceNo_Click(sender As Object, e As System.EventArgs) Handles picAddSequenceNo.Click, lbAddSequenceNo.Click
        Try
            With oExifOpt
                .TitleAddPicNumber = Not (.TitleAddPicNumber)
                Call SynchFormToOpt()
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the final title. The date comes from TakenDate if its year is above 1700, otherwise
    ''' from FileDate under the same test, otherwise no date is added. The parts always appear as
    ''' month, day, year, whatever order the flags were set in. Example: base "Trip", TakenDate 3
    ''' May 2013, all three parts on, sequence on with TitleLastPicNumber 4 gives "Trip May 3, 2013
    ''' #005" in an English culture. If any step throws, DialogResult stays unset.
    ''' </summary>
    Private Sub picSave_Click(sender As Object, e As System.EventArgs) Handles picSave.Click
        Try
            Dim pctbOK As PictureBox = sender

            pctbOK.Image = My.Resources.btnOK_CheckGreen30

            With oExifOpt
                Dim sNewTitle As String
                sNewTitle = txTitleBase.Text

                If .TitleUseFullDate = True Then
                    If oFileInfo.TakenDate.Year > 1700 Then
                        ' The full date uses DateTime's default ToString, so its format follows
                        ' the current culture and includes the time.
                        sNewTitle &= " " & oFileInfo.TakenDate.ToString
                    Else
                        If oFileInfo.FileDate.Year > 1700 Then
                            sNewTitle &= " " & oFileInfo.FileDate.ToString
                        End If
                    End If
                Else
                    If oFileInfo.TakenDate.Year > 1700 Then
                        If .TitleUseMonth = True Then
                            ' The month name comes from the current culture.
                            sNewTitle &= " " & oFileInfo.TakenDate.ToString("MMMM")
                        End If
                        If .TitleUseDay = True Then
                            ' The day as the preview shows it, with a comma when the year follows.
                            sNewTitle &= " " & oFileInfo.TakenDate.Day.ToString
                            If .TitleUseYear = True Then
                                sNewTitle &= ","
                            End If
                        End If
                        If .TitleUseYear = True Then
                            sNewTitle &= " " & oFileInfo.TakenDate.ToString("yyyy")
                        End If
                    Else
                        If oFileInfo.FileDate.Year > 1700 Then
                            If .TitleUseMonth = True Then
                                sNewTitle &= " " & oFileInfo.FileDate.ToString("MMMM")
                            End If
                            If .TitleUseDay = True Then
                                sNewTitle &= " " & oFileInfo.FileDate.Day.ToString
                                If .TitleUseYear = True Then
                                    sNewTitle &= ","
                                End If
                            End If
                            If .TitleUseYear = True Then
                                sNewTitle &= " " & oFileInfo.FileDate.ToString("yyyy")
                            End If
                        End If
                    End If
                End If

                If .TitleAddPicNumber = True Then
                    ' The number is the next one after TitleLastPicNumber, padded to at least
                    ' three digits, so 1234 stays "1234". TitleLastPicNumber itself is not
                    ' advanced here.
                    sNewTitle &= " #" & (.TitleLastPicNumber + 1).ToString("000")
                End If

                .NewTitle = sNewTitle

            End With

            ' On a form shown with ShowDialog, setting DialogResult closes it.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSave_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picSave.MouseDown
        Try
            Dim pctbOK As PictureBox = sender

            pctbOK.Image = My.Resources.btnOK_CheckGreen30_MClick
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSave_MouseEnter(sender As Object, e As System.EventArgs) Handles picSave.MouseEnter
        Try
            Dim pctbOK As PictureBox = sender

            pctbOK.Image = My.Resources.btnOK_CheckGreen30_MOver
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSave_MouseLeave(sender As Object, e As System.EventArgs) Handles picSave.MouseLeave
        Try
            Dim pctbOK As PictureBox = sender

            pctbOK.Image = My.Resources.btnOK_CheckGreen30
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Cancel returns DialogResult.Cancel but leaves any flags already toggled on oExifOpt as they
    ''' are.
    ''' </summary>
    Private Sub picCancel_Click(sender As Object, e As System.EventArgs) Handles picCancel.Click
        Try
            Dim pctbCancel As PictureBox = sender

            pctbCancel.Image = My.Resources.btnCancel_XRed30

            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
        End Try
    End Sub

    Private Sub picCancel_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picCancel.MouseDown
        Try
            Dim pctbCancel As PictureBox = sender

            pctbCancel.Image = My.Resources.btnCancel_XRed30_MClick
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picCancel_MouseEnter(sender As Object, e As System.EventArgs) Handles picCancel.MouseEnter
        Try
            Dim pctbCancel As PictureBox = sender

            pctbCancel.Image = My.Resources.btnCancel_XRed30_MOver
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picCancel_MouseLeave(sender As Object, e As System.EventArgs) Handles picCancel.MouseLeave
        Try
            Dim pctbCancel As PictureBox = sender

            pctbCancel.Image = My.Resources.btnCancel_XRed30
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pushes oExifOpt into the controls and rebuilds the trailer and preview. Every toggle handler
    ''' and both text boxes call it. The preview duplicates the date and number logic in picSave, so
    ''' the two must be changed together for the preview to match the saved title.
    ''' </summary>
    Private Sub SynchFormToOpt()
        Try
            With oExifOpt
                If .OverwriteCurrentTitle = True Then
                    picOverwriteCurrent.Image = My.Resources.chkBox18Check
                Else
                    picOverwriteCurrent.Image = My.Resources.chkBox18UnCheck
                End If

                ' While the full date is selected, year, month and day are disabled and show the
                ' NotSure image instead of their stored state.
                If .TitleUseFullDate = False Then
                    If .TitleUseYear = True Then
                        picUseYear.Image = My.Resources.chkBox18Check
                    Else
                        picUseYear.Image = My.Resources.chkBox18UnCheck
                    End If
                    picUseYear.Enabled = True
                    lbUseYear.Enabled = True
                Else
                    picUseYear.Enabled = False
                    lbUseYear.Enabled = False
                    picUseYear.Image = My.Resources.chkBox18NotSure
                End If

                If .TitleUseFullDate = False Then
                    If .TitleUseMonth = True Then
                        picUseMonth.Image = My.Resources.chkBox18Check
                    Else
                        picUseMonth.Image = My.Resources.chkBox18UnCheck
                    End If
                    picUseMonth.Enabled = True
                    lbUseMonth.Enabled = True
                Else
                    picUseMonth.Enabled = False
                    lbUseMonth.Enabled = False
                    picUseMonth.Image = My.Resources.chkBox18NotSure
                End If

                If .TitleUseFullDate = False Then
                    If .TitleUseDay = True Then
                        picUseDay.Image = My.Resources.chkBox18Check
                    Else
                        picUseDay.Image = My.Resources.chkBox18UnCheck
                    End If
                    picUseDay.Enabled = True
                    lbUseDay.Enabled = True
                Else
                    picUseDay.Enabled = False
                    lbUseDay.Enabled = False
                    picUseDay.Image = My.Resources.chkBox18NotSure
                End If

                If .TitleUseFullDate = True Then
                    picUseFullDate.Image = My.Resources.chkBox18Check
                Else
                    picUseFullDate.Image = My.Resources.chkBox18UnCheck
                End If

                ' Shows the next number, the stored last number plus one. txStartWith_TextChanged
                ' subtracts one again, so typing 7 stores 6 and the box shows 7.
                txStartWith.Text = (.TitleLastPicNumber + 1).ToString

                If .TitleAddPicNumber = False Then
                    picAddSequenceNo.Image = My.Resources.chkBox18UnCheck
                    ' With numbering off, the start box is disabled and its text is greyed out;
                    ' the background stays white in both states.
                    txStartWith.Enabled = False
                    txStartWith.BackColor = Color.White
                    txStartWith.ForeColor = Color.Gainsboro

                Else
                    picAddSequenceNo.Image = My.Resources.chkBox18Check
                    txStartWith.Enabled = True
                    txStartWith.BackColor = Color.White
                    txStartWith.ForeColor = Color.DarkSlateGray
                End If

                ' The trailer lists the active macros. The full date replaces the separate year,
                ' month and day markers, and "+### " stands for the sequence number.
                Dim sTmp As String = ""
                If .TitleUseFullDate = True Then
                    sTmp = "+Date "
                Else
                    If .TitleUseYear = True Then
                        sTmp &= "+Year "
                    End If
                    If .TitleUseMonth = True Then
                        sTmp &= "+Month "
                    End If
                    If .TitleUseDay = True Then
                        sTmp &= "+Day "
                    End If
                End If

                If .TitleAddPicNumber = True Then
                    sTmp &= "+### "
                End If

                txTrailer.Text = sTmp

                ' Preview text built by the same rules as picSave, from the current base text.
                sTmp = txTitleBase.Text

                If .TitleUseFullDate = True Then
                    If oFileInfo.TakenDate.Year > 1700 Then
                        sTmp &= " " & oFileInfo.TakenDate.ToString
                    Else
                        If oFileInfo.FileDate.Year > 1700 Then
                            sTmp &= " " & oFileInfo.FileDate.ToString
                        End If
                    End If
                Else
                    If oFileInfo.TakenDate.Year > 1700 Then
                        If .TitleUseMonth = True Then
                            sTmp &= " " & oFileInfo.TakenDate.ToString("MMMM")
                        End If
                        If .TitleUseDay = True Then
                            ' The preview writes the day without padding and adds a comma when the
                            ' year follows, for example "Trip May 3, 2013", as picSave does.
                            sTmp &= " " & oFileInfo.TakenDate.Day.ToString
                            If .TitleUseYear = True Then
                                sTmp &= ","
                            End If
                        End If

                        If .TitleUseYear = True Then
                            sTmp &= " " & oFileInfo.TakenDate.ToString("yyyy")
                        End If
                    Else
                        If oFileInfo.FileDate.Year > 1700 Then
                            If .TitleUseMonth = True Then
                                sTmp &= " " & oFileInfo.FileDate.ToString("MMMM")
                            End If
                            If .TitleUseDay = True Then
                                sTmp &= " " & oFileInfo.FileDate.Day.ToString
                                If .TitleUseYear = True Then
                                    sTmp &= ","
                                End If
                            End If


                            If .TitleUseYear = True Then
                                sTmp &= " " & oFileInfo.FileDate.ToString("yyyy")
                            End If
                        End If
                    End If
                End If

                If .TitleAddPicNumber = True Then
                    sTmp &= " #" & (.TitleLastPicNumber + 1).ToString("000")
                End If

                lbTitlePreview.Text = sTmp

            End With


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Input that IsNumeric rejects is ignored, so the last valid number stays. Decimal input is
    ''' rounded by CInt, for example "2.5" becomes 2, which stores 1 and rewrites the box as "2". A
    ''' value too large for Integer throws in CInt and is swallowed, so nothing changes.
    ''' </summary>
    Private Sub txStartWith_TextChanged(sender As Object, e As System.EventArgs) Handles txStartWith.TextChanged
        Try
            If IsNumeric(txStartWith.Text) = True Then
                oExifOpt.TitleLastPicNumber = CInt(txStartWith.Text) - 1
                Call SynchFormToOpt()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Every edit of the base text refreshes the trailer and preview.
    ''' </summary>
    Private Sub txTitleBase_TextChanged(sender As Object, e As System.EventArgs) Handles txTitleBase.TextChanged
        Try
            Call SynchFormToOpt()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the title help in a modal fCustomMsg with the second message line and its OK picture
    ''' hidden, after resetting the help button image.
    ''' </summary>
    Private Sub picTakenDateHelp_Click(sender As Object, e As System.EventArgs) Handles picTakenDateHelp.Click
        Try
            Dim pctbHelp As PictureBox = sender

            pctbHelp.Image = My.Resources.btnHelp19

            Dim fHelp As New fCustomMsg
            photoHelper.AdjustFonts(fHelp)

            fHelp.lbDragBar.Text = "Photo Helper - Picture Title Help"
            fHelp.lbMsg01.Text = "Please enter text that you want to save as picture title in the photo metadata. You can also use macros (date and sequence #) to be appended to the picture title. To clear current title make sure that the title base and trailer are left blank (un-check all 'Use Picture...' and 'Add Picture Number'). Make sure that the 'Overwrite Current Title' is checked to either overwrite or clear title content for all processed pictures."
            fHelp.lbMsg02.Visible = False
            fHelp.picOK.Visible = False
            fHelp.ShowDialog()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub picTakenDateHelp_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picTakenDateHelp.MouseDown
        Try
            Dim pctbHelp As PictureBox = sender

            pctbHelp.Image = My.Resources.btnHelp19_MClick

        Catch ex As Exception
        End Try
    End Sub

    Private Sub picTakenDateHelp_MouseEnter(sender As Object, e As System.EventArgs) Handles picTakenDateHelp.MouseEnter
        Try
            Dim pctbHelp As PictureBox = sender

            pctbHelp.Image = My.Resources.btnHelp19_MOver

        Catch ex As Exception
        End Try
    End Sub

    Private Sub picTakenDateHelp_MouseLeave(sender As Object, e As System.EventArgs) Handles picTakenDateHelp.MouseLeave
        Try
            Dim pctbHelp As PictureBox = sender

            pctbHelp.Image = My.Resources.btnHelp19
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clicking either status bar item copies the current title into the base text box, which
    ''' refreshes the preview through its TextChanged handler.
    ''' </summary>
    Private Sub sbarCurrentTitle_Click(sender As Object, e As System.EventArgs) Handles sbarCurrentTitle.Click, sbarStatus.Click
        Try
            txTitleBase.Text = sbarCurrentTitle.Text
        Catch ex As Exception
        End Try
    End Sub

End Class
