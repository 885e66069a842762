Imports System.IO
Imports Photo_Helper

''' <summary>
''' Test helper: the main window as the application framework starts it (the default instance
''' photoHelper that the dialogs reach), a folder with copies of the sample photos, and pumping of
''' the UI thread until a condition holds.
''' </summary>
Friend Module MainWindow
    Friend ReadOnly sData As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")

    Friend Function Start() As photoHelper
        Photo_Helper.My.MyProject.Forms.photoHelper = Nothing
        Dim f As photoHelper = Photo_Helper.My.MyProject.Forms.photoHelper
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>A new folder holding copies of the named samples (all of them when none is named).</summary>
    Friend Function PhotoFolder(ParamArray aNames() As String) As String
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "phtests-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(sDir)
        If aNames.Length = 0 Then aNames = Directory.GetFiles(sData, "*.jpg").Select(Function(s) Path.GetFileName(s)).ToArray
        For Each sName As String In aNames
            File.Copy(Path.Combine(sData, sName), Path.Combine(sDir, sName))
        Next
        Return sDir
    End Function

    ''' <summary>Runs the UI thread's events until bDone gives True or 20 s have passed.</summary>
    Friend Function Pump(ByVal bDone As Func(Of Boolean)) As Boolean
        Dim dtEnd As Date = Now.AddSeconds(20)
        Do Until bDone()
            If Now > dtEnd Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>A control of the form by name, searched through all containers.</summary>
    Friend Function Ctl(Of T As Control)(ByVal f As Form, ByVal sName As String) As T
        Return CType(f.Controls.Find(sName, True)(0), T)
    End Function
    ''' <summary>Raises a control's Click (or another On… event method) as a user's action would.</summary>
    Friend Sub Raise(ByVal oCtl As Control, Optional ByVal sEvent As String = "Click", Optional ByVal e As EventArgs = Nothing)
        oCtl.GetType.GetMethod("On" & sEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(oCtl, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Enters the folder in the window's folder box as a user does and waits until the scan and the
    ''' Exif worker have listed iCount photos.</summary>
    Friend Function ShowFolder(ByVal f As photoHelper, ByVal sDir As String, ByVal iCount As Integer) As ListView
        Dim lst As ListView = Ctl(Of ListView)(f, "lstFiles")
        Ctl(Of TextBox)(f, "txPath").Text = sDir
        If Not Pump(Function() lst.Items.Count = iCount) Then Throw New TimeoutException("The list has " & lst.Items.Count & " rows")
        Return lst
    End Function

    ''' <summary>Selects the photo's row as a click does and waits until the resynch timer has shown it.</summary>
    Friend Function SelectPhoto(ByVal f As photoHelper, ByVal sPath As String) As ListViewItem
        Dim oItem As ListViewItem = Ctl(Of ListView)(f, "lstFiles").Items(sPath)
        oItem.Selected = True
        Dim picPhoto As PictureBox = Ctl(Of PictureBox)(f, "picPhoto")
        If Not Pump(Function() TypeOf picPhoto.Tag Is EXIF_Helper.clsExtendedInfo AndAlso
                        CType(picPhoto.Tag, EXIF_Helper.clsExtendedInfo).FullPath = sPath) Then Throw New TimeoutException(sPath & " not shown")
        Return oItem
    End Function

    Private exDialog As Exception

    ''' <summary>
    ''' Runs oAction on the dialog of type T once a handler has shown it (modally): the test acts as
    ''' the user there. A failure closes the dialog and is thrown again by DialogsDone.
    ''' </summary>
    Friend Sub WhenShown(Of T As Form)(ByVal oAction As Action(Of T))
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 Dim oDlg As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible)
                                 If oDlg Is Nothing Then Return
                                 tmr.Dispose()
                                 Try
                                     oAction(oDlg)
                                 Catch ex As Exception
                                     exDialog = If(exDialog, ex)
                                     oDlg.Close()
                                 End Try
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>Throws the first failure of a WhenShown action since the last call.</summary>
    Friend Sub DialogsDone()
        Dim ex As Exception = exDialog
        exDialog = Nothing
        If ex IsNot Nothing Then Throw New Exception("In a dialog: " & ex.Message, ex)
    End Sub
End Module
