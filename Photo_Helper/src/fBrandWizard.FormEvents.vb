' Gives the branding wizard form its load-time shape and contents, then keeps its tab and location
' highlights in step with the mouse and the current settings. The Load handler can widen the
' layout for landscape, clips the window to rounded top corners and calls PopulateForm to fill the
' font lists and pick the starting tab. The shared state is photoHelper.ProcessingInfo:
' BrandingType (1 to 4) decides which tab is active and so ignores hover, and BrandingLocation
' decides which of nine location pictures keeps its image. Clicking a location panel writes
' BrandingLocation and then calls SynchTabSelection again for the active type. Each method wraps
' its body in Try with an empty Catch, so any exception stops that method silently and can leave
' the UI partly updated.
#Region " Imports "

Imports CommonLibrary

#End Region

Partial Public Class fBrandWizard
    Inherits System.Windows.Forms.Form

#Region " Form Events "

    'On load
    Private Sub fBrandWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The landscape resize must come before the path is built, because the right-hand arc and
        ' edges below are placed from Me.Width.
        Try
            'Set width
            If bLandscape Then
                ' Only the landscape layout changes size here; otherwise the designer's width and
                ' the composite panel's bounds stay as they are.
                Me.Width = 1259
                panComposite.Top = 70
                panComposite.Width = 505
                panComposite.Height = 345
            End If

            'Set curve to form
            Dim nCurveWidth As Integer = 21
            ' nCurveWidth is the side of the square each corner arc is drawn in, so 21 gives a
            ' corner radius of 10.5 pixels.
            Dim gp As New Drawing2D.GraphicsPath

            'Draw into graphic path
            gp.StartFigure()

            'Do top arcs
            gp.AddArc(New System.Drawing.Rectangle(0, 0, nCurveWidth, nCurveWidth), 180, 90)
            ' GraphicsPath joins the segments of one figure with straight lines, so the gaps are
            ' closed automatically. With Width 1259 this line ends at x 1217, and the next arc
            ' starts at x 1248.5, its top centre point.
            gp.AddLine(nCurveWidth, 0, Me.Width - (nCurveWidth * 2), 0)
            ' The arc sweeps from -90 to 0 degrees, from the top edge down to (Width, 10.5),
            ' giving the top-right corner.
            gp.AddArc(New System.Drawing.Rectangle(Me.Width - nCurveWidth, 0, nCurveWidth, nCurveWidth), -90, 90)
            ' The right edge runs straight to the bottom, so both bottom corners stay square.
            gp.AddLine(Me.Width, nCurveWidth, Me.Width, Me.Height)

            ' This is the bottom edge. CloseFigure then draws the left edge from (0, Height) back
            ' up to the first arc's start at (0, 10.5).
            gp.AddLine(Me.Width, Me.Height, 0, Me.Height)

            gp.CloseFigure()

            ' Setting Region clips the window to the path, so pixels outside the rounded corners
            ' are neither painted nor hit-tested.
            Me.Region = New Region(gp)
            ' The path is only needed to build the Region, so it is disposed at once.
            gp.Dispose()

            ' PopulateForm runs inside the same Try, so an exception while shaping the form means
            ' the fonts and tabs are never filled.
            PopulateForm()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills both font combos from the installed fonts and selects the starting tab from
    ''' ProcessingInfo. It is called only from Load, so calling it again would add every font a
    ''' second time.
    ''' </summary>
    Private Sub PopulateForm()
        Try
            Dim pInfo As clsProcessingInfo = photoHelper.ProcessingInfo

            ' Both the author and custom text combos get the same list of font family names.
            Dim installedFonts As New System.Drawing.Text.InstalledFontCollection()

            'Load Fonts combos
            For Each font As System.Drawing.FontFamily In installedFonts.Families
                ' Items are added unsorted; the Sorted flags set after the loop sort what is
                ' already there and keep any later additions in order.
                cmbAuthorFont.Items.Add(font.Name)
                cmbCTFont.Items.Add(font.Name)
            Next
            ' The collection is disposed as soon as the names are copied into the combos as
            ' strings.
            installedFonts.Dispose()

            'Sort fonts
            cmbAuthorFont.Sorted = True
            cmbCTFont.Sorted = True

            'Set synch tab panels
            Select Case pInfo.BrandingType
                ' Type 4 opens the image tab and type 3 the custom text tab. Types 1 and 2 open
                ' the author tab only if OriginalAuthor has text, and otherwise the image tab. Any
                ' other value selects no tab.
                Case 4
                    Me.SynchTabSelection(lbTabImage)
                Case 3 : Me.SynchTabSelection(lbTabCustomText) : Exit Select
                Case 1, 2
                    ' If OriginalAuthor is Nothing, reading Length throws, and the empty Catch
                    ' leaves the form with no tab selected.
                    If pInfo.OriginalAuthor.Length > 0 Then
                        Me.SynchTabSelection(lbTabAuthor) : Exit Select
                    Else
                        Me.SynchTabSelection(lbTabImage) : Exit Select
                    End If
                Case Else : Exit Select
            End Select

            ' This clears only the local reference; the shared ProcessingInfo object and its
            ' settings are left as they are.
            pInfo = Nothing
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " Common Form Events "

    ''' <summary>
    ''' The same help text goes to the help label on each of the three tabs, so it appears whichever
    ''' tab is showing.
    ''' </summary>
    Private Sub trackOpacity_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles trackOpacity.MouseEnter
        Try
            lbCTToolHelp.Text = "Watermark Opacity." & vbNewLine & vbNewLine & _
                    "Adjust the watermark transparency level. Accpted values range from 1% to 100%."
            lbATToolHelp.Text = "Watermark Opacity." & vbNewLine & vbNewLine & _
                    "Adjust the watermark transparency level. Accpted values range from 1% to 100%."
            lbImgToolHelp.Text = "Watermark Opacity." & vbNewLine & vbNewLine & _
                    "Adjust the watermark transparency level. Accpted values range from 1% to 100%."
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Whatever value the user drags to, releasing the mouse sets the slider back to 100. Opacity
    ''' cannot be left below 100 from this form.
    ''' </summary>
    Private Sub trackOpacity_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trackOpacity.MouseUp
        Try
            ' Assigning Value here can raise ValueChanged but not Scroll, so the tooltip still
            ' shows the last value dragged to.
            trackOpacity.Value = 100
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Scroll fires during the drag, before MouseUp, so the tooltip shows the dragged value, for
    ''' example 40%, just before it is reset to 100.
    ''' </summary>
    Private Sub trackOpacity_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trackOpacity.Scroll
        Try
            ToolTip1.SetToolTip(trackOpacity, _
                "Watermark Opacity" & vbNewLine & vbNewLine & _
                    "New Watermark Opacity will be set to " & trackOpacity.Value.ToString & "%" & vbNewLine & _
                    "This feature is available only in PRO version. For more info please contact us via www.vendor-site.example")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Gives the hover background to a tab label only when that tab is not the active one. With
    ''' BrandingType 3, hovering over the author label shows tabBackOver135, while hovering over the
    ''' custom text label does nothing.
    ''' </summary>
    Private Sub TabLabel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbTabAuthor.MouseEnter, lbTabImage.MouseEnter, lbTabCustomText.MouseEnter
        Try
            ' The sender is converted from Object to Label implicitly, which relies on the handler
            ' being wired only to the three tab labels.
            Dim lb As Label = sender
            ' Labels are matched by Name, so each designer name must be unique for the right case
            ' to run.
            Select Case lb.Name
                Case lbTabAuthor.Name
                    ' Types 1 and 2 both make the author tab active, so the Then branch is left
                    ' empty and the active tab's background is never replaced.
                    If photoHelper.ProcessingInfo.BrandingType = 1 Or _
                                photoHelper.ProcessingInfo.BrandingType = 2 Then
                    Else
                        tabAuthor.BackgroundImage = My.Resources.Resources.tabBackOver135
                    End If
                    Exit Select
                Case lbTabCustomText.Name
                    If photoHelper.ProcessingInfo.BrandingType <> 3 Then
                        tabCustomText.BackgroundImage = My.Resources.Resources.tabBackOver135
                    End If
                    Exit Select
                Case lbTabImage.Name
                    If photoHelper.ProcessingInfo.BrandingType <> 4 Then
                        tabImage.BackgroundImage = My.Resources.Resources.tabBackOver135
                    End If
                    Exit Select
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Undoes TabLabel_MouseEnter by restoring the shadow background under the same active-tab
    ''' test, so a tab that became active while hovered keeps its active look.
    ''' </summary>
    Private Sub lbTabBinary_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbTabAuthor.MouseLeave, lbTabImage.MouseLeave, lbTabCustomText.MouseLeave
        Try
            Dim lb As Label = sender
            Select Case lb.Name
                Case lbTabAuthor.Name
                    If photoHelper.ProcessingInfo.BrandingType = 1 Or _
                                photoHelper.ProcessingInfo.BrandingType = 2 Then
                    Else
                        tabAuthor.BackgroundImage = My.Resources.Resources.tabBack135Shadow
                    End If
                    Exit Select
                Case lbTabCustomText.Name
                    If photoHelper.ProcessingInfo.BrandingType <> 3 Then
                        tabCustomText.BackgroundImage = My.Resources.Resources.tabBack135Shadow
                    End If
                    Exit Select
                Case lbTabImage.Name
                    If photoHelper.ProcessingInfo.BrandingType <> 4 Then
                        tabImage.BackgroundImage = My.Resources.Resources.tabBack135Shadow
                    End If
                    Exit Select
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each of the nine panels stands for one BrandingLocation. Clicking the location already
    ''' chosen does nothing. Otherwise the click stores the new location and calls SynchTabSelection
    ''' for the active type.
    ''' </summary>
    Private Sub SelectPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles panSelBR.Click, _
        panSelMR.Click, panSelTR.Click, panSelBC.Click, panSelMC.Click, panSelTC.Click, panSelBL.Click, panSelML.Click, _
        panSelTL.Click
        Try
            ' pInfo points at the shared ProcessingInfo, so setting BrandingLocation through it
            ' changes the setting for the rest of the program.
            Dim pInfo As clsProcessingInfo = photoHelper.ProcessingInfo

            ' As with the tab labels, the panel is found by comparing its Name with each designer
            ' panel.
            Dim pan As Panel = sender
            Select Case pan.Name
                Case panSelTL.Name
                    ' Checking first skips the tab refresh when the location has not changed.
                    If pInfo.BrandingLocation <> BrandingLocation.Top_Left Then
                        pInfo.BrandingLocation = BrandingLocation.Top_Left
                        Select Case pInfo.BrandingType
                            ' Here types 1 and 2 always go to the author tab, whereas PopulateForm
                            ' sends them to the image tab when OriginalAuthor is empty.
                            Case 1, 2 : SynchTabSelection(lbTabAuthor) : Exit Select
                            Case 3 : SynchTabSelection(lbTabCustomText) : Exit Select
                            Case 4 : SynchTabSelection(lbTabImage) : Exit Select
                            Case Else : Exit Select
                        End Select
                    End If
                    Exit Select
                Case panSelTC.Name
                    If pInfo.BrandingLocation <> BrandingLocation.Top_Center Then
                        pInfo.BrandingLocation = BrandingLocation.Top_Center
                        Select Case pInfo.BrandingType
                            Case 1, 2 : SynchTabSelection(lbTabAuthor) : Exit Select
                            Case 3 : SynchTabSelection(lbTabCustomText) : Exit Select
                            Case 4 : SynchTabSelection(lbTabImage) : Exit Select
                            Case Else : Exit Select
                        End Select
                    End If
                    Exit Select
                Case panSelTR.Name
                    If pInfo.BrandingLocation <> BrandingLocation.Top_Right Then
                        pInfo.BrandingLocation = BrandingLocation.Top_Right
                        Select Case pInfo.BrandingType
                            Case 1, 2 : SynchTabSelection(lbTabAuthor) : Exit Select
                            Case 3 : SynchTabSelection(lbTabCustomText) : Exit Select
                            Case 4 : SynchTabSelection(lbTabImage) : Exit Select
                            Case Else : Exit Select
                        End Select
                    End If
                    Exit Select
                Case panSelML.Name
                    If pInfo.BrandingLocation <> BrandingLocation.Mid_Left Then
                        pInfo.BrandingLocation = BrandingLocation.Mid_Left
                        Select Case pInfo.BrandingType
                            Case 1, 2 : SynchTabSelection(lbTabAuthor) : Exit Select
                            Case 3 : SynchTabSelection(lbTabCustomText) : Exit Select
                            Case 4 : SynchTabSelection(lbTabImage) : Exit Select
                            Case Else : Exit Select
                        End Select
                    End If
                    Exit Select
                Case panSelMC.Name
                    If pInfo.BrandingLocation <> BrandingLocation.Mid_Center Then
                        pInfo.BrandingLocation = BrandingLocation.Mid_Center
                        Select Case pInfo.BrandingType
                            Case 1, 2 : SynchTabSelection(lbTabAuthor) : Exit Select
                            Case 3 : SynchTabSelection(lbTabCustomText) : Exit Select
                            Case 4 : SynchTabSelection(lbTabImage) : Exit Select
                            Case Else : Exit Select
                        End Select
                    End If
                    Exit Select
                Case panSelMR.Name
                    If pInfo.BrandingLocation <> BrandingLocation.Mid_Right Then
                        pInfo.BrandingLocation = BrandingLocation.Mid_Right
                        Select Case pInfo.BrandingType
                            Case 1, 2 : SynchTabSelection(lbTabAuthor) : Exit Select
                            Case 3 : SynchTabSelection(lbTabCustomText) : Exit Select
                            Case 4 : SynchTabSelection(lbTabImage) : Exit Select
                            Case Else : Exit Select
                        End Select
                    End If
                    Exit Select
                Case panSelBL.Name
                    If pInfo.BrandingLocation <> BrandingLocation.Bottom_Left Then
                        pInfo.BrandingLocation = BrandingLocation.Bottom_Left
                        Select Case pInfo.BrandingType
                            Case 1, 2 : SynchTabSelection(lbTabAuthor) : Exit Select
                            Case 3 : SynchTabSelection(lbTabCustomText) : Exit Select
                            Case 4 : SynchTabSelection(lbTabImage) : Exit Select
                            Case Else : Exit Select
                        End Select
                    End If
                    Exit Select
                Case panSelBC.Name
                    If pInfo.BrandingLocation <> BrandingLocation.Bottom_Center Then
                        pInfo.BrandingLocation = BrandingLocation.Bottom_Center
                        Select Case pInfo.BrandingType
                            Case 1, 2 : SynchTabSelection(lbTabAuthor) : Exit Select
                            Case 3 : SynchTabSelection(lbTabCustomText) : Exit Select
                            Case 4 : SynchTabSelection(lbTabImage) : Exit Select
                            Case Else : Exit Select
                        End Select
                    End If
                    Exit Select
                Case panSelBR.Name
                    If pInfo.BrandingLocation <> BrandingLocation.Bottom_Right Then
                        pInfo.BrandingLocation = BrandingLocation.Bottom_Right
                        Select Case pInfo.BrandingType
                            Case 1, 2 : SynchTabSelection(lbTabAuthor) : Exit Select
                            Case 3 : SynchTabSelection(lbTabCustomText) : Exit Select
                            Case 4 : SynchTabSelection(lbTabImage) : Exit Select
                            Case Else : Exit Select
                        End Select
                    End If
                    Exit Select
            End Select
            ' Only the local reference is dropped; the location written above stays in
            ' ProcessingInfo.
            pInfo = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the SelLocOver hover image on the hovered location's picture unless that location is
    ''' the current one, so the selected picture's image is left alone.
    ''' </summary>
    Private Sub SelectPanel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles panSelBR.MouseEnter, _
        panSelMR.MouseEnter, panSelTR.MouseEnter, panSelBC.MouseEnter, panSelMC.MouseEnter, panSelTC.MouseEnter, _
        panSelBL.MouseEnter, panSelML.MouseEnter, panSelTL.MouseEnter
        Try
            Dim pan As Panel = sender
            Select Case pan.Name
                Case panSelTL.Name
                    If photoHelper.ProcessingInfo.BrandingLocation <> BrandingLocation.Top_Left Then picSelTL.Image = My.Resources.Resources.SelLocOver
                    Exit Select
                Case panSelTC.Name
                    If photoHelper.ProcessingInfo.BrandingLocation <> BrandingLocation.Top_Center Then picSelTC.Image = My.Resources.Resources.SelLocOver
                    Exit Select
                Case panSelTR.Name
                    If photoHelper.ProcessingInfo.BrandingLocation <> BrandingLocation.Top_Right Then picSelTR.Image = My.Resources.Resources.SelLocOver
                    Exit Select
                Case panSelML.Name
                    If photoHelper.ProcessingInfo.BrandingLocation <> BrandingLocation.Mid_Left Then picSelML.Image = My.Resources.Resources.SelLocOver
                    Exit Select
                Case panSelMC.Name
                    If photoHelper.ProcessingInfo.BrandingLocation <> BrandingLocation.Mid_Center Then picSelMC.Image = My.Resources.Resources.SelLocOver
                    Exit Select
                Case panSelMR.Name
                    If photoHelper.ProcessingInfo.BrandingLocation <> BrandingLocation.Mid_Right Then picSelMR.Image = My.Resources.Resources.SelLocOver
                    Exit Select
                Case panSelBL.Name
                    If photoHelper.ProcessingInfo.BrandingLocation <> BrandingLocation.Bottom_Left Then picSelBL.Image = My.Resources.Resources.SelLocOver
                    Exit Select
                Case panSelBC.Name
                    If photoHelper.ProcessingInfo.BrandingLocation <> BrandingLocation.Bottom_Center Then picSelBC.Image = My.Resources.Resources.SelLocOver
                    Exit Select
                Case panSelBR.Name
                    If photoHelper.ProcessingInfo.BrandingLocation <> BrandingLocation.Bottom_Right Then picSelBR.Image = My.Resources.Resources.SelLocOver
                    Exit Select
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' When the pointer reaches the background panel behind the location grid, hover images and
    ''' option backgrounds left on any control are cleared, and the location help text is shown on
    ''' all three tabs.
    ''' </summary>
    Private Sub panLocBack_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles panLocBack.MouseEnter
        Try
            ClearBlueBacks()
            ClearSelMouseOver()

            lbCTToolHelp.Text = "Watermark Location." & vbNewLine & vbNewLine & _
                    "Select the picture area where you want to place your watermark."
            lbATToolHelp.Text = "Watermark Location." & vbNewLine & vbNewLine & _
                    "Select the picture area where you want to place your watermark."
            lbImgToolHelp.Text = "Watermark Location." & vbNewLine & vbNewLine & _
                    "Select the picture area where you want to place your watermark."
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets the image of each location picture to Nothing except the one matching the current
    ''' BrandingLocation. With Mid_Center selected, eight pictures are cleared and picSelMC keeps
    ''' its image.
    ''' </summary>
    Private Sub ClearSelMouseOver()
        Try
            Dim pInfo As clsProcessingInfo = photoHelper.ProcessingInfo
            ' Each test compares with the same stored location, so exactly one picture is skipped
            ' whenever BrandingLocation holds one of the nine values.
            If pInfo.BrandingLocation <> BrandingLocation.Top_Left Then picSelTL.Image = Nothing
            If pInfo.BrandingLocation <> BrandingLocation.Top_Center Then picSelTC.Image = Nothing
            If pInfo.BrandingLocation <> BrandingLocation.Top_Right Then picSelTR.Image = Nothing
            If pInfo.BrandingLocation <> BrandingLocation.Mid_Left Then picSelML.Image = Nothing
            If pInfo.BrandingLocation <> BrandingLocation.Mid_Center Then picSelMC.Image = Nothing
            If pInfo.BrandingLocation <> BrandingLocation.Mid_Right Then picSelMR.Image = Nothing
            If pInfo.BrandingLocation <> BrandingLocation.Bottom_Left Then picSelBL.Image = Nothing
            If pInfo.BrandingLocation <> BrandingLocation.Bottom_Center Then picSelBC.Image = Nothing
            If pInfo.BrandingLocation <> BrandingLocation.Bottom_Right Then picSelBR.Image = Nothing
            pInfo = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Unlike ClearSelMouseOver, this clears backgrounds without any test, covering the size
    ''' options, the author and title draw panels and the bold, italic and glow panels on every tab.
    ''' </summary>
    Private Sub ClearBlueBacks()
        Try
            ' The AT, CT and Img groups are the author, custom text and image tab copies of the
            ' four size options, so all three tabs are reset together.
            optATMax.BackgroundImage = Nothing
            optATLarge.BackgroundImage = Nothing
            optATMedium.BackgroundImage = Nothing
            optATSmall.BackgroundImage = Nothing

            optCTMax.BackgroundImage = Nothing
            optCTLarge.BackgroundImage = Nothing
            optCTMedium.BackgroundImage = Nothing
            optCTSmall.BackgroundImage = Nothing

            optImgMax.BackgroundImage = Nothing
            optImgLarge.BackgroundImage = Nothing
            optImgMedium.BackgroundImage = Nothing
            optImgSmall.BackgroundImage = Nothing

            panDrawAuthor.BackgroundImage = Nothing
            panDrawTitle.BackgroundImage = Nothing

            ' Both text tabs have the same style panels, so both sets are cleared.
            panATBold.BackgroundImage = Nothing
            panATItalic.BackgroundImage = Nothing
            panATGlow.BackgroundImage = Nothing

            panCTBold.BackgroundImage = Nothing
            panCTGlow.BackgroundImage = Nothing
            panCTItalic.BackgroundImage = Nothing
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
