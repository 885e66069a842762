Imports ExifUtils.Exif

''' <summary>
''' Borderless dialog that edits the value of one EXIF entry (oExifProp) in the way its type asks
''' for and writes it to the photo at sImgPath. It returns OK only once the photo has been written;
''' any other exit is Cancel.
''' </summary>
Public Class fExifEdit
    ''' <summary>
    ''' Both must be assigned before the form is shown; its Load closes it when oExifProp is Nothing.
    ''' </summary>
    Friend oExifProp As ExifProperty
    Friend sImgPath As String
    Private bDrag As Boolean = False
    Private pntMStart As Point
    Private pntFStart As Point

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub fExifEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim iOval As Integer = 40

            Dim GrPath As New Drawing2D.GraphicsPath
            GrPath.StartFigure()
            ' Rounded top corners as in the other dialogs; the caller sets the height first.
            GrPath.AddArc(New Rectangle(0, 0, iOval, iOval), 180, 90)       'Top Left 
            GrPath.AddLine(iOval \ 2, 0, Me.Width - iOval, 0)
            GrPath.AddArc(New Rectangle(Me.Width - iOval, 0, iOval, iOval), -90, 90) 'Top Right 
            GrPath.AddLine(Me.Width, iOval \ 2, Me.Width, Me.Height)
            GrPath.AddLine(Me.Width, Me.Height, 0, Me.Height)
            GrPath.CloseFigure()
            Me.Region = New Region(GrPath)

            lbPropName.Text = oExifProp.DisplayName & "  (0x" & oExifProp.ID.ToString("X4") & ")"
            lbPropValue.Text = oExifProp.DisplayValue
            ' One panel a kind of value; each has its own save button.
            Select Case oExifProp.Type
                Case ExifType.Ascii
                    txText.Text = oExifProp.DisplayValue
                    panText.Visible = True
                Case ExifType.UInt16, ExifType.UInt32, ExifType.Int32
                    txValue.Text = ValueText(oExifProp.Value, " ")
                    panValue.Visible = True
                Case ExifType.URational, ExifType.Rational
                    ' Rationals are numerator, denominator pairs: {1, 125} shows as "1/125".
                    Dim sParts() As String = ValueText(oExifProp.Value, " ").Split(" "c)
                    Dim sText As String = ""
                    For i As Integer = 0 To sParts.Length - 2 Step 2
                        sText &= sParts(i) & "/" & sParts(i + 1) & " "
                    Next
                    txRational.Text = sText.Trim
                    panRational.Visible = True
                Case Else
                    txBytes.Text = ValueText(oExifProp.Value, " ")
                    panBytes.Visible = True
            End Select
        Catch ex As Exception
            ' Without an entry to edit the dialog closes, which returns Cancel.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A scalar value as text, or the items of an array value joined by sSep; "" for Nothing.
    ''' </summary>
    Private Function ValueText(ByVal oValue As Object, ByVal sSep As String) As String
        If oValue Is Nothing Then Return ""
        If TypeOf oValue Is Array Then
            Dim sItems As New List(Of String)
            For Each oItem As Object In CType(oValue, Array)
                sItems.Add(oItem.ToString)
            Next
            Return String.Join(sSep, sItems)
        End If
        Return oValue.ToString
    End Function

    ''' <summary>
    ''' The numbers in sText, separated by spaces, commas or (for rationals) slashes, each read by
    ''' fnParse. No number, or one that does not parse, throws.
    ''' </summary>
    Private Function ParseAll(Of T)(ByVal sText As String, ByVal fnParse As Func(Of String, T)) As T()
        Dim sParts() As String = sText.Split(New Char() {" "c, ","c, "/"c}, StringSplitOptions.RemoveEmptyEntries)
        If sParts.Length = 0 Then Throw New FormatException("No value")
        Dim tValues(sParts.Length - 1) As T
        For i As Integer = 0 To sParts.Length - 1
            tValues(i) = fnParse(sParts(i).Trim)
        Next
        Return tValues
    End Function

    ''' <summary>
    ''' One number stays a scalar, several make an array, as the reader gives them.
    ''' </summary>
    Private Function OneOrAll(Of T)(ByVal tValues() As T) As Object
        If tValues.Length = 1 Then Return tValues(0)
        Return tValues
    End Function

    ''' <summary>
    ''' The typed value for oExifProp's type, read from the visible panel's text box.
    ''' </summary>
    Private Function ReadValue() As Object
        Select Case oExifProp.Type
            Case ExifType.Ascii
                Return txText.Text
            Case ExifType.UInt16
                Return OneOrAll(ParseAll(txValue.Text, Function(s) UShort.Parse(s)))
            Case ExifType.UInt32
                Return OneOrAll(ParseAll(txValue.Text, Function(s) UInteger.Parse(s)))
            Case ExifType.Int32
                Return OneOrAll(ParseAll(txValue.Text, Function(s) Integer.Parse(s)))
            Case ExifType.URational, ExifType.Rational
                If Not txRational.Text.Contains("/") Then Throw New FormatException("No denominator")
                Dim oParts As Array
                If oExifProp.Type = ExifType.URational Then
                    oParts = ParseAll(txRational.Text, Function(s) UInteger.Parse(s))
                Else
                    oParts = ParseAll(txRational.Text, Function(s) Integer.Parse(s))
                End If
                If oParts.Length Mod 2 <> 0 Then Throw New FormatException("Unpaired numerator")
                Return oParts
            Case Else
                Return OneOrAll(ParseAll(txBytes.Text, Function(s) Byte.Parse(s)))
        End Select
    End Function

    Private Sub picSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSaveT.Click, picSaveSV.Click, picSaveR.Click, picSave8B.Click
        Dim oNewProp As New ExifProperty
        Try
            Dim fnd As PictureBox = CType(sender, PictureBox)
            ' Restores the normal image, replacing the pressed image set on MouseDown.
            fnd.Image = My.Resources.btnOK_CheckGreen30
            lbMsg.Text = ""
            oNewProp.ID = oExifProp.ID
            oNewProp.Type = oExifProp.Type
            oNewProp.Value = ReadValue()
        Catch ex As Exception
            lbMsg.Text = "The value does not suit this entry."
            Exit Sub
        End Try
        Try
            ' oExifProp keeps its old value unless the photo was written.
            If photoHelper.SaveEXIFProperty(sImgPath, oNewProp) Then
                oExifProp.Value = oNewProp.Value
                ' Setting DialogResult closes a form shown with ShowDialog.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                lbMsg.Text = "The photo could not be written."
            End If
        Catch ex As Exception
            lbMsg.Text = "The photo could not be written."
        End Try
    End Sub

    Private Sub picSave_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSaveT.MouseDown, picSaveSV.MouseDown, picSaveR.MouseDown, picSave8B.MouseDown
        Try
            Dim fnd As PictureBox = CType(sender, PictureBox)
            fnd.Image = My.Resources.btnOK_CheckGreen30_MClick
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSaveT.MouseEnter, picSaveSV.MouseEnter, picSaveR.MouseEnter, picSave8B.MouseEnter
        Try
            Dim fnd As PictureBox = CType(sender, PictureBox)
            fnd.Image = My.Resources.btnOK_CheckGreen30_MOver
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSaveT.MouseLeave, picSaveSV.MouseLeave, picSaveR.MouseLeave, picSave8B.MouseLeave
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
            ' Cancel leaves the photo and oExifProp unchanged.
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
            ' Closing a modal form this way makes ShowDialog return Cancel.
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                bDrag = True
                pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                pntFStart = Me.Location
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                ' Screen coordinates, because the label moves with the form.
                Dim pntMPos As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                Me.Left = pntFStart.X + pntMPos.X - pntMStart.X
                Me.Top = pntFStart.Y + pntMPos.Y - pntMStart.Y
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        bDrag = False
    End Sub
End Class
