Imports System.IO
Imports helperClasses.commLib

Public Class fFullScreen

	Private Sub fFullScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
		Me.Close()
	End Sub
	Public Sub LoadPic(sPath As String)
		Dim fs As FileStream
		Dim bmpShow As Bitmap

		Try
			Dim sNewPath As String = NextFileName(Path.GetTempPath, "~PHelp", ".jpg", 0).Replace("\\", "\")

			' Reading from a temporary copy keeps the stream from holding the caller's file open;
			' any failure here is swallowed by the outer Catch.
			File.Copy(sPath, sNewPath)

			Try

				Me.WindowState = FormWindowState.Maximized

				Me.Opacity = 1

				fs = File.Open(sNewPath, FileMode.Open, FileAccess.Read)
				bmpShow = Bitmap.FromStream(fs, False, False)

				Me.panComposite.Visible = False

				Dim rectWorkingArea As System.Drawing.Rectangle
				rectWorkingArea = Screen.FromControl(Me).WorkingArea
				' The frame is placed in a window of the working area's size; a smaller window would shift it when maximized.
				Me.Bounds = rectWorkingArea

				Me.panComposite.Height = rectWorkingArea.Height - 20

				' The frame uses a fixed 3:2 or 2:3 shape, not the photo's own ratio.
				If bmpShow.Width > bmpShow.Height Then
					' landscape
					Me.panComposite.Width = Me.panComposite.Height * 3 / 2
				Else
					' portrait or square
					Me.panComposite.Width = Me.panComposite.Height * 2 / 3
				End If

				Me.panComposite.Left = (rectWorkingArea.Width / 2) - (Me.panComposite.Width / 2)

				Me.panComposite.Visible = True

				' A new bitmap gives the picture box its own copy of the pixels, so the bitmap and
				' the stream it was read from can be released next.
				Me.picPhoto.Image = New Bitmap(bmpShow)

				fs.Close()
				fs.Dispose()

				bmpShow.Dispose()

				Me.panComposite.Visible = True


			Catch ex As Exception
				If Not IsNothing(bmpShow) Then bmpShow.Dispose()
				If Not IsNothing(fs) Then fs.Dispose()
			Finally
				File.Delete(sNewPath)
			End Try

		Catch ex As Exception

		End Try

	End Sub
	Public Sub LoadPic(tNPic As Bitmap)
		Try

			Dim bmpShow As Bitmap = CType(tNPic.Clone, Bitmap)

			Try


				Me.WindowState = FormWindowState.Maximized

				Me.panComposite.Visible = False

				Dim rectWorkingArea As System.Drawing.Rectangle
				rectWorkingArea = Screen.FromControl(Me).WorkingArea
				' The frame is placed in a window of the working area's size; a smaller window would shift it when maximized.
				Me.Bounds = rectWorkingArea

				Me.panComposite.Height = rectWorkingArea.Height - 20

				' width availble is screen with less the buttons at the side of the window

				Dim iMaxWidth As Integer = rectWorkingArea.Width - 20 - 20 - 6
				Dim iMaxHeight As Integer = rectWorkingArea.Height - 20 - 20 - 6

				' assume width is limitimg (must be later code proves or disproves)
				' first assume that the width is the limiting dimension
				' find theroretical width if full hieght is used
				Dim iWidth As Integer = CInt((iMaxHeight * bmpShow.Width) / bmpShow.Height)
				' Example on a 1920x1080 working area with a 4000x3000 photo: limits are
				' 1874x1034, iWidth = 1379, so height limits and the panel is 1425 wide at Left
				' 247.
				Dim iHeight As Integer = CInt((iMaxWidth * bmpShow.Height) / bmpShow.Width)

				If iWidth > iMaxWidth Then
					' too wide

					Me.panComposite.Width = rectWorkingArea.Width - 20
					Me.panComposite.Left = 10
					Me.panComposite.Height = iHeight + 20 + 20 + 6
					Me.panComposite.Top = (rectWorkingArea.Height - Me.panComposite.Height) \ 2

				Else
					' use largest posisble height
					Me.panComposite.Height = rectWorkingArea.Height - 20
					Me.panComposite.Top = 10
					Me.panComposite.Width = iWidth + 20 + 20 + 6
					Me.panComposite.Left = (rectWorkingArea.Width - Me.panComposite.Width) \ 2

				End If

				Me.panComposite.Visible = True

				Me.picPhoto.Image = CType(bmpShow.Clone, Image)

				bmpShow.Dispose()

				Me.panComposite.Visible = True


			Catch ex As Exception
				If Not IsNothing(bmpShow) Then bmpShow.Dispose()
			End Try

		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' Clicking the photo closes the window too.
	''' </summary>
	Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPhoto.Click, picExit.Click
		Me.Close()
	End Sub

	Private Sub fFullScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

	End Sub

End Class
