' Holds the settings and per-file state for a photo-processing run. clsEXIFOptions stores
' metadata-editing choices and a title macro string. BuildMacro writes that string from the title
' flags; ExplainTitleMacro turns it into help text, and TitleNoMacros strips it before
' TranslateMacro adds date parts from a photo's taken date. clsFlSrchOptions holds file-search
' criteria, normalizes extension patterns and hashes its settings so two option sets can be
' compared. clsProcessFile carries one file's basic EXIF info, result codes, messages, a
' year/month target path and a flag for what the run does next.
#Region "EXIF Options class"
''' <summary>
''' The Serializable attribute lets runtime serializers store the private fields below, which back
''' the properties one to one.
''' </summary>
<System.Serializable()> _
Public Class clsEXIFOptions
    Public Property RemoveAllEXIF() As Boolean
        Get
            Return bRemAll
        End Get
        Set(value As Boolean)
            bRemAll = value
        End Set
    End Property
    Public Property RemoveGPSData() As Boolean
        Get
            Return bRemoveGPS
        End Get
        Set(value As Boolean)
            bRemoveGPS = value
        End Set
    End Property
    Public Property TDateSelectNew() As Boolean
        Get
            Return bDateNew
        End Get
        Set(value As Boolean)
            bDateNew = value
        End Set
    End Property
    ''' <summary>
    ''' Date is a value type, so the IsNothing test never fires; an unset value reads back as the
    ''' default Date, whose year is 1.
    ''' </summary>
    Public Property NewTakenDate() As Date
        Get
            If IsNothing(dtNewTD) Then dtNewTD = Nothing
            Return dtNewTD
        End Get
        Set(value As Date)
            dtNewTD = value
        End Set
    End Property
    Public Property TDateLastUsedNew() As Date
        Get
            If IsNothing(dtLastUsedNewDate) Then dtLastUsedNewDate = Nothing
            Return dtLastUsedNewDate
        End Get
        Set(value As Date)
            dtLastUsedNewDate = value
        End Set
    End Property
    Public Property OverwriteCurrentDate() As Boolean
        Get
            Return bDTOverCurrent
        End Get
        Set(value As Boolean)
            bDTOverCurrent = value
        End Set
    End Property
    ''' <summary>
    ''' The getter's IsNothing test never fires for a Boolean, so an unset value reads back as
    ''' False.
    ''' </summary>
    Public Property UseFileDate() As Boolean
        Get
            If IsNothing(bUseFDate) Then bUseFDate = False
            Return bUseFDate
        End Get
        Set(value As Boolean)
            bUseFDate = value
        End Set
    End Property
    Public Property OffsetCurrentDate() As Boolean
        Get
            Return bOffsetCurrentDate
        End Get
        Set(value As Boolean)
            bOffsetCurrentDate = value
        End Set
    End Property
    ''' <summary>
    ''' The four offset values are stored unchecked; negative and large values are accepted as
    ''' given.
    ''' </summary>
    Public Property DaysOffset() As Integer
        Get
            Return iOffsetD
        End Get
        Set(value As Integer)
            iOffsetD = value
        End Set
    End Property
    Public Property HoursOffset() As Integer
        Get
            Return iOffsetH
        End Get
        Set(value As Integer)
            iOffsetH = value
        End Set
    End Property
    Public Property MinutesOffset() As Integer
        Get
            Return iOffsetM
        End Get
        Set(value As Integer)
            iOffsetM = value
        End Set
    End Property
    Public Property SecondsOffset() As Integer
        Get
            Return iOffsetS
        End Get
        Set(value As Integer)
            iOffsetS = value
        End Set
    End Property
    Public Property OverwriteCurrentAuthor() As Boolean
        Get
            Return bAuthOverCurrent
        End Get
        Set(value As Boolean)
            bAuthOverCurrent = value
        End Set
    End Property
    ''' <summary>
    ''' Reading this property (and the other string getters below) turns a Nothing field into "" and
    ''' stores it, so callers never receive Nothing.
    ''' </summary>
    Public Property LastUsedAuthor() As String
        Get
            If IsNothing(sAuthLast) Then sAuthLast = ""
            Return sAuthLast
        End Get
        Set(value As String)
            sAuthLast = value
        End Set
    End Property
    Public Property Author() As String
        Get
            If IsNothing(sAuthor) Then sAuthor = ""
            Return sAuthor
        End Get
        Set(value As String)
            sAuthor = value
        End Set
    End Property
    Public Property OverwriteCurrentTitle() As Boolean
        Get
            Return bTOverwrite
        End Get
        Set(value As Boolean)
            bTOverwrite = value
        End Set
    End Property
    Public Property LastUsedTitleBase() As String
        Get
            If IsNothing(sLastUsedBase) Then sLastUsedBase = ""
            Return sLastUsedBase
        End Get
        Set(value As String)
            sLastUsedBase = value
        End Set
    End Property
    Public Property NewTitle() As String
        Get
            If IsNothing(sNTitle) Then sNTitle = ""
            Return sNTitle
        End Get
        Set(value As String)
            sNTitle = value
        End Set
    End Property
    Public Property TitleUseYear() As Boolean
        Get
            Return bTUseYear
        End Get
        Set(value As Boolean)
            bTUseYear = value
        End Set
    End Property
    Public Property TitleUseMonth() As Boolean
        Get
            Return bTUseMonth
        End Get
        Set(value As Boolean)
            bTUseMonth = value
        End Set
    End Property
    Public Property TitleUseDay() As Boolean
        Get
            Return bTUseDay
        End Get
        Set(value As Boolean)
            bTUseDay = value
        End Set
    End Property
    Public Property TitleUseFullDate() As Boolean
        Get
            Return bTUseFullDate
        End Get
        Set(value As Boolean)
            bTUseFullDate = value
        End Set
    End Property
    Public Property TitleAddPicNumber() As Boolean
        Get
            Return bAddPicNumber
        End Get
        Set(value As Boolean)
            bAddPicNumber = value
        End Set
    End Property
    ''' <summary>
    ''' BuildMacro and TranslateMacro both use this value plus one as the next picture number, and
    ''' neither increments it.
    ''' </summary>
    Public Property TitleLastPicNumber() As Integer
        Get
            Return iLastUsedPicNo
        End Get
        Set(value As Integer)
            iLastUsedPicNo = value
        End Set
    End Property

    ''' <summary>
    ''' The raw title macro: base text followed by the tokens [^Y], [^M], [^D], [^FD] and
    ''' [^N#digits#].
    ''' </summary>
    Public Property SetTitleMacro() As String
        Get
            If IsNothing(sMacro) Then sMacro = ""
            Return sMacro
        End Get
        Set(value As String)
            sMacro = value
        End Set
    End Property
    ''' <summary>
    ''' Reads the sMacro field directly, so if it was never set or read through SetTitleMacro, the
    ''' first Replace throws and the Catch returns "".
    ''' </summary>
    Public ReadOnly Property TitleNoMacros() As String
        Get
            Try
                Dim sResult As String = sMacro
                ' Each date token becomes one space, so "Beach[^M][^D]" becomes "Beach" followed
                ' by two spaces.
                sResult = sResult.Replace("[^Y]", " ")
                sResult = sResult.Replace("[^M]", " ")
                sResult = sResult.Replace("[^D]", " ")
                sResult = sResult.Replace("[^FD]", " ")
                ' Each [^N#...#] segment is cut out entirely, with no space left behind; "Beach
                ' [^N#005#]" becomes "Beach ". A "[^N#" with no later "#]" ends the loop and stays
                ' in the text.
                Dim iStart As Integer = sResult.IndexOf("[^N#")
                Dim iEnd As Integer = -1
                If iStart > -1 Then iEnd = sResult.IndexOf("#]", iStart)
                While iEnd > -1
                    sResult = sResult.Substring(0, iStart) & sResult.Substring(iEnd + 2)
                    iEnd = -1
                    iStart = sResult.IndexOf("[^N#")
                    If iStart > -1 Then iEnd = sResult.IndexOf("#]", iStart)
                End While
                Return sResult
            Catch ex As Exception
                Return ""
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Tokens are appended with no separators, in month, day, year order, and the full-date token
    ''' replaces all three. With base " Beach ", month and day set, and a last picture number of 4,
    ''' the result is "Beach[^M][^D][^N#005#]". A Nothing base throws on Trim, the Catch swallows
    ''' it, and sMacro keeps its old value.
    ''' </summary>
    Public Sub BuildMacro(ByVal sBase As String)
        Try
            Dim sNMacro As String = sBase.Trim
            If TitleUseFullDate Then
                sNMacro &= "[^FD]"
            Else
                If TitleUseMonth Then sNMacro &= "[^M]"
                If TitleUseDay Then sNMacro &= "[^D]"
                If TitleUseYear Then sNMacro &= "[^Y]"
            End If
            ' The "000" format pads to at least three digits; 1000 and above print in full.
            If TitleAddPicNumber Then sNMacro &= "[^N#" & (TitleLastPicNumber + 1).ToString("000") & "#]"
            ' Replace runs a single pass, so four spaces shrink to two rather than one.
            sMacro = sNMacro.Replace("  ", " ")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds help text for the current macro. The sample fills the tokens from the current clock,
    ''' not from a photo's date, in the order the tokens appear in the string.
    ''' </summary>
    Public ReadOnly Property ExplainTitleMacro() As String
        Get
            Try
                Dim oSB As New System.Text.StringBuilder("Set Title.")
                Dim sTemp As String = sMacro
                Dim bYear As Boolean = sTemp.IndexOf("[^Y]") > -1
                Dim bMonth As Boolean = sTemp.IndexOf("[^M]") > -1
                Dim bDay As Boolean = sTemp.IndexOf("[^D]") > -1
                Dim bFDate As Boolean = sTemp.IndexOf("[^FD]") > -1
                ' Text with no "[" is treated as a literal title and returned in quotes after two
                ' line breaks.
                If sTemp.Length > 0 AndAlso sTemp.IndexOf("[") = -1 Then
                    Return oSB.Append(vbCrLf & vbCrLf & """" & sTemp & """").ToString
                End If
                If sMacro.Length = 0 Then Return oSB.ToString
                oSB.Append(" (" & sTemp & ")" & vbCrLf)
                If bYear Then
                    oSB.Append(vbCrLf & "[^Y] - Append picture taken date year.")
                    sTemp = sTemp.Replace("[^Y]", " " & Now.Year.ToString)
                End If
                If bMonth Then
                    oSB.Append(vbCrLf & "[^M] - Append picture taken date month.")
                    sTemp = sTemp.Replace("[^M]", " " & Now.ToString("MMM"))
                End If
                If bDay Then
                    oSB.Append(vbCrLf & "[^D] - Append picture taken date day.")
                    ' A comma follows the day only when a year token is present, which matches the
                    ' punctuation TranslateMacro produces.
                    If bYear Then
                        sTemp = sTemp.Replace("[^D]", " " & Now.Day.ToString & ",")
                    Else
                        sTemp = sTemp.Replace("[^D]", " " & Now.Day.ToString)
                    End If
                End If
                If bFDate Then
                    oSB.Append(vbCrLf & "[^FD] - Append picture taken date as mm/dd/yyyy hh:mm:ss")
                    ' The full-date sample uses Now.ToString, so its layout follows the current
                    ' culture's general date format.
                    sTemp = sTemp.Replace("[^FD]", " " & Now.ToString)
                End If
                If (sMacro.IndexOf("[^N#") > -1) Then
                    oSB.Append(vbCrLf & "[^N#...] - Photo sequence number as #001")
                    Dim sBracked As String = ""
                    Dim sPicNo As String = ""
                    Dim iStart As Integer = sTemp.IndexOf("[^N#")
                    Dim iEnd As Integer = -1
                    Dim iDigits As Integer = 0
                    Dim iPicNo As Integer = 1
                    ' For "[^N#005#]" found at index 0, iEnd is 7 and iDigits is 3. Substring(4,
                    ' 3) gives "005", which converts implicitly to 5 and is re-padded to " #005".
                    ' Digits that don't parse fall back to 1. The search restarts from the
                    ' beginning each time, and the replaced segment no longer matches.
                    While iStart > -1
                        iEnd = sTemp.IndexOf("#]", iStart)
                        If iEnd > -1 Then
                            sBracked = sTemp.Substring(iStart, iEnd + 2 - iStart)
                            iDigits = iEnd - (iStart + 4)
                            If iDigits < 0 Then iDigits = 0
                            Try
                                iPicNo = sTemp.Substring(iStart + 4, iDigits)
                            Catch ex2 As Exception
                                iPicNo = 1
                            End Try
                            sPicNo = " #" & iPicNo.ToString.PadLeft(iDigits, "0")
                            sTemp = sTemp.Substring(0, iStart) & sPicNo & sTemp.Substring(iEnd + 2).Trim
                            iStart = sTemp.IndexOf("[^N#")
                        Else
                            iStart = -1
                        End If
                    End While
                End If
                Return oSB.Append(vbCrLf & "SAMPLE: " & sTemp).ToString
            Catch ex As Exception
                Return ""
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Doesn't read token positions. It starts from the stripped macro, which keeps a space where
    ''' each date token was, then appends date parts chosen by the flags. With base "Beach",
    ''' month/day/year flags and a taken date of day 7, the result is "Beach", three spaces, " ",
    ''' the culture's short month name, " 7," and " " plus the year.
    ''' </summary>
    Shared Function TranslateMacro(ByVal oOptions As clsEXIFOptions, ByVal dtTakenDate As Date) As String
        Try
            Dim sTemp As String = oOptions.TitleNoMacros
            ' Dates with a year of 1800 or earlier, such as the default Date, get no date text,
            ' but the picture number is still appended.
            If dtTakenDate.Year > 1800 Then
                If oOptions.TitleUseFullDate Then
                    sTemp &= " " & dtTakenDate.ToString
                Else
                    If oOptions.TitleUseMonth Then sTemp &= " " & dtTakenDate.ToString("MMM")
                    If oOptions.TitleUseDay Then
                        sTemp &= " " & dtTakenDate.Day.ToString
                        If oOptions.bTUseYear Then sTemp &= ","
                    End If
                    If oOptions.TitleUseYear Then sTemp &= " " & dtTakenDate.Year.ToString("0000")
                End If
            End If
            ' Unlike BuildMacro, the number here is not zero-padded; a last number of 4 appends "
            ' #5".
            If oOptions.TitleAddPicNumber Then sTemp &= " #" & (oOptions.TitleLastPicNumber + 1).ToString
            Return sTemp
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Property OverwriteCurrentDescription() As Boolean
        Get
            Return bDOverwrite
        End Get
        Set(value As Boolean)
            bDOverwrite = value
        End Set
    End Property
    Public Property PhotoDescription() As String
        Get
            If IsNothing(sDescript) Then sDescript = ""
            Return sDescript
        End Get
        Set(value As String)
            sDescript = value
        End Set
    End Property
    ''' <summary>
    ''' Declared without a type, so it returns Object and callers must cast. It copies every
    ''' read-write property through the setters; the string getters first turn Nothing into "" on
    ''' both objects. Any exception yields a fresh default instance.
    ''' </summary>
    Public ReadOnly Property Clone()
        Get
            Try
                Dim oNew As New clsEXIFOptions
                With oNew
                    .Author = Me.Author
                    .DaysOffset = Me.DaysOffset
                    .HoursOffset = Me.HoursOffset
                    .LastUsedAuthor = Me.LastUsedAuthor
                    .LastUsedTitleBase = Me.LastUsedTitleBase
                    .MinutesOffset = Me.MinutesOffset
                    .NewTakenDate = Me.NewTakenDate
                    .NewTitle = Me.NewTitle
                    .OffsetCurrentDate = Me.OffsetCurrentDate
                    .OverwriteCurrentAuthor = Me.OverwriteCurrentAuthor
                    .OverwriteCurrentDate = Me.OverwriteCurrentDate
                    .OverwriteCurrentDescription = Me.OverwriteCurrentDescription
                    .OverwriteCurrentTitle = Me.OverwriteCurrentTitle
                    .PhotoDescription = Me.PhotoDescription
                    .RemoveAllEXIF = Me.RemoveAllEXIF
                    .RemoveGPSData = Me.RemoveGPSData
                    .SecondsOffset = Me.SecondsOffset
                    .SetTitleMacro = Me.SetTitleMacro
                    .TDateLastUsedNew = Me.TDateLastUsedNew
                    .TDateSelectNew = Me.TDateSelectNew
                    .TitleAddPicNumber = Me.TitleAddPicNumber
                    .TitleLastPicNumber = Me.TitleLastPicNumber
                    .TitleUseDay = Me.TitleUseDay
                    .TitleUseFullDate = Me.TitleUseFullDate
                    .TitleUseMonth = Me.TitleUseMonth
                    .TitleUseYear = Me.TitleUseYear
                    .UseFileDate = Me.UseFileDate
                End With
                Return oNew
            Catch ex As Exception
                Return New clsEXIFOptions
            End Try
        End Get
    End Property

#Region "Private variables "
    Private bRemAll As Boolean = False
    Private bRemoveGPS As Boolean = False
    Private bDateNew As Boolean
    Private dtNewTD As Date
    Private dtLastUsedNewDate As Date
    Private bDTOverCurrent As Boolean = False
    Private bUseFDate As Boolean
    Private bOffsetCurrentDate As Boolean
    Private iOffsetD As Integer
    Private iOffsetH As Integer
    Private iOffsetM As Integer
    Private iOffsetS As Integer
    Private bAuthOverCurrent As Boolean = False
    Private sAuthLast As String
    Private sAuthor As String
    Private bTOverwrite As Boolean = False
    Private sLastUsedBase As String
    Private sNTitle As String
    Private bTUseYear As Boolean
    Private bTUseMonth As Boolean
    Private bTUseDay As Boolean
    Private bTUseFullDate As Boolean
    Private bAddPicNumber As Boolean
    Private iLastUsedPicNo As Integer = 0
    ''' <summary>
    ''' Written by BuildMacro and read directly by TitleNoMacros and ExplainTitleMacro, bypassing
    ''' the getter that turns Nothing into "".
    ''' </summary>
    Private sMacro As String
    Private bDOverwrite As Boolean = False
    Private sDescript As String
#End Region
End Class
#End Region

#Region "File Search and select for processing class"
''' <summary>
''' Serializable, so search settings can be stored along with their private fields.
''' </summary>
<System.Serializable()> _
Public Class clsFlSrchOptions
    ''' <summary>
    ''' Holds "*.ext" patterns; they are re-normalized on every get and set of Extensions.
    ''' </summary>
    Private cExts As List(Of String)
    Private bSubs As Boolean = True
    Private iMinSize As Integer = 0
    Private sSource As String
    Public Const MEDIA_TYPE_HD As Integer = 0
    Public Const MEDIA_TYPE_SD As Integer = 1
    Public Const MEDIA_TYPE_CD As Integer = 2
    ''' <summary>
    ''' The default media type is 1 (MEDIA_TYPE_SD). The MediaType setter accepts any integer.
    ''' </summary>
    Private iMType As Integer = 1
    ''' <summary>
    ''' Each read replaces cExts with a newly normalized list. A list reference taken earlier
    ''' therefore detaches from the field at the next read. The setter stores a normalized copy, so
    ''' later edits to the caller's list are not seen here.
    ''' </summary>
    Public Property Extensions() As List(Of String)
        Get
            ValidateAllExts()
            Return cExts
        End Get
        Set(value As List(Of String))
            cExts = value
            ValidateAllExts()
        End Set
    End Property
    ''' <summary>
    ''' Entries that normalize to "" are dropped, which includes Nothing entries, since their Trim
    ''' throws inside ValidateExt. Duplicates are kept. Any failure resets the list to empty.
    ''' </summary>
    Private Sub ValidateAllExts()
        Try
            If IsNothing(cExts) Then cExts = New List(Of String)
            Dim cTemp As New List(Of String)
            Dim sTemp As String = ""
            For Each sExt As String In cExts
                sTemp = ValidateExt(sExt)
                If sTemp.Length > 0 Then cTemp.Add(sTemp)
            Next
            cExts = cTemp
        Catch ex As Exception
            cExts = New List(Of String)
        End Try
    End Sub
    ''' <summary>
    ''' ["*.jpg", "*.png"] gives "*.jpg; *.png": Trim removes the trailing space, then Trim(";") the
    ''' final semicolon. cExts is read directly, so if it was never created the Catch returns "".
    ''' </summary>
    Public ReadOnly Property ExtensionList() As String
        Get
            Try
                Dim oSB As New System.Text.StringBuilder("")
                For Each sExt As String In cExts
                    oSB.Append(sExt & "; ")
                Next
                Return oSB.ToString.Trim.Trim(";")
            Catch ex As Exception
                Return ""
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Blank input means "all files" and returns "*.*". One pass turns ".." into ".", and leading
    ''' and trailing dots are removed, so "..JPG" becomes "JPG" and then "*.jpg". A Nothing argument
    ''' throws on Trim and returns "".
    ''' </summary>
    Private Function ValidateExt(ByVal sExt As String) As String
        Try
            If sExt.Trim.Length = 0 Then Return "*.*"
            sExt = sExt.Trim.Replace("..", ".")
            sExt = sExt.Trim(".")
            ' Entries are lower-cased. "JPG" and "*.JPG" both become "*.jpg".
            If sExt.StartsWith("*.") Then Return sExt.Trim.ToLower
            Return "*." & sExt.Trim.ToLower
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Blank input is added as "*.*", and an extension already in the list is skipped.
    ''' </summary>
    Public Sub AddExtension(ByVal sNExt As String)
        Try
            sNExt = ValidateExt(sNExt)
            ' Reading Extensions first makes sure cExts exists before Add. The Contains check
            ' is case-sensitive, but entries are lower-cased first, so case variants match.
            If Not sNExt.Length = 0 And Not Extensions.Contains(sNExt) Then cExts.Add(sNExt)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Joins the patterns with no separator, for HashBase only. The same extensions in a different
    ''' order give a different string.
    ''' </summary>
    Private Function ExtString() As String
        Try
            Dim oSB As New System.Text.StringBuilder("")
            For Each sExt As String In cExts
                oSB.Append(sExt)
            Next
            Return oSB.ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Property IncludeSubFolders() As Boolean
        Get
            Return bSubs
        End Get
        Set(value As Boolean)
            bSubs = value
        End Set
    End Property
    Public Property MinimumSize() As Integer
        Get
            Return iMinSize
        End Get
        Set(value As Integer)
            iMinSize = value
        End Set
    End Property
    Public Property SourceFolder() As String
        Get
            If IsNothing(sSource) Then sSource = ""
            Return sSource
        End Get
        Set(value As String)
            sSource = value
        End Set
    End Property
    Public Property MediaType() As Integer
        Get
            Return iMType
        End Get
        Set(value As Integer)
            iMType = value
        End Set
    End Property
    ''' <summary>
    ''' For ["*.jpg"], subfolders on, size 0, source "Photos" and media type 1, this gives
    ''' "*.jpgTrue0Photos1". If cExts was never created, ExtString returns "" and the hash input
    ''' simply starts with the Boolean text.
    ''' </summary>
    Private Function HashBase() As String
        Try
            Dim oSB As New System.Text.StringBuilder(ExtString())
            oSB.Append(bSubs.ToString)
            oSB.Append(iMinSize.ToString)
            oSB.Append(sSource)
            oSB.Append(iMType.ToString)
            Return oSB.ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Two option objects with equal settings, extensions in the same order, produce the same input
    ''' to commLib.HashString. Comparing results therefore shows whether search settings changed.
    ''' Any exception returns "".
    ''' </summary>
    Public Function CompareHash() As String
        Try
            Return commLib.HashString(HashBase)
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Extensions are re-added through AddExtension, so duplicate entries collapse in the copy. Any
    ''' exception returns a default instance.
    ''' </summary>
    Public Function Clone() As clsFlSrchOptions
        Try
            Dim oNew As New clsFlSrchOptions
            With oNew
                For Each sExt As String In Extensions
                    .AddExtension(sExt)
                Next
                .IncludeSubFolders = Me.IncludeSubFolders
                .MediaType = Me.MediaType
                .MinimumSize = Me.MinimumSize
                .SourceFolder = Me.SourceFolder
            End With
            Return oNew
        Catch ex As Exception
            Return New clsFlSrchOptions
        End Try
    End Function
End Class
#End Region

#Region "File Processing Classes"
''' <summary>
''' Per-file record for a processing run. The PROCC_ codes below go into ProcessingResults, and
''' several may be recorded for one file.
''' </summary>
Public Class clsProcessFile
    Public Const PROCC_UNKNOWN As Integer = 0
    Public Const PROCC_SUCCESS As Integer = 1
    Public Const PROCC_ROTATE_SUCCESS As Integer = 2
    Public Const PROCC_ROTATE_FAILED As Integer = 3
    Public Const PROCC_FAIL_DESTINATIONEXISTS As Integer = 4
    Public Const PROCC_PROCESSING_ERROR As Integer = 5
    Public Const PROCC_DELETED As Integer = 6
    Public Const PROCC_RESIZED As Integer = 7
    Public Const PROCC_RESIZE_FAILED As Integer = 8
    Public Const PROCC_WATERMARK_SUCCESS As Integer = 9
    Public Const PROCC_WATERMARK_FAILED As Integer = 10
    Public Const PROCC_REVIEWED As Integer = 11

    ''' <summary>
    ''' Created on first read, so callers and the constructor can set fields on it without a null
    ''' check.
    ''' </summary>
    Public Property EXIF_BasicInfo() As EXIF_Helper.exifBasicInfo
        Get
            If IsNothing(oEXIFInfo) Then oEXIFInfo = New EXIF_Helper.exifBasicInfo
            Return oEXIFInfo
        End Get
        Set(value As EXIF_Helper.exifBasicInfo)
            oEXIFInfo = value
        End Set
    End Property
    Public Property SourceFileDate() As Date
        Get
            If IsNothing(dtSourceFDate) Then dtSourceFDate = Nothing
            Return dtSourceFDate
        End Get
        Set(value As Date)
            dtSourceFDate = value
        End Set
    End Property
    Public Property ProcessingResults() As List(Of Integer)
        Get
            If IsNothing(cResults) Then cResults = New List(Of Integer)
            Return cResults
        End Get
        Set(value As List(Of Integer))
            cResults = value
        End Set
    End Property
    ''' <summary>
    ''' The status part is chosen by priority: success, then destination exists, then deleted,
    ''' otherwise "Failed". An empty list also gives "Failed". Tags follow, so [1, 2, 7] gives "OK;
    ''' Rotated; Resized; " with the trailing "; " kept.
    ''' </summary>
    Public ReadOnly Property ResultString() As String
        Get
            Dim sRet As String = ""
            If ProcessingResults.Contains(PROCC_SUCCESS) Then
                sRet &= "OK; "
            ElseIf ProcessingResults.Contains(PROCC_FAIL_DESTINATIONEXISTS) Then
                sRet &= "Skipped; Exists; "
            ElseIf ProcessingResults.Contains(PROCC_DELETED) Then
                sRet &= "Skipped; Deleted; "
            Else
                sRet &= "Failed; "
            End If

            If ProcessingResults.Contains(PROCC_ROTATE_SUCCESS) Then sRet &= "Rotated; "
            If ProcessingResults.Contains(PROCC_RESIZED) Then sRet &= "Resized; "
            If ProcessingResults.Contains(PROCC_WATERMARK_SUCCESS) Then sRet &= "Watermarked; "
            If ProcessingResults.Contains(PROCC_REVIEWED) Then sRet &= "Reviewed; "
            Return sRet
        End Get
    End Property
    Public Property ProcessingMessages() As List(Of String)
        Get
            If IsNothing(cMSGs) Then cMSGs = New List(Of String)
            Return cMSGs
        End Get
        Set(value As List(Of String))
            cMSGs = value
        End Set
    End Property
    ''' <summary>
    ''' Values outside 1 to 12, such as 0 or 13, are stored as 1.
    ''' </summary>
    Public Property Month() As Integer
        Get
            Return iMonth
        End Get
        Set(value As Integer)
            Try
                Select Case value
                    Case 1 To 12
                        iMonth = value
                    Case Else
                        iMonth = 1
                End Select
            Catch ex As Exception

            End Try
        End Set
    End Property
    ''' <summary>
    ''' Years below 1800 are replaced by the current year.
    ''' </summary>
    Public Property Year() As Integer
        Get
            Return iYear
        End Get
        Set(value As Integer)
            Select Case value
                Case Is >= 1800
                    iYear = value
                Case Else
                    iYear = Now.Year
            End Select
        End Set
    End Property
    Public Property TargetPath() As String
        Get
            If IsNothing(sTPath) Then sTPath = ""
            Return sTPath
        End Get
        Set(value As String)
            sTPath = value
        End Set
    End Property
    ''' <summary>
    ''' Builds root\yyyy\MM\filename, taking the file name from EXIF_BasicInfo.FullPath. A photo
    ''' from month 7 of year Y under root "Out" goes to "Out\Y\07\name". An exception, such as a
    ''' Nothing root, leaves the old path in place.
    ''' </summary>
    Public Sub SetTargetPath(ByVal dtPhotoDate As Date, ByVal sTargetRoot As String)
        Try
            ' Dates before 1800, including the default Date, are filed under the current year and
            ' month rather than year 1.
            If dtPhotoDate.Year < 1800 Then dtPhotoDate = Now
            Year = dtPhotoDate.Year

            Month = dtPhotoDate.Month
            ' A missing trailing backslash is added so the year folder doesn't merge into the root
            ' name.
            If Not sTargetRoot.EndsWith("\") Then sTargetRoot &= "\"
            sTPath = sTargetRoot & Me.Year.ToString("0000") & "\" & Me.Month.ToString("00") & "\" & System.IO.Path.GetFileName(EXIF_BasicInfo.FullPath)
        Catch ex As Exception

        End Try
    End Sub
    Public Const NEXT_CONTINUE As Integer = 0
    Public Const NEXT_WAIT As Integer = 1
    Public Const NEXT_CANCEL As Integer = 2
    Public Const NEXT_FINISH As Integer = 3
    ''' <summary>
    ''' Any value other than continue, wait or finish is stored as NEXT_CANCEL, so 7 becomes 2.
    ''' </summary>
    Public Property ProcessingFlag() As Integer
        Get
            Return iProcFlag
        End Get
        Set(value As Integer)
            Select Case value
                Case NEXT_CONTINUE, NEXT_WAIT, NEXT_FINISH
                    iProcFlag = value
                Case Else
                    iProcFlag = NEXT_CANCEL
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Defaults are month 1, the current year and NEXT_CONTINUE, because the field defaults of 0
    ''' would fall outside the setters' rules.
    ''' </summary>
    Public Sub New()
        iMonth = 1
        iYear = Now.Year
        iProcFlag = NEXT_CONTINUE
    End Sub
    ''' <summary>
    ''' The eight fields are copied into this object's own exifBasicInfo, created by the getter,
    ''' rather than keeping the caller's instance. A Nothing argument throws on the first read, the
    ''' Catch swallows it, and the info stays empty.
    ''' </summary>
    Public Sub New(ByVal oBInfo As EXIF_Helper.exifBasicInfo)
        iMonth = 1
        iYear = Now.Year
        iProcFlag = NEXT_CONTINUE
        Try
            With EXIF_BasicInfo
                .Author = oBInfo.Author
                .ExifOrientation = oBInfo.ExifOrientation
                .FileCreateDate = oBInfo.FileCreateDate
                .FullPath = oBInfo.FullPath
                .LastModifiedDate = oBInfo.LastModifiedDate
                .PhysicalOrientation = oBInfo.PhysicalOrientation
                .TakenDate = oBInfo.TakenDate
                .ImageType = oBInfo.ImageType
            End With
        Catch ex As Exception

        End Try
    End Sub


#Region "Private variables"
    Private oEXIFInfo As EXIF_Helper.exifBasicInfo
    Private dtSourceFDate As Date
    Private cResults As List(Of Integer)
    Private cMSGs As List(Of String)
    Private iMonth As Integer
    Private iYear As Integer
    Private sTPath As String
    Private iProcFlag As Integer
#End Region
    ''' <summary>
    ''' Copies messages and result codes into new lists and rebuilds EXIF info from FullPath only.
    ''' Month, Year, TargetPath, SourceFileDate and ProcessingFlag keep the constructor defaults. On
    ''' an exception the function ends without a Return and so yields Nothing.
    ''' </summary>
    Public Function Clone() As clsProcessFile
        Try
            Dim oNew As New clsProcessFile
            With oNew
                For i As Integer = 0 To Me.ProcessingMessages.Count - 1
                    .ProcessingMessages.Add(Me.ProcessingMessages.Item(i))
                Next
                For i As Integer = 0 To ProcessingResults.Count - 1
                    .ProcessingResults.Add(ProcessingResults.Item(i))
                Next
                .EXIF_BasicInfo = New EXIF_Helper.exifBasicInfo(Me.EXIF_BasicInfo.FullPath, True)
            End With
            Return oNew
        Catch ex As Exception

        End Try
    End Function
End Class

#End Region
