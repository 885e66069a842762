' Shows a picture's Exif properties in an owner-drawn ListView and opens a per-property edit
' dialog, which is read-only when bViewOnly is set. The caller sets sImgPath and bViewOnly before
' the form loads. Load clips the form's outline, picks button images for the mode and calls
' LoadInfo, which reads the Exif data and stores each ExifProperty in its row's Tag. A single edit
' button floats beside the selected row; DrawItem moves it, and after the dialog returns OK the
' list reloads and the old row is reselected. Dragging the label bar moves the borderless form.
Imports ExifUtils.Exif.IO
Imports ExifUtils.Exif
Imports System.Drawing.Drawing2D

Public Class fExifInfo

    ''' <summary>
    ''' True only between a left-button MouseDown and the MouseUp on the drag bar; MouseMove moves
    ''' the form only while this is set.
    ''' </summary>
    Dim bDrag As Boolean = False
    ''' <summary>
    ''' Screen position of the mouse and the form's location when the drag started; each move adds
    ''' the mouse offset from pntMStart to pntFStart.
    ''' </summary>
    Dim pntMStart As Point
    Dim pntFStart As Point
    ''' <summary>
    ''' Top and bottom colours of the vertical gradient painted behind selected rows.
    ''' </summary>
    Dim oLstSelectStartColor As Color = Color.LightSlateGray
    Dim oLstSelectEndColor As Color = Color.DarkSlateGray
    ''' <summary>
    ''' A new gradient brush is assigned here on every selected-subitem draw, because the gradient
    ''' must span that subitem's own bounds.
    ''' </summary>
    Dim tSTBrush As Brush
    Dim fntColHeader As Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Regular)
    Dim brColHeadBrush As Brush = System.Drawing.Brushes.Teal
    Dim fntLItem As Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular)
    ''' <summary>
    ''' Set by the caller before Load: the image whose Exif data is listed, and whether saving is
    ''' disabled in the edit dialog.
    ''' </summary>
    Friend sImgPath As String
    Friend bViewOnly As Boolean

    Public Sub New()
        InitializeComponent()
        ' lbDragBar_MouseDown has no Handles clause, so it is attached here to start dragging.
        AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
    End Sub

    Private Sub picClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Acts only when exactly one row is selected. The form is made half transparent while the
    ''' dialog is open, and the Catch restores full opacity if anything throws.
    ''' </summary>
    Private Sub picDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExifEdit.Click
        Try
            Dim tPBX As PictureBox = CType(sender, PictureBox)
            If bViewOnly Then
                tPBX.Image = My.Resources.lstSideButtonSHOW_MOver
            Else
                tPBX.Image = My.Resources.btnExif30MOver
            End If
            If lstExifProps.SelectedItems.Count = 1 Then
                Dim oEditForm As New fExifEdit
                photoHelper.AdjustFonts(oEditForm)
                ' In view-only mode all four save buttons of the dialog are disabled and given the
                ' disabled image, so the dialog can only be looked at.
                If bViewOnly Then
                    oEditForm.picSave8B.Enabled = False
                    oEditForm.picSave8B.Image = My.Resources.btnOK_CheckGreen30_Disabled
                    oEditForm.picSaveR.Enabled = False
                    oEditForm.picSaveR.Image = My.Resources.btnOK_CheckGreen30_Disabled
                    oEditForm.picSaveSV.Enabled = False
                    oEditForm.picSaveSV.Image = My.Resources.btnOK_CheckGreen30_Disabled
                    oEditForm.picSaveT.Enabled = False
                    oEditForm.picSaveT.Image = My.Resources.btnOK_CheckGreen30_Disabled
                End If
                oEditForm.Height = 216
                ' The Tag is the ExifProperty stored for that row by LoadInfo.
                oEditForm.oExifProp = CType(lstExifProps.SelectedItems.Item(0).Tag, ExifProperty)
                oEditForm.sImgPath = Me.sImgPath
                Me.Opacity = 0.5
                If oEditForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The index is captured before LoadInfo clears the list. For example, if row 7
                    ' was selected and the reload yields 10 rows, row 7 is reselected and scrolled
                    ' into view; with only 5 rows nothing is selected.
                    Dim iSelectedIndex As Integer = lstExifProps.SelectedItems(0).Index
                    If LoadInfo() = True Then
                        If iSelectedIndex > -1 Then
                            If lstExifProps.Items.Count > iSelectedIndex Then
                                lstExifProps.Items(iSelectedIndex).Selected = True
                                lstExifProps.Items(iSelectedIndex).EnsureVisible()
                            End If
                        End If
                    End If
                End If
                oEditForm.Dispose()
                Me.Opacity = 1
            End If
        Catch ex As Exception
            Me.Opacity = 1
        End Try
    End Sub

    ''' <summary>
    ''' The MouseDown, MouseEnter and MouseLeave handlers swap the edit button's image for its
    ''' state; view-only mode uses the SHOW image set throughout.
    ''' </summary>
    Private Sub picExifEdit_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picExifEdit.MouseDown
        Try
            Dim tPBX As PictureBox = CType(sender, PictureBox)
            If bViewOnly Then
                tPBX.Image = My.Resources.lstSideButtonSHOW_MClick
            Else
                tPBX.Image = My.Resources.bExifEdit_MClick
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picExifEdit_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExifEdit.MouseEnter
        Try
            Dim tPBX As PictureBox = CType(sender, PictureBox)
            If bViewOnly Then
                tPBX.Image = My.Resources.lstSideButtonSHOW_MOver
            Else
                tPBX.Image = My.Resources.bExifEdit_MOver
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picDefaults_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExifEdit.MouseLeave
        Try
            Dim tPBX As PictureBox = CType(sender, PictureBox)
            If bViewOnly Then
                tPBX.Image = My.Resources.lstSideButtonSHOW
            Else
                tPBX.Image = My.Resources.bExifEdit
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Header cells keep the default background, with their text centred both ways in the teal
    ''' semibold font.
    ''' </summary>
    Private Sub lstExifProps_DrawColumnHeader(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles lstExifProps.DrawColumnHeader
        Try
            Dim tLST As ListView
            tLST = CType(sender, ListView)
            Dim fmt As New StringFormat
            fmt.Alignment = StringAlignment.Center
            fmt.LineAlignment = StringAlignment.Center
            e.DrawBackground()
            e.Graphics.DrawString(e.Header.Text, fntColHeader, brColHeadBrush, e.Bounds, fmt)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is drawn here; the handler only places the edit button beside the selected row. The
    ''' button is shown only when the row's top is below the 24-pixel header and at most the list
    ''' height minus the row height plus 6, e.g. between 24 and 285 for a 300-pixel list with
    ''' 21-pixel rows. In every other case it is hidden.
    ''' </summary>
    Private Sub lstExifProps_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) Handles lstExifProps.DrawItem
        Try
            If lstExifProps.SelectedItems.Count = 1 Then
                If lstExifProps.SelectedItems(0).Bounds.Top > 23 Then
                    If lstExifProps.SelectedItems(0).Bounds.Top <= (lstExifProps.Height - lstExifProps.SelectedItems(0).Bounds.Height + 6) Then
                        picExifEdit.Visible = True
                        If picExifEdit.Top = 24 + lstExifProps.SelectedItems(0).Bounds.Top Then Exit Sub
                        ' The button is hidden while its Top changes and shown again afterwards.
                        picExifEdit.Visible = False
                        picExifEdit.Top = lstExifProps.Top + lstExifProps.SelectedItems(0).Bounds.Top
                        picExifEdit.Visible = True
                        Exit Sub
                    End If
                End If
            End If
            picExifEdit.Visible = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Selected subitems get the slate gradient and pale turquoise text; the rest get a white fill
    ''' with dark slate text. Exceptions are swallowed so that a failed paint does not stop the
    ''' list.
    ''' </summary>
    Private Sub lstExifProps_DrawSubItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles lstExifProps.DrawSubItem
        Dim iLine As Integer = 92
        Try
            If e.Item.Selected Then
                iLine = 95
                tSTBrush = New Drawing2D.LinearGradientBrush(e.Bounds, oLstSelectStartColor, oLstSelectEndColor, Drawing2D.LinearGradientMode.Vertical)
                iLine = 97
                e.Graphics.FillRectangle(tSTBrush, e.Bounds)
                iLine = 99
                e.Graphics.DrawString(e.SubItem.Text, fntLItem, Brushes.PaleTurquoise, CType(e.Bounds, RectangleF))
                iLine = 101
            Else
                iLine = 102
                e.Graphics.FillRectangle(Brushes.White, e.Bounds)
                iLine = 105
                e.Graphics.DrawString(e.SubItem.Text, fntLItem, Brushes.DarkSlateGray, CType(e.Bounds, RectangleF))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub fExifInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The path rounds only the two top corners, with 20-pixel arcs from the 40-pixel box. The
        ' right and bottom edges are straight lines, and CloseFigure adds the left edge back to
        ' the first arc.
        Try
            'Use a standard corner radius
            Dim radius As Integer = 40
            'Create a GraphicsPath to hold the form corners
            Dim form_path As GraphicsPath = New GraphicsPath()
            'Start a figure
            form_path.StartFigure()
            ' Upper left corner.
            form_path.AddArc(New Rectangle(0, 0, radius, radius),
                180, 90)
            ' Straight line across the top.
            form_path.AddLine(radius \ 2, 0, Me.Width - radius,
                0)
            ' Upper right corner.
            form_path.AddArc(New Rectangle(Me.Width - radius, 0,
                radius, radius), -90, 90)
            ' Line for the right side
            form_path.AddLine(Me.Width, radius \ 2, Me.Width, Me.Height)
            ' Line for the bottom
            form_path.AddLine(Me.Width, Me.Height, 0, Me.Height)
            ' Close the figure
            form_path.CloseFigure()

            ' Enclose the form in that shape.
            Me.Region = New System.Drawing.Region(form_path)

            ' The edit button starts with the resting image for the current mode.
            If bViewOnly Then
                picExifEdit.Image = My.Resources.lstSideButtonSHOW
            Else
                picExifEdit.Image = My.Resources.bExifEdit
            End If
            photoHelper.AdjustFonts(Me)
            LoadInfo()
        Catch ex As Exception
            ' Any failure while loading, including a failed file copy in LoadInfo, is shown to the
            ' user and the form closes.
            MsgBox(ex.Message)
            Me.Close()
        End Try
    End Sub

    Private Sub lbDragBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbDragBar.Click

    End Sub

    ''' <summary>
    ''' Screen coordinates are used because the label moves with the form. For example, a press at
    ''' screen (500,300) with the form at (400,250), followed by a move to (530,310), puts the form
    ''' at (430,260).
    ''' </summary>
    Private Sub lbDragBar_MouseMove(ByVal sender As System.Object,
                                     ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            Dim pntMEnd As Point
            If bDrag Then
                pntMEnd = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                Dim deltaX As Integer = pntMEnd.X - pntMStart.X
                Me.Left = pntFStart.X + deltaX
                Dim deltaY As Integer = pntMEnd.Y - pntMStart.Y
                Me.Top = pntFStart.Y + deltaY
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbDragBar_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            ' After a drag the list is invalidated, so DrawItem runs again and repositions the
            ' edit button.
            If bDrag Then lstExifProps.Invalidate()
            bDrag = False
        Catch ex As Exception
            bDrag = False
            Me.Opacity = 1
        End Try
    End Sub
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Only the left button starts a drag.
        If e.Button = MouseButtons.Left Then
            bDrag = True
            pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
            pntFStart = Me.Location
        End If
    End Sub

    Private Sub lstExifProps_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstExifProps.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The close button's image follows the press, hover and leave states; only a left-button press
    ''' shows the clicked image.
    ''' </summary>
    Private Sub picClose_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                picClose.Image = My.Resources.ExitSquare50_MClick
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picClose_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClose.MouseEnter
        Try
            picClose.Image = My.Resources.ExitSquare50_MOver
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClose.MouseLeave
        Try
            picClose.Image = My.Resources.ExitSquare50
        Catch ex As Exception
        End Try
    End Sub

#Region "/* LOGO */"
    Private Sub picLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLogo.Click

    End Sub
#End Region

    ''' <summary>
    ''' Copies the image to a new temp file and reads the Exif data from that copy. It then rebuilds
    ''' the list and the date and file labels. The copy sits outside the Try, so a copy failure
    ''' reaches the caller; any later exception returns False.
    ''' </summary>
    Private Function LoadInfo() As Boolean
        Dim sTmpFile As String = helperClasses.commLib.NextFileName(System.IO.Path.GetTempPath, "~PHM", ".jpg", 0).Replace("\\", "\")
        Dim fs As System.IO.FileStream
        System.IO.File.Copy(sImgPath, sTmpFile)
        Try
            Dim bmp As Bitmap
            fs = System.IO.File.Open(sTmpFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ' libgdiplus (Mono) reads the Exif PropertyItems only when the image is loaded from a file.
            bmp = Image.FromFile(fs.Name)
            ' The stream and bitmap are closed right after the Exif collection is read, before the
            ' list is filled.
            Dim oExifData As ExifPropertyCollection
            oExifData = ExifReader.GetExifData(bmp)
            fs.Close()
            fs.Dispose()
            bmp.Dispose()
            Dim sTmp As String
            Dim oExP As ExifProperty
            Dim oLstEntry As ListViewItem
            lbTakenDate.Text = ""
            lbFile.Text = System.IO.Path.GetFileName(sImgPath)
            lstExifProps.Items.Clear()
            sTmp = ""

            For i As Integer = 0 To oExifData.Count - 1
                oExP = oExifData(i)
                sTmp = ""
                Select Case oExP.ID
                    ' Properties with these tag IDs are left out of the list.
                    Case &H301, &H302, &H5010, &H5011, &H8828, &H927C, &H9286, &HA40B
                        Continue For
                End Select

                oLstEntry = New ListViewItem()
                oLstEntry.Tag = oExP
                ' Tag &H9003 also fills the taken-date label; if it is absent the label stays
                ' empty.
                If oExP.ID = &H9003 Then
                    lbTakenDate.Text = "PHOTO TAKEN ON:  " + oExP.DisplayValue
                End If
                ' Name is the index in the Exif collection, not the row index, because skipped
                ' tags leave gaps. If property 2 is skipped, the third row is named "3".
                oLstEntry.Name = i.ToString
                ' These tag IDs get fixed labels; all others use the library's DisplayName.
                Select Case oExP.ID
                    Case &H8830
                        oLstEntry.Text = "Sensitivity Type"
                    Case &HA430
                        oLstEntry.Text = "Camera Owner Name"
                    Case &HA431
                        oLstEntry.Text = "Body Serial Number"
                    Case &HA433
                        oLstEntry.Text = "Lens Make"
                    Case &HA434
                        oLstEntry.Text = "Lens Model"
                    Case &HA435
                        oLstEntry.Text = "Lens Serial Number"
                    Case &H5042
                        oLstEntry.Text = "Interoperability Version"
                    Case Else
                        oLstEntry.Text = oExP.DisplayName
                End Select
                ' Strings longer than 100 characters are cut to their first 50 plus ". . .", so a
                ' 120-character value shows as 55 characters. If the conversion below throws, the
                ' value cell stays empty.
                If oExP.Type = ExifType.String AndAlso oExP.DisplayValue.Length > 100 Then
                    sTmp = oExP.DisplayValue.Substring(0, 50) + ". . ."
                Else
                    Try
                        If oExP.Type = ExifType.String Then
                            sTmp = oExP.DisplayValue
                        Else
                            sTmp = Convert.ToString(oExP.DisplayValue)
                        End If
                    Catch ex As Exception
                    End Try
                End If
                oLstEntry.SubItems.Add(sTmp)
                lstExifProps.Items.Add(oLstEntry)
            Next
            ' Rows take 21 pixels each and the header 24. When the rows would not fit, the value
            ' column narrows from 227 to 212 and the edit button shifts from 443 to 446; for
            ' example, 14 rows need 318 pixels, more than a 300-pixel list.
            If lstExifProps.Items.Count * 21 + 24 > lstExifProps.Height Then
                picExifEdit.Left = 446
                lstExifProps.Columns.Item(1).Width = 212
            Else
                picExifEdit.Left = 443
                lstExifProps.Columns.Item(1).Width = 227
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
