' Lets the user pick a picture folder, gives the borderless window its rounded top, drag bar and
' exit button, shrinks fonts on high-DPI or small screens, and starts a background JPEG file scan.
' Editing the path or toggling subfolders only enables tmrStartNewSearch. Its tick,
' StartNewScanTimer, either builds a fresh SourceLoader in FileScanner, warns about CD or
' removable drives and calls StartScan, or cancels a running scan whose settings differ and
' re-arms the timer so the restart is retried. StartScan hands clsDirScan a completion delegate
' and a feedback delegate, then runs its GetFiles on a separate thread. The form's handlers share
' FileScanner, bIncludeSubs and the drag fields bDrag, pntMStart and pntFStart.
Imports System.IO.Path
Imports System.IO
Imports helperClasses
Imports CommonLibrary
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports EXIF_Helper
Imports System.IO.Directory
Imports System.Runtime.CompilerServices


Partial Public Class photoHelper
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a clsConfigOptions in oCOpt on first read, so this getter never returns Nothing
    ''' unless Nothing was assigned and read back in the same step.
    ''' </summary>
    Public Property oConfigOptions() As clsConfigOptions
        Get
            If IsNothing(oCOpt) Then
                oCOpt = New clsConfigOptions
            End If
            Return oCOpt
        End Get
        Set(ByVal value As clsConfigOptions)
            oCOpt = value
        End Set
    End Property
    Friend Property ProcessingInfo() As clsProcessingInfo
        Get
            If IsNothing(oProcInfo) Then
                oProcInfo = New clsProcessingInfo
            End If
            Return oProcInfo
        End Get
        Set(ByVal value As clsProcessingInfo)
            oProcInfo = value
        End Set
    End Property
    ''' <summary>
    ''' Backed by oCInfo rather than oCOpt, so ConfigOptions and oConfigOptions hold two independent
    ''' clsConfigOptions instances.
    ''' </summary>
    Friend Property ConfigOptions() As clsConfigOptions
        Get
            If IsNothing(oCInfo) Then
                oCInfo = New clsConfigOptions
            End If
            Return oCInfo
        End Get
        Set(ByVal value As clsConfigOptions)
            oCInfo = value
        End Set
    End Property
    Private Sub picSourceSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSourceSelect.Click
        SelectSource()
        ' MouseEnter swaps in the mouse-over image, so the normal image is put back once the
        ' dialog closes.
        picSourceSelect.Image = My.Resources.btnGetFiles30
    End Sub
    Private Sub SelectSource()
        Try
            Dim oSelSource As New FolderBrowserDialog
            oSelSource.Description = "Locate The Folder With Your Pictures"
            ' Preselects the current folder only when it still exists, so a stale or placeholder
            ' path is ignored.
            If txPath.Text.Length > 0 AndAlso Directory.Exists(txPath.Text) Then
                oSelSource.SelectedPath = txPath.Text
            End If
            ' Assigning txPath.Text raises TextChanged, which arms the scan timer; cancelling the
            ' dialog leaves the path untouched and starts no scan.
            If oSelSource.ShowDialog = Windows.Forms.DialogResult.OK Then
                txPath.Text = oSelSource.SelectedPath
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picSourceSelect_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSourceSelect.MouseEnter
        Try
            Dim oPic As PictureBox = sender
            oPic.Image = My.Resources.btnGetFiles30MOver
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picExit_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picExit.MouseDown
        Try
            Dim oPic As PictureBox = sender
            oPic.Image = My.Resources.roundExit30_MClick
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExit.MouseLeave
        Try
            Dim oPic As PictureBox = sender
            oPic.Image = My.Resources.roundExit30_MOver
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        Try
            Dim oPic As PictureBox = sender
            ' Closing raises FormClosing, which cancels any scan and clears temp files.
            oPic.Image = My.Resources.roundExit30_MOver
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub lbDragBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbDragBar.Click

    End Sub
    ''' <summary>
    ''' Screen coordinates are used so moving the form under the label does not skew the delta. For
    ''' example, a press at (500,300) with the form at (400,250), then a move to (520,310), gives
    ''' dX=20 and dY=10 and puts the form at (420,260).
    ''' </summary>
    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                Dim offSet As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                Dim dX As Integer = offSet.X - pntMStart.X
                Me.Left = pntFStart.X + dX
                Dim dY As Integer = offSet.Y - pntMStart.Y
                Me.Top = pntFStart.Y + dY
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
        Catch ex As Exception
            bDrag = False
        End Try
    End Sub
    ''' <summary>
    ''' Only the left button starts a drag; the press point and the form position are both recorded
    ''' as origins for MouseMove.
    ''' </summary>
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseDown
        If e.Button = MouseButtons.Left Then
            bDrag = True
            pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
            pntFStart = Me.Location
        End If
    End Sub
    Private Sub photoHelper_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' FileScanner may still be Nothing here, and the empty Catch absorbs that so ClearTemp
            ' below still runs.
            FileScanner.CancelScan = True
        Catch ex As Exception
        End Try
        ClearTemp()
    End Sub
    Private Sub photoHelper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim iCorner As Integer = 40
            Dim oPath As New GraphicsPath
            oPath.StartFigure()
            ' An arc from 180 to 270 degrees in a 40x40 box rounds the top-left corner. The
            ' top-right arc mirrors it, while the bottom corners stay square.
            oPath.AddArc(New Rectangle(0, 0, iCorner, iCorner), 180, 90)
            oPath.AddLine(iCorner, 0, Me.Width - iCorner * 2, 0)
            oPath.AddArc(New Rectangle(Me.Width - iCorner, 0, iCorner, iCorner), -90, 90)
            oPath.AddLine(Me.Width, iCorner, Me.Width, Me.Height)
            oPath.AddLine(Me.Width, Me.Height, 0, Me.Height)
            oPath.CloseFigure()
            ' Setting the region clips both drawing and mouse hits to the path.
            Me.Region = New Region(oPath)
            'Build The Quality Table for JPG Compression
            cJQualityTable = clsEXIFHelper.JpegQualityTable

            'Get Control Font Sizes on Screen Adjusted to Users Settings
            AdjustFonts(Me)

            ' Temp files are cleared at startup as well as on closing.
            ClearTemp()
            'When the user alters the source folder information in the app, a timer is used to measure
            'the amount of time that elapses between changes. When no change has occured for a certain
            'amount of time and as soon as actual changes are detected, a new scan of that source location 
            'will kick off after a successful test of the folder.
            tmrStartNewSearch = New Timer
            ' A Windows Forms timer starts disabled and ticks on the UI thread, so
            ' StartNewScanTimer runs only after a TextChanged or a subfolder toggle enables it,
            ' about 100 ms later.
            tmrStartNewSearch.Interval = 100
            AddHandler tmrStartNewSearch.Tick, AddressOf StartNewScanTimer
            'Another timer used for tracking thread closure after thread closure requests have been
            'seen as a way to hearld restart processing of app components
            tmrCheckThClosure = New Timer
            tmrCheckThClosure.Interval = 100
            AddHandler tmrCheckThClosure.Tick, AddressOf CheckTrClosure
        Catch ex As Exception
            ' "225" is the message AdjustFonts throws when the working area is under 720 pixels
            ' high. Any other failure is shown raw, and both paths close the form.
            If (ex.Message = "225") Then
                Dim strMsg As String = "Screen Resolution Not Supported" & vbCrLf & vbCrLf
                strMsg &= "Your current screen resolution (size) is to small to work properly with Photo Helper." & vbCrLf
                strMsg &= "If you are using 'Custom Text Size', your screen is being resized to accomodate larger fonts, in that case "
                strMsg &= "you can change your 'Custom Text Size' settings to 100% and try to run Photo Helper again."
                MsgBox(strMsg, MsgBoxStyle.Critical, "SCREEN RESOLUTION ERROR")
                Me.Close()
            Else
                MsgBox(ex.Message)
                Me.Close()
            End If
        End Try


    End Sub
    ''' <summary>
    ''' Walks oCtrl's children recursively and shrinks their fonts in place. Each call shrinks them
    ''' again, so it must run once per control tree, as Load does.
    ''' </summary>
    Friend Sub AdjustFonts(ByVal oCtrl As Control)
        Try
            Dim rArea As Rectangle = Screen.PrimaryScreen.WorkingArea
            Dim oDevice As Graphics = Me.CreateGraphics
            Dim sDpiX As Single = oDevice.DpiX
            oDevice.Dispose()
            ' Thrown before any font is changed and rethrown from the Catch below, so Load can
            ' show its resolution message.
            If rArea.Height < 720 Then Throw New ApplicationException("225")
            ' Fonts shrink when DPI exceeds 96, the working area is exactly 800 wide, or
            ' bSmallScreen is set; otherwise the method changes nothing.
            If sDpiX > 96 Or rArea.Width = 800 OrElse bSmallScreen Then
                ' These throwaway instances only supply type names for comparison. Matches are on
                ' the exact type, so a subclass such as a custom label is left alone.
                Dim oLabel As New Label
                Dim oCheck As New CheckBox
                Dim oCbo As New ComboBox
                Dim oOptBtn As New RadioButton
                Dim oButton As New Button
                Dim oGroup As New GroupBox
                Dim oTextBox As New TextBox
                Dim oRTextBox As New RichTextBox
                Dim oLinkLabel As New LinkLabel
                Dim oDateTimePicker As New DateTimePicker
                For Each co As Control In oCtrl.Controls
                    Try
                        ' Controls whose names begin with "sbar" are skipped, along with all their
                        ' children.
                        If Not co.Name.ToLower.StartsWith("sbar") Then
                            If co.GetType.ToString = oLabel.GetType.ToString OrElse co.GetType.ToString = oCheck.GetType.ToString OrElse
                                co.GetType.ToString = oCbo.GetType.ToString OrElse co.GetType.ToString = oOptBtn.GetType.ToString OrElse
                                co.GetType.ToString = oGroup.GetType.ToString OrElse co.GetType.ToString = oTextBox.GetType.ToString OrElse
                                co.GetType.ToString = oRTextBox.GetType.ToString OrElse co.GetType.ToString = oLinkLabel.GetType.ToString OrElse
                                co.GetType.ToString = oDateTimePicker.GetType.ToString Then
                                ' For example, a 9 pt label becomes 7.75 pt.
                                co.Font = New Font(co.Font.Name, co.Font.Size - 1.25F, co.Font.Style)
                            ElseIf co.GetType.ToString = oButton.GetType.ToString Then
                                co.Font = New Font(co.Font.Name, co.Font.Size - 2, co.Font.Style)
                            End If
                            ' Recurses into containers such as group boxes, so nested controls are
                            ' adjusted by the same rules.
                            If co.HasChildren Then AdjustFonts(co)
                        End If
                        ' A status strip named with this prefix has each item cut by 1 pt. If the
                        ' control is not a StatusStrip, the cast fails and that error is
                        ' swallowed.
                        If co.Name.ToLower.StartsWith("sbarstri") Then
                            Try
                                ' Each item's font drops 1 pt.
                                For Each ctlstrip As ToolStripItem In CType(co, StatusStrip).Items
                                    ctlstrip.Font = New Font(ctlstrip.Font.Name, ctlstrip.Font.Size - 1, ctlstrip.Font.Style)
                                Next
                            Catch ex As Exception
                            End Try
                        End If
                    Catch ex As Exception
                    End Try
                Next
            End If
        Catch ex As Exception
            If ex.Message = "225" Then Throw ex
            ' Errors other than the resolution check are shown on the status bar with the tag 268
            ' rather than stopping Load.
            sbarExMsg.Text = ex.Message & " (268)"
        End Try
    End Sub
    Private Sub lbSubFoldersInclude_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSubFoldersCheck.Click, lbSubFoldersInclude.Click
        ChangeIncludeSubs()
    End Sub
    Private Sub ChangeIncludeSubs()
        Try
            ' Flips the subfolder flag first, so the timer tick that follows compares the new
            ' value against FileScanner.IncludeSubs.
            bIncludeSubs = Not bIncludeSubs
            If Not IsNothing(FileScanner) Then
                ' A scan is cancelled while files are still being listed or while the pre-EXIF
                ' queue still holds names.
                If FileScanner.ScanRunning OrElse FileScanner.PreEXIFQueue.Count > 0 Then
                    FileScanner.CancelScan = True
                End If
            End If
            If bIncludeSubs Then
                picSubFoldersCheck.Image = My.Resources.chkBox18Check
            Else
                picSubFoldersCheck.Image = My.Resources.chkBox18UnCheck
            End If
            tmrStartNewSearch.Enabled = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLogo.Click
        Try
            System.Diagnostics.Process.Start("http://www.vendor.example")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txPath.Click
        Try
            ' Clicking an empty box, or one showing the placeholder prompt (compared
            ' case-insensitively), opens the folder browser.
            If txPath.Text.Trim.Length = 0 OrElse txPath.Text.ToUpper() = "Please make a folder selection".ToUpper() Then SelectSource()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txPath.TextChanged
        Try
            ' Guards against TextChanged firing before Load has created the timer.
            If Not IsNothing(tmrStartNewSearch) Then tmrStartNewSearch.Enabled = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub StartNewScanTimer(sender As Object, e As EventArgs)
        Try
            ' Disabled at once so each request produces only one tick; later changes re-enable it.
            Me.tmrStartNewSearch.Enabled = False
            'Startup New File Scan, if we are in the process of scanning file names in the file system
            'tell the scanner to close and reopen the timer for a restart within 100 = tmrStartNewSearch.Interval
            If IsNothing(FileScanner) OrElse Not FileScanner.ScanRunning Then
                'Reset From Start
                picProgress.Width = 0
                ' A fresh SourceLoader replaces the old one even when the path then proves
                ' invalid.
                FileScanner = New SourceLoader   'Initialize a new instance of the sourceloader with class defaults'
                If txPath.Text.Trim.Length = 0 OrElse Not Directory.Exists(txPath.Text) Then
                    ' Clearing the box raises TextChanged again, so one more tick runs and ends
                    ' here with the empty path.
                    txPath.Text = ""
                    sbarExMsg.Text = "Invalid Picture Source Selected ..."
                    sbarExMsg.Visible = True
                    Exit Sub
                End If
                With FileScanner
                    .CancelScan = False
                    .FileNames = New List(Of String)
                    .iContinueEXIF = -1
                    .IncludeSubs = bIncludeSubs
                    .PreEXIFQueue = New Queue(Of String)
                    ' ScanRunning is set before the thread exists, so a tick arriving in between
                    ' takes the Else branch instead of starting a second scan.
                    .ScanRunning = True
                    .SourceFolder = txPath.Text
                    .tmEndTime = Nothing
                    .tmStartTime = Nothing
                    Try
                        Dim oMsgBox As New fCustomMsg
                        oMsgBox.lbDragBar.Text = "DRIVE TYPE LIMITATIONS"
                        ' If the drive lookup fails, the type becomes Unknown and the scan goes
                        ' ahead without any warning.
                        iDriveType = FileIO.FileSystem.GetDriveInfo(txPath.Text).DriveType
                        bSourceReadOnly = False
                        ' Only CD/DVD sources are marked read-only; removable media get a warning
                        ' but stay writable.
                        Select Case iDriveType
                            Case DriveType.CDRom
                                bSourceReadOnly = True
                                oMsgBox.lbMsg01.Text = "You selected a CD/DVD media as your picture source." & vbCrLf & vbCrLf &
                                    "Please be adviced that you will not be able to change any aspect of your pictures. To enable saving changes please copy your pictures to a hard drive and select the new copy as your picture source."
                                oMsgBox.lbMsg02.Text = "Do you want to continue with your current selection?"
                                ' The form is dimmed while the modal prompt is open and restored
                                ' afterwards.
                                Me.Opacity = 0.5
                                ' vbCancel equals DialogResult.Cancel (2). Cancelling sets
                                ' CancelScan, which StartScan checks before it starts the thread.
                                If oMsgBox.ShowDialog = vbCancel Then .CancelScan = True
                                Me.Opacity = 1

                            Case DriveType.Removable
                                oMsgBox.lbMsg01.Text = "You selected a 'REMOVABLE' media as your picture source." & vbCrLf & vbCrLf &
                                    "We do not recommend that you edit your original photos. If you are using pictures from your camera media (SD Card; Flash Memory Card etc.), we strongly recommend to copy your photos to a hard drive and select the new copy as your picture source."
                                oMsgBox.lbMsg02.Text = "Do you want to continue with your current selection?"
                                Me.Opacity = 0.5
                                If oMsgBox.ShowDialog = vbCancel Then .CancelScan = True
                                Me.Opacity = 1
                        End Select
                        oMsgBox.Dispose()
                    Catch ex As Exception
                        iDriveType = DriveType.Unknown
                    End Try

                End With
                ' Called even after a cancel, so the form is still reset and only the scan thread
                ' is skipped.
                StartScan()
            Else
                ' The path comparison ignores case. When both settings match, the running scan
                ' continues and this tick does nothing.
                If FileScanner.IncludeSubs <> bIncludeSubs OrElse FileScanner.SourceFolder.ToLower <> txPath.Text.ToLower() Then
                    FileScanner.CancelScan = True
                    ' Re-arming the timer retries the restart every 100 ms; each retry lands back
                    ' here while ScanRunning stays True.
                    Me.tmrStartNewSearch.Enabled = True
                    Me.tmrCheckThClosure.Enabled = True
                End If
            End If
        Catch ex As Exception
            ' Restores opacity in case the error occurred while the drive prompt had the form
            ' dimmed.
            Me.Opacity = 1
            MsgBox("Application Failed To Read Source Folder - Please Try Again - " & ex.Message)
        End Try
    End Sub
    Private Sub StartScan()
        Try
            'Let start by removing all items that are currently in the things that hold the file names
            ResetForm(True)

            ' CancelScan can already be True here if the user declined the drive-type prompt.
            If Not FileScanner.CancelScan Then
                ' Sorting stays disabled while the file list is being filled.
                bAllowSort = False
                picCancel.Visible = True
                ' The scanner receives two delegates: one to call when it completes and one to
                ' report progress.
                Dim oThreadComplete As New clsDirScan._ScanCompleted(AddressOf ScanCompletedRemote)
                Dim oFeedback As New clsDirScan._SendFeedback(AddressOf ScanUpdateRemote)
                ' The filter holds two semicolon-separated patterns, so both .jpg and .JPEG names
                ' are matched.
                Dim oSrc As New clsDirScan(FileScanner.SourceFolder, "*.jpg;*.JPEG", FileScanner.IncludeSubs,
                                           oThreadComplete, oFeedback)
                ' GetFiles runs off the UI thread, and the thread is kept in thFileScanner.
                thFileScanner = New Threading.Thread(AddressOf oSrc.GetFiles)
                thFileScanner.Name = "FileScan"
                thFileScanner.Start()
            End If
        Catch ex As Exception
            ' Rethrown so StartNewScanTimer's Catch restores opacity and reports the failure.
            Throw ex
        End Try
    End Sub

End Class
