' Provides the watermark dialog's window behaviour, graphic-file selection and position picker,
' all backed by a WatermarkOptions object that is created on first use. Dragging relies on the
' shared fields bDrag, pntMStart and pntFStart: MouseDown on the drag bar sets them and fades the
' form, MouseMove shifts the form by the mouse's travel, and MouseUp clears the flag and fades the
' form back in. Both the path text box and the get-file picture route to GetGraphicFile, and a
' changed path is copied into the options. Each position tile writes a location code into the
' options and then calls SynchWMLocation and SynchFormToOptions. Most handlers swallow exceptions,
' so a failure leaves the form as it was.
Partial Public Class fSingleWatermark
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the options object lazily on the first Get, so callers never receive Nothing;
    ''' setting Nothing is allowed and the next Get builds a fresh default object.
    ''' </summary>
    Friend Property WatermarkOptions() As helperClasses.clsWMarkOptions
        Get
            If (IsNothing(oWMarkOptions)) Then
                oWMarkOptions = New helperClasses.clsWMarkOptions
            End If
            Return Me.oWMarkOptions
        End Get
        Set(ByVal value As helperClasses.clsWMarkOptions)
            Me.oWMarkOptions = value
        End Set
    End Property

#Region "Close ..."

    ''' <summary>
    ''' The close picture swaps among three images: pressed on left MouseDown, hover on MouseEnter
    ''' and normal on MouseLeave, while Click closes the form.
    ''' </summary>
    Private Sub picClose_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                picClose.Image = My.Resources.ExitSquare50_MClick
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseEnter
        Try
            picClose.Image = My.Resources.ExitSquare50_MOver
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseLeave
        Try
            picClose.Image = My.Resources.ExitSquare50
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Drag to Move ..."

    ''' <summary>
    ''' Moves the form by the distance the mouse has travelled since MouseDown; e.g. mouse start
    ''' (500,300) and form start (100,80), mouse now at (530,290) gives Left 130 and Top 70.
    ''' </summary>
    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then

                ' Converts to screen coordinates because the label itself moves with the form, so
                ' label-relative points would drift during the drag.
                Dim pntTemp As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))

                Dim iXDiff As Integer = pntTemp.X - pntMStart.X

                Me.Left = pntFStart.X + iXDiff

                Dim iYDiff As Integer = pntTemp.Y - pntMStart.Y

                Me.Top = pntFStart.Y + iYDiff


            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
            ' Ends the drag before restoring opacity so any further MouseMove leaves the form
            ' where it is.
            Call Me.FadeIn(1)
        Catch ex As Exception
            bDrag = False
            ' If the fade fails, the form is forced fully opaque so it is not left translucent.
            Me.Opacity = 1
        End Try
    End Sub
    ''' <summary>
    ''' Only the left button starts a drag; both start points are captured here and MouseMove
    ''' measures every offset against them.
    ''' </summary>
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseDown
        If e.Button = MouseButtons.Left Then
            bDrag = True
            pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
            pntFStart = Me.Location
            FadeOut(0.8)
        End If
    End Sub

    ''' <summary>
    ''' Lowers opacity in steps of 0.001 until it reaches the requested level, running synchronously
    ''' on the UI thread.
    ''' </summary>
    Private Sub FadeOut(ByVal sngOpacity As Single)
        Try
            Dim dtStart As Date = Now()

            ' On a 32-bit operating system no fade is done and the form stays fully opaque.
            If Not Environment.Is64BitOperatingSystem Then
                Me.Opacity = 1
                Exit Sub
            End If

            Do While Me.Opacity > sngOpacity
                Me.Opacity = Me.Opacity - 0.001
                ' Lets not have this run for more that 600 ms - stop the loop just in case ...
                If Now.Subtract(dtStart).TotalMilliseconds > 600 Then
                    Me.Opacity = sngOpacity
                End If
            Loop
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Raises opacity in steps of 0.002 until it reaches 0.99, jumping to 1 if 600 ms pass first;
    ''' on a 32-bit system opacity is set to 1 at once, so the loop does not run.
    ''' </summary>
    Private Sub FadeIn(ByVal sngOpacity As Single)
        Try
            Dim dtStart As Date = Now()

            If Not Environment.Is64BitOperatingSystem Then Me.Opacity = 1

            Do While Me.Opacity < 0.99
                Me.Opacity = Me.Opacity + 0.002
                ' Lets not have this run for more that 600 ms - stop the loop just in case ...
                If Now.Subtract(dtStart).TotalMilliseconds > 600 Then
                    Me.Opacity = 1
                End If
            Loop
            ' After the fade the form stops being TopMost.
            If Not Me.TopMost = False Then
                Me.TopMost = False
            End If
        Catch ex As Exception
            Me.Opacity = 1
        End Try
    End Sub

#End Region

#Region "Form load and configure ..."

    ''' <summary>
    ''' Clips the window to a shape with rounded top corners and square bottom corners, then adjusts
    ''' fonts and loads the current options into the controls; any failure closes the form.
    ''' </summary>
    Private Sub fSingleWatermark_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ' Diameter of the arc at the corners of the form.
            Dim diameter As Integer = 40

            ' Create a GraphicsPath.
            Dim gp As New Drawing2D.GraphicsPath

            ' With Width 400 and diameter 40, the top line runs from x 20 to 360 and the right arc
            ' sits in the square from x 360 to 400; the right and bottom edges are straight lines
            ' to (Width, Height).
            gp.StartFigure()

            ' Add the upper-left corner arc.
            gp.AddArc(New Rectangle(0, 0, diameter, diameter), 180, 90)

            ' Add a line across the top.
            gp.AddLine(diameter \ 2, 0,
                Width - diameter, 0)

            ' Add the upper-right corner arc.
            gp.AddArc(New Rectangle(Width - diameter, 0,
                diameter, diameter), -90, 90)

            ' Add a line down the right side.
            gp.AddLine(Width, diameter \ 2, Width, Height)

            ' Add a line across the bottom.
            gp.AddLine(Width, Height, 0, Height)

            ' Close the path.
            gp.CloseFigure()

            ' Display the result.
            Me.Region = New Region(gp)

            photoHelper.AdjustFonts(Me)
            ' Lets pending window messages run so the new region and fonts are applied before the
            ' controls are filled from the options.
            Application.DoEvents()

            Call Me.SynchFormToOptions(True)

        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

