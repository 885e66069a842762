''' <summary>
''' A borderless dialog where the user types a new author name. Save writes that name into the
''' caller's EXIF options object and returns OK through DialogResult, and Cancel returns Cancel
''' without touching it. Dragging the label bar moves the window: MouseDown records the start points
''' and fades the form out, MouseMove shifts the form by how far the cursor has moved, and MouseUp
''' fades it back in. Load clips the window to a shape with rounded top corners. The picture-box
''' buttons swap images on hover, press and leave.
''' </summary>
Public Class fAuthor
    ''' <summary>
    ''' This object is supplied by the caller, because nothing in this form creates it. Save writes
    ''' its Author property.
    ''' </summary>
    Friend tExifOpt As helperClasses.clsEXIFOptions
    ''' <summary>
    ''' This is true only between a left-button MouseDown on the drag bar and the next MouseUp, and
    ''' MouseMove does nothing while it is false.
    ''' </summary>
    Private bDrag As Boolean = False
    ''' <summary>
    ''' The cursor position in screen coordinates at the moment the drag starts.
    ''' </summary>
    Private pntMStart As Point
    ''' <summary>
    ''' The form's location when the drag starts, and MouseMove adds the cursor offset to it.
    ''' </summary>
    Private pntFStart As Point

    Public Sub New()
        InitializeComponent()
        ' MouseDown is attached here by hand, while the other drag bar handlers use Handles
        ' clauses.
        AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
    End Sub

    Private Sub picClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown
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

    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                ' Screen coordinates are needed because the label moves with the form, so its
                ' client coordinates would shift under the cursor. Example: the cursor starts at
                ' (500,300) with the form at (400,250), and a cursor at (520,310) puts the form at
                ' (420,260).
                Dim pntMPos As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                Dim iCalc As Integer

                iCalc = pntMPos.X - pntMStart.X
                Me.Left = pntFStart.X + iCalc


                iCalc = pntMPos.Y - pntMStart.Y
                Me.Top = pntFStart.Y + iCalc

            End If
        Catch ex As Exception

        End Try
       
    End Sub

    Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
            ' This restores the full opacity that was lowered when the drag began.
            FadeIn(1)
        Catch ex As Exception
            ' If the fade fails, the drag still ends and the form is forced opaque.
            bDrag = False
            Opacity = 1
        End Try
    End Sub
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            bDrag = True
            pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
            pntFStart = Me.Location
            ' The form is semi-transparent, at 0.8 opacity, while it is being dragged.
            FadeOut(0.8)
        End If
    End Sub

    Private Sub FadeOut(ByVal sngOpacity As Single)
        Try
            Dim dtAnimStart As DateTime = Now
            ' On a 32-bit OS the fade is skipped and the form stays fully opaque.
            If Not Environment.Is64BitOperatingSystem Then
                Me.Opacity = 1
                Exit Sub
            End If
            ' The loop runs synchronously on the UI thread in steps of 0.001, so 1 to 0.8 takes
            ' about 200 steps. After 600 ms it jumps straight to the target.
            While Me.Opacity > sngOpacity
                Me.Opacity -= 0.001
                If Now.Subtract(dtAnimStart).TotalMilliseconds > 600 Then Me.Opacity = sngOpacity
            End While
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FadeIn(ByVal sngOpacity As Single)
        Try
            Dim dtAnimStart As DateTime = Now

            ' Unlike FadeOut, this does not exit. Setting the opacity to 1 makes the loop below
            ' skip instead.
            If Not Environment.Is64BitOperatingSystem Then
                Me.Opacity = 1
            End If

            ' The loop stops at 0.99 or higher, and from 0.8 that takes about 95 steps of 0.002.
            ' The 600 ms cap forces full opacity.
            While Me.Opacity < 0.99
                Me.Opacity += 0.002
                If Now.Subtract(dtAnimStart).TotalMilliseconds > 600 Then Me.Opacity = 1
            End While
            If Me.TopMost Then Me.TopMost = False
        Catch ex As Exception
            Me.Opacity = 1
        End Try
    End Sub

    Private Sub fTakenDateSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' This is the diameter of the corner arcs, so each rounded corner has a radius of 20
            ' pixels.
            Dim iOval As Integer = 40

            Dim GrPath As New Drawing2D.GraphicsPath
            GrPath.StartFigure()
            ' The figure runs from the top-left arc along the top edge to the top-right arc, then
            ' down the right side and along the bottom. CloseFigure adds the left edge, so only
            ' the top corners are rounded.
            GrPath.AddArc(New Rectangle(0, 0, iOval, iOval), 180, 90)       'Top Left 
            GrPath.AddLine(iOval \ 2, 0, Me.Width - iOval, 0)
            GrPath.AddArc(New Rectangle(Me.Width - iOval, 0, iOval, iOval), -90, 90) 'Top Right 
            GrPath.AddLine(Me.Width, iOval \ 2, Me.Width, Me.Height)
            GrPath.AddLine(Me.Width, Me.Height, 0, Me.Height)

            GrPath.CloseFigure()
            ' Anything outside this region is neither drawn nor clickable.
            Me.Region = New Region(GrPath)
            GrPath.Dispose()

            photoHelper.AdjustFonts(Me)
        Catch ex As Exception
            ' Any failure while shaping or setting fonts closes the dialog.
            Me.Close()
        End Try

    End Sub


    Private Sub picSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.Click
        Try
            Dim fnd As PictureBox = CType(sender, PictureBox)
            fnd.Image = My.Resources.btnOK_CheckGreen30
            ' The author is stored before DialogResult is set, because setting it on a modally
            ' shown form closes that form.
            tExifOpt.Author = txNewAuthor.Text


            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSave_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSave.MouseDown
        Try
            Dim fnd As PictureBox = CType(sender, PictureBox)
            fnd.Image = My.Resources.btnOK_CheckGreen30_MClick
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.MouseEnter
        Try
            Dim fnd As PictureBox = CType(sender, PictureBox)
            fnd.Image = My.Resources.btnOK_CheckGreen30_MOver
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.MouseLeave
        Try
            Dim fnd As PictureBox = CType(sender, PictureBox)
            fnd.Image = My.Resources.btnOK_CheckGreen30
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Try
            Dim fnd As PictureBox = CType(sender, PictureBox)
            fnd.Image = My.Resources.btnCancel_XRed30
            ' Cancel leaves tExifOpt unchanged.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCancel.MouseDown
        Try
            Dim fnd As PictureBox = CType(sender, PictureBox)
            fnd.Image = My.Resources.btnCancel_XRed30_MClick
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picCancel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseEnter
        Try
            Dim fnd As PictureBox = CType(sender, PictureBox)
            fnd.Image = My.Resources.btnCancel_XRed30_MOver
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseLeave
        Try
            Dim fnd As PictureBox = CType(sender, PictureBox)
            fnd.Image = My.Resources.btnCancel_XRed30
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Clicking either status label copies the current author into the text box, so the user can
    ''' edit it rather than retype it.
    ''' </summary>
    Private Sub sbarCurrentAuthor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbarCurrentAuthor.Click, sbarStatus.Click
        Try
            txNewAuthor.Text = sbarCurrentAuthor.Text
        Catch ex As Exception

        End Try
    End Sub
End Class
