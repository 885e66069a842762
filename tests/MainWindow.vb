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
End Module
