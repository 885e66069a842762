' Holds the state of one folder scan: flags for running and cancelling, start and end times, the
' source folder, a subfolder switch, and three collections. The collections are the found file
' names, a queue of names waiting for EXIF reading, and the picInfo results. Each collection
' property creates an empty collection the first time it is read. ResetPreExifQueue refills the
' queue from FileNames and stops early when CancelScan is set.
Imports CommonLibrary

Public Class SourceLoader
    Public ScanRunning As Boolean = False
    Public CancelScan As Boolean = False
    Public tmFinishStartTime As New Date
    Public tmStartTime As New Date
    Public tmEndTime As New Date
    Public iContinueEXIF As Integer = -1
    Public SourceFolder As String = ""
    Public IncludeSubs As Boolean = True
    Private cFiles As List(Of String)
    Private qPreEXIF As Queue(Of String)
    Private cEXIFs As List(Of picInfo)
    ''' <summary>
    ''' The getter always returns a list. If the setter assigns Nothing, the next read creates a
    ''' fresh empty list.
    ''' </summary>
    Public Property FileNames() As List(Of String)
        Get
            If IsNothing(Me.cFiles) Then
                cFiles = New List(Of String)
            End If
            Return Me.cFiles
        End Get
        Set(ByVal value As List(Of String))
            Me.cFiles = value
        End Set
    End Property
    Public Property PreEXIFQueue() As Queue(Of String)
        Get
            If IsNothing(Me.qPreEXIF) Then
                qPreEXIF = New Queue(Of String)
            End If
            Return qPreEXIF
        End Get
        Set(ByVal value As Queue(Of String))
            qPreEXIF = value
        End Set
    End Property
    ''' <summary>
    ''' Replaces the queue with a new one and enqueues names in FileNames order. CancelScan is
    ''' checked after each Enqueue, so a cancelled scan still queues the first name. An empty list
    ''' leaves an empty queue. Exceptions are swallowed, which can leave the queue partly filled.
    ''' </summary>
    Public Sub ResetPreExifQueue()
        Try
            Me.PreEXIFQueue = New Queue(Of String)
            For Each itm As String In Me.FileNames
                PreEXIFQueue.Enqueue(itm)
                If Me.CancelScan Then Exit For
            Next
        Catch ex As Exception
        End Try

    End Sub
    Public Property AllEXIFs() As List(Of picInfo)
        Get
            If IsNothing(Me.cEXIFs) Then
                cEXIFs = New List(Of picInfo)
            End If
            Return Me.cEXIFs
        End Get
        Set(ByVal value As List(Of picInfo))
            Me.cEXIFs = value
        End Set
    End Property
End Class
