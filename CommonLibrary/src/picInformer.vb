''' <summary>
''' Reads the picture information of each file the caller hands out and sends it back, until no
''' file is left or the reply says done (TrFalse) or cancel (TrTrue). PicInfoGenerator is the
''' thread entry; it touches no control, the delegates marshal.
''' </summary>
Public Class picInformer
    Public Delegate Function _GetNextFile(ByVal sInitValue As String) As String
    Public Delegate Function _SendFeedback(ByVal oExifInfo As picInfo) As Integer
    Public Delegate Sub _ScanCompleted(ByVal iExitResult As Integer)

    Private oGetNext As _GetNextFile
    Private oFeedback As _SendFeedback
    Private oCompleted As _ScanCompleted

    Public Sub New(ByVal oGetNextFile As _GetNextFile, ByVal oSendFeedback As _SendFeedback, ByVal oScanCompleted As _ScanCompleted)
        oGetNext = oGetNextFile
        oFeedback = oSendFeedback
        oCompleted = oScanCompleted
    End Sub

    Public Sub PicInfoGenerator()
        Dim iResult As Integer = TRISTATE.TrFalse
        Try
            Dim sPath As String = oGetNext("")
            ' "" means no file is left.
            Do While Not String.IsNullOrEmpty(sPath)
                Dim oInfo As New picInfo(sPath, True)
                oInfo.GetPictureInfo(True)
                iResult = oFeedback(oInfo)
                If iResult = TRISTATE.TrTrue OrElse iResult = TRISTATE.TrFalse Then Exit Do
                sPath = oGetNext(sPath)
            Loop
        Catch ex As Exception
        End Try
        Try
            oCompleted(iResult)
        Catch ex As Exception
        End Try
    End Sub
End Class
