' Persists a dictionary of deleted-photo records to a file with BinaryFormatter and reads it back.
' Each clsDeletedPic holds a photo date, the deleted path, a file hash and a string-keyed table of
' clsRestoreInfo entries. Each clsRestoreInfo holds an archive path and a deletion date. Loading
' returns an empty dictionary on any failure, and the string and dictionary getters substitute
' empty values for Nothing.
Imports System.IO
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary

<Serializable()> _
Public Class clsDeletedPic
    Private dtPhDate As DateTime
    Private sPath As String
    Private sHash As String
    Private cRestoreInfos As Dictionary(Of String, clsRestoreInfo)

    ''' <summary>
    ''' An empty or Nothing path, a missing file or unreadable data each return an empty dictionary
    ''' rather than raising an exception.
    ''' </summary>
    Public Shared Function DeSerializeDeletes(ByVal sPath As String) As Dictionary(Of String, clsDeletedPic)
        Try
            If sPath.Length = 0 OrElse Not (File.Exists(sPath)) Then
                Return New Dictionary(Of String, clsDeletedPic)
            End If
            Dim bFormatter As New BinaryFormatter
            Using oStream As FileStream = File.OpenRead(sPath)
                Dim oOptions As Dictionary(Of String, clsDeletedPic) = bFormatter.Deserialize(oStream)
                oStream.Close()
                Return oOptions
            End Using
        Catch ex As Exception
            Return New Dictionary(Of String, clsDeletedPic)
        End Try
    End Function

    ''' <summary>
    ''' A Nothing dictionary, or an empty or Nothing path, writes nothing yet still returns True;
    ''' False means that an attempted write threw.
    ''' </summary>
    Public Shared Function SerializeDeletes(ByVal oDeletes As Dictionary(Of String, clsDeletedPic), _
                                            ByVal sPath As String) As Boolean
        Try
            If Not IsNothing(oDeletes) AndAlso Not IsNothing(sPath) _
                AndAlso sPath.Length > 0 Then
                Dim bFormatter As New BinaryFormatter
                Using oStream As FileStream = File.Open(sPath, FileMode.Create)
                    ' FileMode.Create has just truncated the stream, so this leaves it at position
                    ' 0.
                    oStream.Seek(0, System.IO.SeekOrigin.End)
                    bFormatter.Serialize(oStream, oDeletes)
                    oStream.Close()
                End Using
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Property PhotoDate() As DateTime
        Get
            ' no need for test for year being greater than 1700
            ' we are serializing only
            If IsNothing(dtPhDate) Then
                dtPhDate = CDate(Nothing)
            End If
            Return dtPhDate
        End Get
        Set(ByVal value As DateTime)
            dtPhDate = value
        End Set
    End Property

    Public Property DeletedPath() As String
        Get
            If IsNothing(sPath) Then
                sPath = ""
            End If
            Return sPath
        End Get
        Set(ByVal value As String)
            sPath = value
        End Set
    End Property

    Public Property FileHash() As String
        Get
            If IsNothing(sHash) Then
                sHash = ""
            End If
            Return sHash
        End Get
        Set(ByVal value As String)
            sHash = value
        End Set
    End Property

    Public Property RestoreInfos() As Dictionary(Of String, clsRestoreInfo)
        Get
            If IsNothing(cRestoreInfos) Then
                cRestoreInfos = New Dictionary(Of String, clsRestoreInfo)
            End If
            Return cRestoreInfos
        End Get
        Set(ByVal value As Dictionary(Of String, clsRestoreInfo))
            ' Nothing may be stored here; the getter replaces it with a new empty table on the
            ' next read.
            cRestoreInfos = value
        End Set
    End Property

End Class

<Serializable()> _
Public Class clsRestoreInfo
    Private sRPath As String
    Private dtDate As DateTime

    Public Property ArchivePath() As String
        Get
            If IsNothing(sRPath) Then
                sRPath = ""
            End If
            Return sRPath
        End Get
        Set(ByVal value As String)
            sRPath = value
        End Set
    End Property

    Public Property DeletionDate() As DateTime
        Get
            If IsNothing(dtDate) Then
                dtDate = CDate(Nothing)
            End If
            Return dtDate
        End Get
        Set(ByVal value As DateTime)
            ' A year before 1700 is stored as the default DateTime from CDate(Nothing), so a value
            ' in 1650 reads back as DateTime.MinValue.
            If value.Year < 1700 Then
                dtDate = CDate(Nothing)
            Else
                dtDate = value
            End If
        End Set
    End Property

End Class
