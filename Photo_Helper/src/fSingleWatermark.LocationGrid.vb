Imports CommonLibrary
Imports Microsoft.Win32
Imports ExifUtils.Exif
Imports photoBranding
Partial Public Class fSingleWatermark
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves the MouseEnter of all nine grid boxes. It shows the _Over image on the
    ''' box under the pointer and sets the other boxes to Nothing. The one exception is the box
    ''' matching WatermarkOptions.WatermarkLocation, which keeps whatever image it already has. This
    ''' handler only ever assigns Nothing or an _Over image, so it never puts back an image it
    ''' cleared.
    ''' </summary>
    Private Sub picBC_MouseEnter(sender As System.Object, e As System.EventArgs) Handles _
        picTL.MouseEnter, _
        picTC.MouseEnter, _
        picTR.MouseEnter, _
        picML.MouseEnter, _
        picMC.MouseEnter, _
        picMR.MouseEnter, _
        picBL.MouseEnter, _
        picBC.MouseEnter, _
        picBR.MouseEnter

        ' Any exception is caught and dropped. Assignments made before the throw stay in place, so
        ' the grid can be left partly updated for that hover.
        Try
            ' DirectCast throws InvalidCastException for a sender that is not a PictureBox. Only
            ' the nine grid boxes are wired to this handler, so sender is always one of them.
            Dim pb As PictureBox = DirectCast(sender, PictureBox)
            ' The match is on the Name string, not the control reference, so the nine boxes need
            ' distinct Name values. If two boxes shared a name, the earlier Case would take both.
            ' picBR has no Case of its own and is handled by the Case Else at the bottom.
            Select Case pb.Name
                Case picTL.Name
                    ' Every inner Select follows one rule, whichever box is hovered. Values 1 to
                    ' 8, then anything else, each leave exactly one box unassigned, in row order
                    ' TL, TC, TR, ML, MC, MR, BL, BC, BR. For example, 4 leaves picML alone and 9
                    ' leaves picBR alone. The other eight boxes are assigned in every branch.
                    Select Case WatermarkOptions.WatermarkLocation
                        ' For value 1 the box left alone is picTL, the hovered box itself. So
                        ' entering picTL while the location is 1 shows no highlight, and only the
                        ' other eight boxes are cleared.
                        Case 1 'Left,Top
                            'Two reasons we have to do this:
                            '	1) This allows us to determine the "TOP ROW" height (used for location moves)
                            '	2) This allows us to determine the "LEFT COLUMN" width (used for location moves)
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 2 'Left,Middle
                            'One reason we have to do this:
                            '	3) This allows us to determine the "LEFT COLUMN" width (used for location moves)
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 3 'Left, Bottom
                            'One reason we have to do this:
                            '	4) This allows us to determine the "BOTTOM ROW" height (used for location moves)
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTC.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' For value 4 the box left alone is picML, so it is missing from the list
                        ' below.
                        Case 4 'Center,Top
                            'One reason we have to do this:
                            '	1) This allows us to determine the "TOP ROW" height (used for location moves)
                            '		NOTE We don't need a Width for this case as Top, Center means that the width doesn't matter
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 5 'Center, Middle
                            'NOTE no dimensions are needed here - anywhere is valid
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 6 'Center, Bottom
                            'One reason we have to do this:
                            '	4) This allows us to determine the "BOTTOM ROW" height (used for location moves)
                            '		NOTE We don't need a Width for this case as Bottom, Center means that the width doesn't matter
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 7 'Right, Top
                            'One reason we have to do this:
                            '	1) This allows us to determine the "TOP ROW" height (used for location moves)
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 8 'Right, Middle
                            'NOTE no dimensions are needed here - anywhere is valid
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBR.Image = Nothing
                        ' Case Else takes 9 and any value outside 1 to 8, including 0 and negative
                        ' numbers. All of them leave picBR alone, and picTL is highlighted.
                        Case Else
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                    End Select
                ' picTC uses the same location-to-box rule as picTL. Only the box getting
                ' picWM_TC_Over changes.
                Case picTC.Name
                    Select Case WatermarkOptions.WatermarkLocation
                        ' For value 1 picTL is the box left alone, so it is the one box not
                        ' assigned here.
                        Case 1 'Left,Top
                            'NOTE No dimensions are needed because the width and height don't matter
                            picTC.Image = My.Resources.picWM_TC_Over
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' For value 2 picTC is both the hovered box and the box left alone. It
                        ' gets no highlight here, and the other eight boxes are cleared.
                        Case 2 'Left,Middle
                            'NOTE No dimensions are needed because the width and height don't matter
                            picTL.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 3 'Left, Bottom
                            'NOTE No dimensions are needed because the width and height don't matter
                            picTL.Image = Nothing
                            picTC.Image = My.Resources.picWM_TC_Over
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 4 'Center,Top
                            'We need to determine the top row height in this case
                            '	and the Center column width in this case
                            picTL.Image = Nothing
                            picTC.Image = My.Resources.picWM_TC_Over
                            picTR.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 5 'Center, Middle
                            'We need to determine the center column width in this case
                            picTL.Image = Nothing
                            picTC.Image = My.Resources.picWM_TC_Over
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 6 'Center, Bottom
                            'We need to determine the center column width in this case
                            picTL.Image = Nothing
                            picTC.Image = My.Resources.picWM_TC_Over
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 7 'Right, Top
                            'NOTE no dimensions are needed in this case
                            picTL.Image = Nothing
                            picTC.Image = My.Resources.picWM_TC_Over
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 8 'Right, Middle
                            'we need only the column width in this case
                            picTL.Image = Nothing
                            picTC.Image = My.Resources.picWM_TC_Over
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBR.Image = Nothing
                        ' Values 9 and above, 0, and negatives all land here. They leave picBR
                        ' alone and highlight picTC.
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = My.Resources.picWM_TC_Over
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                    End Select
                ' picTR follows the same rule. The box given picWM_TR_Over is the only one that
                ' differs from the picTL and picTC branches.
                Case picTR.Name
                    Select Case WatermarkOptions.WatermarkLocation
                        Case 1 'Left,Top
                            'NOTE we need just the height of the top-most row
                            picTC.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 2 'Left,Middle
                            'NOTE no dimensions needed - we dont care about the canvas size
                            picTL.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' For value 3 picTR is the box left alone. Entering it shows no highlight,
                        ' and picTL and picTC are cleared along with the rest.
                        Case 3 'Left, Bottom
                            'NOTE no dimensions needed
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' For value 4 picML is left alone, and picTR still gets its highlight.
                        Case 4 'Center,Top
                            'NOTE we need only the height of the top-most row
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 5 'Center, Middle
                            'NOTE no dimensions needed - we dont care about the canvas size
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picML.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 6 'Center, Bottom
                            'NOTE no dimensions needed - we dont care about the canvas size
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 7 'Right, Top
                            'NOTE we need both the width and the height for this case
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 8 'Right, Middle
                            'NOTE we only need the width in this case
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBR.Image = Nothing
                        ' Values outside 1 to 8 leave picBR alone and highlight picTR.
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing

                    End Select
                ' picML follows the same rule, using picWM_ML_Over for the hovered box.
                Case picML.Name
                    Select Case WatermarkOptions.WatermarkLocation
                        Case 1 'Left,Top
                            'NOTE we need the width of the left-most column (we don't care about the height)
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 2 'Left,Middle
                            '<<<THIS BOXES IS ALREADY THE CORRECT WIDTH!>>>
                            'NOTE no dimensions needed - left middle is already anchored to the left side of the canvas
                            picTL.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 3 'Left, Bottom
                            'NOTE no dimensions needed - we don't care about the width
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' For value 4 picML is both the hovered box and the box left alone. No
                        ' highlight is set, and the other eight boxes are cleared.
                        Case 4 'Center,Top
                            'NOTE We need only the column width in this case
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' For value 5 picMC is left alone, so picML can still be highlighted.
                        Case 5 'Center, Middle
                            'NOTE We need only the column width in this case
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 6 'Center, Bottom
                            'NOTE we need only the column width in this case
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMC.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 7 'Right, Top
                            'NOTE No dimensions are needed
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 8 'Right, Middle
                            'NOTE no dimensions are needed
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBR.Image = Nothing
                        ' Values outside 1 to 8 leave picBR alone and highlight picML.
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                    End Select
                ' picMC follows the same rule, using picWM_MC_Over for the hovered box.
                Case picMC.Name
                    Select Case WatermarkOptions.WatermarkLocation
                        ' For value 1 picTL is left alone, so the list starts at picTC.
                        Case 1 'Left,Top
                            'NOTE: width only is required in this case (we dont care about the height)
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 2 'Left,Middle
                            'NOTE this is the starting specs for Center, Middle
                            picTL.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 3 'Left, Bottom
                            'NOTE: width only is required - we dont care about the height
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 4 'Center,Top
                            'NOTE: height only is required - we dont care about the width
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' For value 5 picMC is the box left alone. Entering it shows no highlight,
                        ' and all eight other boxes are cleared.
                        Case 5 'Center, Middle
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' For value 6 picMR is left alone, so picMC gets its highlight and picMR
                        ' keeps its current image.
                        Case 6 'Center, Bottom
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 7 'Right, Top
                            'NOTE This is the starting specs for Right, Middle
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picMR.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 8 'Right, Middle
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBR.Image = Nothing
                        ' Values outside 1 to 8 leave picBR alone and highlight picMC.
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                    End Select
                ' picMR follows the same rule, using picWM_MR_Over for the hovered box.
                Case picMR.Name
                    Select Case WatermarkOptions.WatermarkLocation
                        Case 1 'Left,Top
                            'NOTE: Do not need either the height or the width for this case
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 2 'Left,Middle
                            'NOTE: Only the height is needed - we don't care about the width in this case
                            picTL.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 3 'Left, Bottom
                            'NOTE Only the height is needed - we don't care about the width in this case
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 4 'Center,Top
                            'NOTE only the width is required in this case - we dont care about the height
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 5 'Center, Middle
                            'NOTE only the width is required in this case - we dont care about the height
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' For value 6 picMR is both the hovered box and the box left alone. No
                        ' highlight is set, and the remaining eight boxes are cleared.
                        Case 6 'Center, Bottom
                            'NOTE no dimensions are required - Width and Height don't matter For Bottom-Center type logos
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' For value 7 picBL is left alone, so it does not appear among the
                        ' assignments below.
                        Case 7 'Right, Top
                            'NOTE: Both width and height is required in this case
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 8 'Right, Middle
                            'NOTE when using  Right, Middle, only the width is required (we dont care about the height)
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBL.Image = Nothing
                            picBR.Image = Nothing
                        ' Values outside 1 to 8 leave picBR alone and highlight picMR.
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                    End Select
                ' picBL follows the same rule, using picWM_BL_Over for the hovered box.
                Case picBL.Name
                    Select Case WatermarkOptions.WatermarkLocation
                        Case 1 'Left,Top
                            'NOTE only the height is required
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' For value 2 the box left alone is picTC, whatever the notes below say
                        ' about rows and columns. The assignment list is what decides which box
                        ' keeps its image.
                        Case 2 'Left,Middle
                            'NOTES:
                            '		#1 Use Bottom, Left dimensions (since Bottom, Left is a deeper level than middle, left in picture anchor)
                            '		#2 The height of this row is always 0
                            '		#3 The width of this column could be anything, as both Left, Bottom and Left, Middle invalidate mouse on the left column - and both are anchored using the same rules
                            '		#4 Basically, remove everything to the right and above this picturebox because in this case,
                            '			Bottom, Left basically invalidates Left, Middle
                            picTL.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 3 'Left, Bottom
                            'NOTE the height is required in this case
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 4 'Center,Top
                            'NOTE When both a Center and a Left are used, the invalid area is a box that is both the height of the bottom left and the width of the center
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 5 'Center, Middle
                            'NOTE Both the height and the width are required
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 6 'Center, Bottom
                            'NOTE: Both height and width are required for this case as follows:
                            '		- height is needed to determine Bottom, Center
                            '		- width is needed to determine Bottom, Left
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' For value 7 picBL is the box left alone. Entering it shows no highlight,
                        ' and the other eight boxes are cleared.
                        Case 7 'Right, Top
                            'NOTE no dimensions are needed here - we don't care about the dimension
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' For value 8 picBC is left alone, so the list jumps from picBL to picBR.
                        Case 8 'Right, Middle
                            'NOTE when Middle, Right and Left, Bottom collide, we only care about the width of the left column
                            'NOTE we do not care about the height in this case
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBR.Image = Nothing
                        ' Values outside 1 to 8 leave picBR alone and highlight picBL.
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBC.Image = Nothing

                    End Select
                ' picBC follows the same rule, using picWM_BC_Over for the hovered box.
                Case picBC.Name
                    Select Case WatermarkOptions.WatermarkLocation
                        Case 1 'Left,Top
                            'NOTE We only need the height of the bottom row in this case
                            'NOTE This is the starting specs for Center, Bottom
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                            picBR.Image = Nothing
                        Case 2 'Left,Middle
                            'We only need the height of the bottom row in this case
                            'NOTE This is the starting specs for Center, Bottom
                            picTL.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                            picBR.Image = Nothing
                        Case 3 'Left, Bottom
                            'We need both the height of the bottom row and the center column
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                            picBR.Image = Nothing
                        Case 4 'Center,Top
                            'We need both the height of the bottom row and the center column
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                            picBR.Image = Nothing
                        Case 5 'Center, Middle
                            'We need both the height of the bottom row and the center column
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                            picBR.Image = Nothing
                        Case 6 'Center, Bottom
                            'We need both the height of the bottom row and the center column
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                            picBR.Image = Nothing
                        ' For value 7 picBL is left alone, so it is absent below while picBC is
                        ' highlighted.
                        Case 7 'Right, Top (this logo cannot interfere with this logo)
                            'Therefore, we need only the Center column size in this case
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                            picBR.Image = Nothing
                        ' For value 8 picBC is both the hovered box and the box left alone. No
                        ' highlight is set, and the other eight boxes are cleared.
                        Case 8 'Right, Middle
                            'in this case, we need both the height and the center column size
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBR.Image = Nothing
                        ' Values outside 1 to 8 leave picBR alone and highlight picBC.
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                    End Select
                ' This catches picBR and any other sender whose Name matched none of the cases
                ' above. Such a sender is treated as if picBR had been entered.
                Case Else
                    Select Case WatermarkOptions.WatermarkLocation
                        ' For value 1 picTL is left alone. Every other box is assigned, with picBR
                        ' getting its highlight.
                        Case 1 'Left,Top
                            'NOTES:
                            '	1) Must remove all items below this one - which is everything except top-center-logo
                            '		- Must include all columns and rows to the right of this box
                            '		- the multiselection isn't working so we remove the needed
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                        Case 2 'Left,Middle
                            'NOTES:
                            '	1) Must remove all items below this one - which is everything except top-center-logo
                            '		- Must include all columns and rows to the right of this box
                            picTL.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                        ' For value 3 picTR is left alone, so picBR is highlighted while picTR
                        ' keeps its current image.
                        Case 3 'Left, Bottom
                            'In the case of Left, Bottom we can rely on the following:
                            '	1) We don't have to worry about the canvas area to apply logo to mouse selection area for invalidation of mouse cursor
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                        ' For value 4 picML is left alone, and the list below skips it.
                        Case 4 'Center,Top
                            '<<<IMAGE BELOW IS ALREADY CORRECTLY SIZED!>>>
                            'In the case of Center, Top we can rely on the following:
                            '	1) We don't have to worry about the height of this box because the height of the top row  will be needed for the previous box.
                            '		NOTE: this may not be true if the image is >=50% of canvas height. Then trust the sizing
                            '				of the image and not the numbers in the excel!
                            '	2) We do have to worry about the width of the column due to the fact that center, top may be <=50% the canvas width
                            '		- else if the image is >=50% of canvas width, then trust the sizing of the image and not the number in the excel
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                        Case 5 'Center, Middle
                            '<<<IMAGE BELOW IS ALREADY CORRECTLY SIZED!>>>
                            'In the case of Center, Middle, follow this structure:
                            '	1) Set all pictureboxes to nothing and define the Invalid area
                            '		NOTE that whether image height or width is less than 50%, we just use the image itself to define the picturebox, as we don't have to worry about anchors
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                        Case 6 'Center, Bottom
                            'In the case of center, bottom, we just use the same info as lo, center, middle because that is the invalid area that must be set
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                        Case 7 'Right, Top
                            'In the case of right, top, we just use the same info as lo, center, middle because that is the invalid area that must be set
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                        Case 8 'Right, Middle
                            'In the case of right, middle, we just use the same info as lo, center, middle because that is the invalid area that must be set
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                        ' Values outside 1 to 8 leave picBR alone, and here picBR is also the
                        ' hovered box. It gets no highlight, and the other eight boxes are
                        ' cleared.
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                    End Select
            End Select
        Catch ex As Exception

        End Try


    End Sub

End Class