#End Region

#Region "Graphic File Selection ..."
    Private Sub txGrPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txGrPath.Click
        Try
            Call Me.GetGraphicFile()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Focus is moved straight to picUseBitmap so the path box cannot be edited by typing; a click
    ''' instead opens file selection.
    ''' </summary>
    Private Sub txGrPath_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txGrPath.GotFocus
        Try
            Me.picUseBitmap.Focus()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txGrPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txGrPath.TextChanged
        Try
            ' Writes the path only when it is non-empty, is not the placeholder prompt and differs
            ' from the stored value, so redundant updates are skipped.
            If Me.txGrPath.Text.Length > 0 AndAlso txGrPath.Text <> "[ Please make a folder selection ]" AndAlso WatermarkOptions.GraphicsFilePath <> txGrPath.Text Then
                WatermarkOptions.GraphicsFilePath = txGrPath.Text
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picGetGraphFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picGetGraphFile.Click
        Try
            Dim pb As PictureBox = CType(sender, PictureBox)
            ' The normal image is restored before the selection runs, because the pressed image
            ' set on MouseDown would otherwise stay visible while it is open.
            pb.Image = My.Resources.btnGetFiles30
            Call Me.GetGraphicFile()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picGetGraphFile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGetGraphFile.MouseDown
        Try
            Dim pb As PictureBox = CType(sender, PictureBox)
            pb.Image = My.Resources.btnGetFiles30MClick
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picGetGraphFile_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGetGraphFile.MouseEnter
        Try
            Dim pb As PictureBox = CType(sender, PictureBox)
            pb.Image = My.Resources.btnGetFiles30MOver
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picGetGraphFile_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGetGraphFile.MouseLeave
        Try
            Dim pb As PictureBox = CType(sender, PictureBox)
            pb.Image = My.Resources.btnGetFiles30
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Position placement of Watermark ..."

    ''' <summary>
    ''' One handler serves all nine tiles and maps them to codes: TL 1, TC 2, TR 3, ML 4, MC 5, MR
    ''' 6, BL 7, BC 8, and any other tile to 0.
    ''' </summary>
    Private Sub picTL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTL.Click, picTC.Click, picTR.Click, picML.Click, picMC.Click, _
        picMR.Click, picBL.Click, picBC.Click, picBR.Click
        Try
            Dim pb As PictureBox = CType(sender, PictureBox)
            Select Case pb.Name
                Case picTL.Name
                    ' Clicking the tile that is already selected changes nothing and skips both
                    ' sync calls.
                    If WatermarkOptions.WatermarkLocation <> 1 Then
                        WatermarkOptions.WatermarkLocation = 1
                        Call Me.SynchWMLocation()
                        Call Me.SynchFormToOptions(True)
                        Exit Sub
                    End If
                Case picTC.Name
                    If WatermarkOptions.WatermarkLocation <> 2 Then
                        WatermarkOptions.WatermarkLocation = 2
                        Call Me.SynchWMLocation()
                        Call Me.SynchFormToOptions(True)
                        Exit Sub
                    End If
                Case picTR.Name
                    If WatermarkOptions.WatermarkLocation <> 3 Then
                        WatermarkOptions.WatermarkLocation = 3
                        Call Me.SynchWMLocation()
                        Call Me.SynchFormToOptions(True)
                        Exit Sub
                    End If
                Case picML.Name
                    If WatermarkOptions.WatermarkLocation <> 4 Then
                        WatermarkOptions.WatermarkLocation = 4
                        Call Me.SynchWMLocation()
                        Call Me.SynchFormToOptions(True)
                        Exit Sub
                    End If
                Case picMC.Name
                    If WatermarkOptions.WatermarkLocation <> 5 Then
                        WatermarkOptions.WatermarkLocation = 5
                        Call Me.SynchWMLocation()
                        Call Me.SynchFormToOptions(True)
                        Exit Sub
                    End If
                Case picMR.Name
                    If WatermarkOptions.WatermarkLocation <> 6 Then
                        WatermarkOptions.WatermarkLocation = 6
                        Call Me.SynchWMLocation()
                        Call Me.SynchFormToOptions(True)
                        Exit Sub
                    End If
                Case picBL.Name
                    If WatermarkOptions.WatermarkLocation <> 7 Then
                        WatermarkOptions.WatermarkLocation = 7
                        Call Me.SynchWMLocation()
                        Call Me.SynchFormToOptions(True)
                        Exit Sub
                    End If
                Case picBC.Name
                    If WatermarkOptions.WatermarkLocation <> 8 Then
                        WatermarkOptions.WatermarkLocation = 8
                        Call Me.SynchWMLocation()
                        Call Me.SynchFormToOptions(True)
                        Exit Sub
                    End If
                ' picBR has no Case of its own, so clicking it lands here and stores code 0.
                Case Else
                    If WatermarkOptions.WatermarkLocation <> 0 Then
                        WatermarkOptions.WatermarkLocation = 0
                        Call Me.SynchWMLocation()
                        Call Me.SynchFormToOptions(True)
                        Exit Sub
                    End If
            End Select

        Catch ex As Exception

        End Try
    End Sub

#End Region


End Class
