''' <summary>
''' A message dialog with rounded top corners and picture-box buttons. On load it clips the window
''' to that shape and adjusts its fonts. Each button swaps between normal, hover and pressed images
''' as the mouse moves over it. OK and Cancel close the dialog with a matching DialogResult, and the
''' close picture closes the form directly.
''' </summary>
Public Class fCustomMsg
  
  Private Sub fCustomMsg_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

  End Sub

  Private Sub fCustomMsg_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    ' intHr is the corner diameter, so each top corner has a radius of 20.
    Dim intHr As Integer = 40
    Dim gr_Path As New System.Drawing.Drawing2D.GraphicsPath
    gr_Path.StartFigure()
    ' The arc sweeps from 180 to 270 degrees inside the 40 by 40 square at the origin, drawing the
    ' top-left quarter circle that ends at (20,0).
    gr_Path.AddArc(New Rectangle(0, 0, intHr, intHr), 180, 90)
    gr_Path.AddLine(intHr \ 2, 0, Me.Width - intHr, 0)
    ' The GraphicsPath joins consecutive segments with straight lines. For a 300-wide form, the
    ' top line ends at x=260 and this arc starts at (280,0).
    gr_Path.AddArc(New Rectangle(Me.Width - intHr, 0, intHr, intHr), -90, 90)
    ' Only the top corners are rounded. The right and bottom edges run square down to (Width,
    ' Height) and back to x=0.
    gr_Path.AddLine(Me.Width, intHr \ 2, Me.Width, Me.Height)
    gr_Path.AddLine(Me.Width, Me.Height, 0, Me.Height)
    gr_Path.CloseFigure()
    ' The region limits both painting and mouse hits to the path. It is built from the size at
    ' load time, so a later resize keeps the old shape.
    Me.Region = New Region(gr_Path)

    photoHelper.AdjustFonts(Me)

  End Sub

#Region "Control Box Icons"

#Region "OK Button"

  Private Sub picOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOK.Click
    Try
      Dim picIcon As PictureBox = CType(sender, PictureBox)
      ' The normal image is restored before the result is set, so the pressed image does not stay
      ' visible.
      picIcon.Image = My.Resources.btnOK_CheckGreen30
      ' On a form shown with ShowDialog, setting DialogResult closes it and returns OK to the
      ' caller.
      Me.DialogResult = Windows.Forms.DialogResult.OK
    Catch ex As Exception

    End Try
  End Sub

  Private Sub picOK_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOK.MouseDown
    Try
      Dim picIcon As PictureBox = CType(sender, PictureBox)
      ' The pressed image shows for any mouse button here, unlike the close picture, which reacts
      ' only to the left button.
      picIcon.Image = My.Resources.btnOK_CheckGreen30_MClick
    Catch ex As Exception

    End Try
  End Sub

  Private Sub picOK_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOK.MouseEnter
    Try
      Dim picIcon As PictureBox = CType(sender, PictureBox)
      picIcon.Image = My.Resources.btnOK_CheckGreen30_MOver
    Catch ex As Exception

    End Try
  End Sub

  Private Sub picOK_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOK.MouseLeave
    Try
      Dim picIcon As PictureBox = CType(sender, PictureBox)
      picIcon.Image = My.Resources.btnOK_CheckGreen30
    Catch ex As Exception

    End Try
  End Sub

#End Region

#Region "CANCEL Button"

  Private Sub picCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.Click
    Try
      Dim picIcon As PictureBox = CType(sender, PictureBox)
      picIcon.Image = My.Resources.btnCancel_XRed30
      ' Returns Cancel to a ShowDialog caller, the same result the close picture produces by
      ' closing the form.
      Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Catch ex As Exception

    End Try
  End Sub

  Private Sub picCancel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCancel.MouseDown
    Try
      Dim picIcon As PictureBox = CType(sender, PictureBox)
      picIcon.Image = My.Resources.btnCancel_XRed30_MClick
    Catch ex As Exception

    End Try
  End Sub

  Private Sub picCancel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseEnter
    Try
      Dim picIcon As PictureBox = CType(sender, PictureBox)
      picIcon.Image = My.Resources.btnCancel_XRed30_MOver
    Catch ex As Exception

    End Try
  End Sub

  Private Sub picCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseLeave
    Try
      Dim picIcon As PictureBox = CType(sender, PictureBox)
      picIcon.Image = My.Resources.btnCancel_XRed30
    Catch ex As Exception

    End Try
  End Sub

#End Region

#Region "CLOSE X Button"

  '-- mouse click
  Private Sub picClose_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown
    Try
      ' Only the left button switches to the pressed image.
      If (e.Button = Windows.Forms.MouseButtons.Left) Then
        picClose.Image = My.Resources.ExitSquare50_MClick
      End If
    Catch ex As Exception

    End Try
  End Sub

  '-- mouse enters
  Private Sub picClose_MouseEnter(sender As Object, e As System.EventArgs) Handles picClose.MouseEnter
    Try
      picClose.Image = My.Resources.ExitSquare50_MOver
    Catch ex As Exception
    End Try
  End Sub

  '-- mouse leaves
  Private Sub picClose_MouseLeave(sender As Object, e As System.EventArgs) Handles picClose.MouseLeave
    Try
      picClose.Image = My.Resources.ExitSquare50
    Catch ex As Exception
    End Try
  End Sub

  '-- click
  Private Sub picClose_Click(sender As Object, e As System.EventArgs) Handles picClose.Click
    Try
      ' No DialogResult is set here, so a ShowDialog caller receives Cancel.
      Me.Close()
    Catch ex As Exception
    End Try
  End Sub

#End Region

#End Region

  Private Sub lbDragBar_Click(sender As System.Object, e As System.EventArgs) Handles lbDragBar.Click

  End Sub

  Private Sub picNoMoreWarnings_Click(sender As System.Object, e As System.EventArgs) Handles picNoMoreWarnings.Click, lbNoMoreWarnings.Click

  End Sub
End Class
