' Makes a message form with rounded corners that the user can drag by a label and close with a
' picture box. Load clips the form's shape once, from its size at that moment. MouseDown on the
' label records the form position and the mouse position in screen coordinates. MouseMove moves
' the form by the mouse's offset from that start while bDrag is set, and MouseUp clears it.
Imports System.Drawing.Drawing2D
Public Class fMsg

    ''' <summary>
    ''' True only between a MouseDown and MouseUp on lbDragBar, and gates form movement in
    ''' MouseMove.
    ''' </summary>
    Dim bDrag As Boolean = False
    Dim pntMStart As Point
    Dim pntFStart As Point

    Private Sub fMsg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Four arcs in 26 by 26 squares round each corner, and lines join them. Parts of the
            ' form outside the path are clipped away.
            Dim GP As New GraphicsPath
            GP.StartFigure()
            GP.AddArc(New Rectangle(0, 0, 26, 26), 180, 90)
            GP.AddLine(26, 0, Me.Width - 26, 0)
            GP.AddArc(New Rectangle(Me.Width - 26, 0, 26, 26), -90, 90)
            GP.AddLine(Me.Width, 26, Me.Width, Me.Height - 26)
            GP.AddArc(New Rectangle(Me.Width - 26, Me.Height - 26, 26, 26), 0, 90)
            GP.AddLine(Me.Width - 26, Me.Height, 26, Me.Height)
            GP.AddArc(New Rectangle(0, Me.Height - 26, 26, 26), 90, 90)
            GP.CloseFigure()

            Me.Region = New Region(GP)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub picExit_Click(sender As Object, e As EventArgs) Handles picExit.Click
        Try
            ' On a form shown with ShowDialog, this closes it and returns Cancel to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception

        End Try
    End Sub


    Private Sub lbDragBar_Click(sender As Object, e As EventArgs) Handles lbDragBar.Click

    End Sub

    Private Sub lbDragBar_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag = True Then
                ' Screen coordinates keep the offset stable while the label moves with the form.
                ' For example, a drag starting at (500,300) with the form at (400,250) and the
                ' mouse now at (520,310) puts the form at (420,260).
                Dim pntMovement As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                Dim iXMovement As Integer = pntMovement.X - pntMStart.X
                Me.Left = pntFStart.X + iXMovement
                Dim iYMovement As Integer = pntMovement.Y - pntMStart.Y
                Me.Top = pntFStart.Y + iYMovement
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
        Catch ex As Exception
            bDrag = False
        End Try
    End Sub

    Private Sub picExit_MouseEnter(sender As Object, e As EventArgs) Handles picExit.MouseEnter
        Try
            Dim p As PictureBox = CType(sender, PictureBox)
            ' Enlarges the exit picture while hovered, and MouseLeave restores 34.
            p.Height = 38
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picExit_MouseLeave(sender As Object, e As EventArgs) Handles picExit.MouseLeave
        Try
            Dim p As PictureBox = CType(sender, PictureBox)
            p.Height = 34
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseDown
        bDrag = True
        pntFStart.X = Me.Left
        pntFStart.Y = Me.Top
        pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))


    End Sub

    Private Sub lbMsg_Click(sender As Object, e As EventArgs) Handles lbMsg.Click

    End Sub
End Class
