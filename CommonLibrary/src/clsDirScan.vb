''' <summary>
''' Lists the files of a folder, and of its subfolders when asked, whose names match one of the
''' patterns ("*.jpg;*.JPEG"), ignoring case. GetFiles is the thread entry; the delegates are
''' called on that thread.
''' </summary>
Public Class clsDirScan
    Public Delegate Sub _ScanCompleted(ByVal cFileList As List(Of String), ByVal bScanCanceled As Boolean)
    ''' <summary>Called once per folder entered; True stops the scan.</summary>
    Public Delegate Function _SendFeedback(ByVal iFileCount As Integer, ByVal sCurrentFolder As String) As Boolean

    Private sRoot As String
    Private aPatterns() As String
    Private bSubFolders As Boolean
    Private oCompleted As _ScanCompleted
    Private oFeedback As _SendFeedback
    Private cFiles As New List(Of String)
    Private bCanceled As Boolean

    Public Sub New(ByVal sRootFolder As String, ByVal sPatterns As String, ByVal bIncludeSubFolders As Boolean,
                   ByVal oScanCompleted As _ScanCompleted, ByVal oSendFeedback As _SendFeedback)
        sRoot = sRootFolder
        aPatterns = sPatterns.ToLower.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
        bSubFolders = bIncludeSubFolders
        oCompleted = oScanCompleted
        oFeedback = oSendFeedback
    End Sub

    Public Sub GetFiles()
        cFiles = New List(Of String)
        bCanceled = False
        Try
            ScanFolder(IO.Path.GetFullPath(sRoot))
        Catch ex As Exception
            ' An error ends the scan; the files found so far are handed on.
        End Try
        Try
            oCompleted(cFiles, bCanceled)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns False once the feedback has asked to stop. Each file is listed once, however many
    ''' patterns it matches; a folder that cannot be read is skipped.
    ''' </summary>
    Private Function ScanFolder(ByVal sFolder As String) As Boolean
        If oFeedback(cFiles.Count, sFolder) Then
            bCanceled = True
            Return False
        End If
        Dim aSubFolders() As String = New String() {}
        Try
            For Each sFile As String In IO.Directory.GetFiles(sFolder)
                Dim sName As String = IO.Path.GetFileName(sFile).ToLower
                For Each sPattern As String In aPatterns
                    If sName Like sPattern.Trim Then
                        cFiles.Add(sFile)
                        Exit For
                    End If
                Next
            Next
            If bSubFolders Then aSubFolders = IO.Directory.GetDirectories(sFolder)
        Catch ex As Exception
        End Try
        For Each sSub As String In aSubFolders
            If Not ScanFolder(sSub) Then Return False
        Next
        Return True
    End Function
End Class
