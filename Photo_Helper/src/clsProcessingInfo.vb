''' <summary>
''' Holds every setting chosen for a batch photo edit and turns each file's original values into the
''' new ones. The caller loads OriginalDate, OriginalTitle and OriginalAuthor for a file, then asks
''' NewDate, NewTitle or NewDescription for the value to write back. Titles are built from
''' TitleBase, then TitleDateComponent, then TitlePicNumber. ParseCurrentTitle reads those three
''' parts back out of an existing title, and IncrementPicNumber advances the shared counter between
''' files. The branding members choose what goes into the overlay bitmap that GetOverlayImage
''' returns: text drawn with a font, colour and optional glow, or an image loaded from disk.
''' </summary>
Public Class clsProcessingInfo
    'TITLES
    'STEP4:

    Public Const CHANGE_NONE As Integer = 0
    ''' <summary>
    ''' These are the codes that ChangeType accepts. NewDate changes the date only for
    ''' CHANGE_ADDTIME and CHANGE_ENTERTIME; every other code leaves OriginalDate as it is.
    ''' </summary>
    Public Const CHANGE_ADDTIME As Integer = 1
    Public Const CHANGE_ENTERTIME As Integer = 2
    Public Const CHANGE_ROTATE90 As Integer = 3
    Public Const CHANGE_ROTATE270 As Integer = 4
    Public Const CHANGE_SYNCHEXIF As Integer = 5
    Public Const CHANGE_TITLE As Integer = 6
    ''' <summary>
    ''' Point size that DefaultFont uses whenever no author/title or custom text font has been set.
    ''' </summary>
    Friend iFntSize As Integer = 250

    'Date selection
    Private iChangeType As Integer = CHANGE_NONE
    ''' <summary>
    ''' The setter accepts the seven codes from 0 to 6 and stores anything else as CHANGE_NONE, so
    ''' the stored value is always one of the known codes. For example, 9 is stored as 0.
    ''' </summary>
    Property ChangeType() As Integer
        Get
            Return iChangeType
        End Get
        Set(ByVal value As Integer)
            Select Case value
                Case CHANGE_NONE, CHANGE_ADDTIME, CHANGE_ENTERTIME, CHANGE_SYNCHEXIF
                    iChangeType = value
                Case CHANGE_ROTATE90, CHANGE_ROTATE270
                    iChangeType = value
                Case CHANGE_TITLE
                    iChangeType = value
                Case Else
                    iChangeType = CHANGE_NONE
            End Select
        End Set
    End Property

    Private sEnteredDate As Date
    ''' <summary>
    ''' This is the absolute date that NewDate returns under CHANGE_ENTERTIME. It is normally set
    ''' through EnterDate.
    ''' </summary>
    Property EnteredDate() As Date
        Get
            If IsNothing(sEnteredDate) Then
                sEnteredDate = Nothing
            End If
            Return sEnteredDate
        End Get
        Set(ByVal value As Date)
            sEnteredDate = value
        End Set
    End Property
    ''' <summary>
    ''' Parses the text with IsDate/CDate, so the current culture's date formats decide what is
    ''' accepted. Text that is not a date raises ApplicationException and leaves EnteredDate
    ''' unchanged. A date parsed before the year 1800 is stored as the default Date value.
    ''' </summary>
    Public Sub EnterDate(ByVal sEDate As String)
        Try
            Dim tDate As Date = Nothing
            If IsDate(sEDate) Then
                tDate = CDate(sEDate)
                If tDate.Year < 1800 Then  'no digicams smart enough to handle dates before the invention (or at least popularization) of photography
                    tDate = Nothing
                End If
            Else
                Throw New System.ApplicationException("Invalid Date Taken date value (17)")
            End If
            EnteredDate = tDate
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Day, hour, minute and second offsets that NewDate adds under CHANGE_ADDTIME. Negative values
    ''' move the date backwards, and values beyond a unit's normal range simply roll over. For
    ''' example, 90 minutes adds one hour and thirty minutes.
    ''' </summary>
    Private iAddDays As Integer
    Property AddDays() As Integer
        Get
            Return iAddDays
        End Get
        Set(ByVal value As Integer)
            iAddDays = value
        End Set
    End Property
    Private iAddHours As Integer
    Property AddHours() As Integer
        Get
            Return iAddHours
        End Get
        Set(ByVal value As Integer)
            iAddHours = value
        End Set
    End Property
    Private iAddMinutes As Integer
    Property AddMinutes() As Integer
        Get
            Return iAddMinutes
        End Get
        Set(ByVal value As Integer)
            iAddMinutes = value
        End Set
    End Property
    Private iAddSeconds As Integer
    Property AddSeconds() As Integer
        Get
            Return iAddSeconds
        End Get
        Set(ByVal value As Integer)
            iAddSeconds = value
        End Set
    End Property

    Private dtODate As Date
    ''' <summary>
    ''' This is the file's current date taken. NewDate uses it as the starting point, and
    ''' ParseCurrentTitle and TitleDateComponent use it to build the date text of a title.
    ''' </summary>
    Property OriginalDate() As Date
        Get
            If IsNothing(dtODate) Then
                dtODate = Nothing
            End If
            Return dtODate
        End Get
        Set(ByVal value As Date)
            dtODate = value
        End Set
    End Property

    ''' <summary>
    ''' Starts from OriginalDate and changes it only when the change type calls for it. Offset
    ''' arithmetic that goes outside the range Date allows raises an exception from Date.AddX, and
    ''' that exception passes on to the caller.
    ''' </summary>
    Public Function NewDate() As Date
        'this should only get called for files which will have a date change
        'if the current date is already correct, the originaldate will be returned
        Try
            Dim tDate As Date = OriginalDate
            Select Case iChangeType
                ' Each offset is applied in turn to the running value. Starting at 10:00:00 with
                ' AddHours = 2 and AddMinutes = -30 gives 11:30:00.
                Case CHANGE_ADDTIME
                    tDate = tDate.AddSeconds(AddSeconds)
                    tDate = tDate.AddMinutes(AddMinutes)
                    tDate = tDate.AddHours(AddHours)
                    tDate = tDate.AddDays(AddDays)
                Case CHANGE_ENTERTIME
                    tDate = EnteredDate
            End Select
            Return tDate
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private bTUseCurrent As Boolean = False
    Property UseCurrentTitle() As Boolean
        Get
            Return bTUseCurrent
        End Get
        Set(ByVal value As Boolean)
            bTUseCurrent = value
        End Set
    End Property
    Private sOTitle As String = ""
    Property OriginalTitle() As String
        Get
            Return sOTitle
        End Get
        Set(ByVal value As String)
            sOTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Fixed text that comes before the date and picture number in NewTitle. ParseCurrentTitle sets
    ''' it with a trailing space, so for an empty title it becomes a single space.
    ''' </summary>
    Private sTitle01 As String = ""
    Property TitleBase() As String
        Get
            Return sTitle01
        End Get
        Set(ByVal value As String)
            sTitle01 = value
        End Set
    End Property
    ''' <summary>
    ''' Splits OriginalTitle into base text, date suffix and picture number, so NewTitle can rebuild
    ''' the title in the same form. An empty title skips the suffix checks and leaves a single space
    ''' as TitleBase. If an exception occurs, it is swallowed and TitleBase keeps its previous
    ''' value.
    ''' </summary>
    Public Sub ParseCurrentTitle()
        'parse a title that has already been created
        'so new titles will be created for all files, this will accommodate adding images to a folder
        'later and retaining the #nnnn pattern so it comes at the end instead of in the middle of the title
        'this will also accommodate a folder of all already renamed files
        'it could also result in incorrectly changing a title:

        'Images from cameras which have no date taken information endinginh month and/or year:
        'if such a file exists in a folder, and the new title will be a date, the old parse will get cray
        Try
            Dim strTitle As String = OriginalTitle.Trim
            If strTitle.Length > 0 Then
                Dim sDate As String = ""
                ' The number suffix is taken only when the last "#" is followed by exactly four
                ' characters. For example, "Beach #0012" gives sDate "#0012" and leaves "Beach"
                ' for the date checks.
                If strTitle.LastIndexOf("#") > -1 AndAlso strTitle.LastIndexOf("#") = strTitle.Length - 5 Then
                    sDate = strTitle.Substring(strTitle.LastIndexOf("#"))
                    strTitle = strTitle.Substring(0, strTitle.LastIndexOf("#")).Trim
                    TitleUsePicNumber = IsNumeric(sDate.Substring(1))
                    If TitleUsePicNumber Then
                        ' The counter is stored one lower because TitlePicNumber prints the
                        ' counter plus one. So parsing "#0012" stores 11, and the rebuilt title
                        ' again ends in " #0012".
                        TitleLastPicNumber = CInt(sDate.Substring(1)) - 1
                    End If
                End If
                Dim bDateSet As Boolean = False
                ' The date formats are tried from the longest to the shortest, and bDateSet stops
                ' later checks once one suffix has matched. If nothing matches, the four TitleUse
                ' flags keep whatever values they had before.
                sDate = OriginalDate.ToString()
                ' A match counts only when the date text sits at the very end of the remaining
                ' title. The same text appearing earlier in the title is left alone.
                If Not bDateSet AndAlso strTitle.LastIndexOf(sDate) > -1 AndAlso strTitle.LastIndexOf(sDate) = strTitle.Length - sDate.Length Then
                    TitleUseFullDate = True
                    TitleUseYear = False
                    TitleUseMonth = False
                    TitleUseDay = False
                    strTitle = strTitle.Substring(0, strTitle.LastIndexOf(sDate)).Trim
                    bDateSet = True
                End If
                ' These three patterns are the same strings TitleDateComponent produces for
                ' month+day+year, month+day, and month+year. That lets a title this class built be
                ' parsed back into the same flags.
                sDate = OriginalDate.ToString("MMMM") & " " & OriginalDate.Day.ToString & ", " & OriginalDate.Year.ToString("0000")
                If Not bDateSet AndAlso strTitle.LastIndexOf(sDate) > -1 AndAlso strTitle.LastIndexOf(sDate) = strTitle.Length - sDate.Length Then
                    TitleUseFullDate = False
                    TitleUseYear = True
                    TitleUseMonth = True
                    TitleUseDay = True
                    strTitle = strTitle.Substring(0, strTitle.LastIndexOf(sDate)).Trim
                    bDateSet = True
                End If
                sDate = OriginalDate.ToString("MMMM") & " " & OriginalDate.Day.ToString
                If Not bDateSet AndAlso strTitle.LastIndexOf(sDate) > -1 AndAlso strTitle.LastIndexOf(sDate) = strTitle.Length - sDate.Length Then
                    TitleUseFullDate = False
                    TitleUseYear = False
                    TitleUseMonth = True
                    TitleUseDay = True
                    strTitle = strTitle.Substring(0, strTitle.LastIndexOf(sDate)).Trim
                    bDateSet = True
                End If
                sDate = OriginalDate.ToString("MMMM") & " " & OriginalDate.Year.ToString("0000")
                If Not bDateSet AndAlso strTitle.LastIndexOf(sDate) > -1 AndAlso strTitle.LastIndexOf(sDate) = strTitle.Length - sDate.Length Then
                    TitleUseFullDate = False
                    TitleUseYear = True
                    TitleUseMonth = True
                    TitleUseDay = False
                    strTitle = strTitle.Substring(0, strTitle.LastIndexOf(sDate)).Trim
                    bDateSet = True
                End If
            End If
            TitleBase = strTitle.Trim & " "
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the date part of the title from OriginalDate and the flags. TitleUseFullDate wins
    ''' over the others and uses the culture's default ToString. With no flags set, the result is
    ''' empty, so NewTitle adds no date.
    ''' </summary>
    ReadOnly Property TitleDateComponent() As String
        Get

            If TitleUseYear = False And TitleUseMonth = False And TitleUseDay = False And TitleUseFullDate = False Then
                'account for files with no title information
                Return ""
            End If
            If TitleUseFullDate Then
                Return OriginalDate.ToString
            End If
            Dim sDate As String = ""
            If TitleUseMonth Then
                sDate &= OriginalDate.ToString("MMMM") & " "
            End If
            If TitleUseDay Then
                sDate &= OriginalDate.Day.ToString & ", "
            End If
            If TitleUseYear Then
                sDate &= OriginalDate.Year.ToString("0000")
            End If
            ' Trimming removes the leftover separators when a part is missing. Month+day gives
            ' "MMMM d, ", which becomes "MMMM d" after Trim and TrimEnd(","). Day alone gives just
            ' the day number.
            sDate = sDate.Trim
            Return sDate.TrimEnd(","c)

        End Get
    End Property

    ''' <summary>
    ''' Prints the next number, the stored counter plus one, padded to four digits. A counter of 11
    ''' gives " #0012". The leading space separates it from the date or base text.
    ''' </summary>
    ReadOnly Property TitlePicNumber() As String
        Get
            If TitleUsePicNumber Then
                Return " #" & (TitleLastPicNumber + 1).ToString("0000")
            End If
            Return ""
        End Get
    End Property

    Private bSerialize As Boolean

    Property TitleUsePicNumber() As Boolean
        Get
            Return bSerialize
        End Get
        Set(ByVal value As Boolean)
            bSerialize = value
        End Set
    End Property

    Private iLastPic As Integer = 0
    Property TitleLastPicNumber() As Integer
        Get
            Return iLastPic
        End Get
        Set(ByVal value As Integer)
            iLastPic = value
        End Set
    End Property
    ''' <summary>
    ''' Moves the shared counter on by one, so the next call to NewTitle numbers the next file one
    ''' higher.
    ''' </summary>
    Public Sub IncrementPicNumber()
        Try
            iLastPic += 1
        Catch ex As Exception

        End Try
    End Sub
    Private bTitleUseYear As Boolean
    ''' <summary>
    ''' The TitleUseYear, TitleUseMonth, TitleUseDay and TitleUseFullDate flags choose which parts
    ''' of OriginalDate TitleDateComponent writes. ParseCurrentTitle sets them from an existing
    ''' title.
    ''' </summary>
    Property TitleUseYear() As Boolean
        Get
            Return bTitleUseYear
        End Get
        Set(ByVal value As Boolean)
            bTitleUseYear = value
        End Set
    End Property
    Private bTitleUseMonth As Boolean
    Property TitleUseMonth() As Boolean
        Get
            Return bTitleUseMonth
        End Get
        Set(ByVal value As Boolean)
            bTitleUseMonth = value
        End Set
    End Property
    Private bTitleUseDay As Boolean
    Property TitleUseDay() As Boolean
        Get
            Return bTitleUseDay
        End Get
        Set(ByVal value As Boolean)
            bTitleUseDay = value
        End Set
    End Property

    Private bTitleUseFullDate As Boolean
    Property TitleUseFullDate() As Boolean
        Get
            Return bTitleUseFullDate
        End Get
        Set(ByVal value As Boolean)
            bTitleUseFullDate = value
        End Set
    End Property

    ''' <summary>
    ''' Joins TitleBase, the date component and the picture number in that order. If building the
    ''' title throws, OriginalTitle is returned, so the file keeps its current title.
    ''' </summary>
    Public Function NewTitle() As String
        Try
            Dim sTit As New Text.StringBuilder(TitleBase)
            If TitleDateComponent.Length > 0 Then
                sTit.Append(TitleDateComponent)
            End If
            If TitlePicNumber.Length > 0 Then
                sTit.Append(TitlePicNumber)
            End If
            Return sTit.ToString
        Catch ex As Exception
            Return OriginalTitle
        End Try
    End Function


    'DESCRIPTION
    'STEP5:

    Private sODescrip As String
    Property OriginalDescription() As String
        Get
            Return sODescrip
        End Get
        Set(ByVal value As String)
            sODescrip = value
        End Set
    End Property

    Private sEDescript As String = ""
    Property EnteredDescription() As String
        Get
            Return sEDescript
        End Get
        Set(ByVal value As String)
            sEDescript = value
        End Set
    End Property

    ''' <summary>
    ''' The new description is always the entered text. OriginalDescription plays no part in it.
    ''' </summary>
    ReadOnly Property NewDescription() As String
        Get
            Return EnteredDescription
        End Get
    End Property

    'AUTHOR
    'STEP6:
    Private bUseCurrentAuthor As Boolean = False
    Property UseCurrentAuthor() As Boolean
        Get
            Return bUseCurrentAuthor
        End Get
        Set(ByVal value As Boolean)
            bUseCurrentAuthor = value
        End Set
    End Property

    Private sOAuthor As String = ""
    Property OriginalAuthor() As String
        Get
            Return sOAuthor
        End Get
        Set(ByVal value As String)
            sOAuthor = value
        End Set
    End Property

    Private sEAuthor As String = ""
    Property EnteredAuthor() As String
        Get
            Return sEAuthor
        End Get
        Set(ByVal value As String)
            sEAuthor = value
        End Set
    End Property

    'BRANDING
    'STEP8:

    Public Const BRAND_NONE As Integer = 0
    Public Const BRAND_AUTHOR As Integer = 1
    Public Const BRAND_TITLE As Integer = 2
    Public Const BRAND_CUSTOMTEXT As Integer = 3
    Public Const BRAND_IMAGE As Integer = 4
    Public Const BRAND_SIZE_DEFAULT As Integer = 0
    Public Const BRAND_SIZE_MAX As Integer = 1001
    Public Const BRAND_SIZE_LARGE As Integer = 1002
    Public Const BRAND_SIZE_MEDIUM As Integer = 1003
    Public Const BRAND_SIZE_SMALL As Integer = 1004
    Public Const BRAND_LOCATION_NONE As Integer = 0
    Public Const BRAND_LOCATION_TOPLEFT As Integer = 2001
    Public Const BRAND_LOCATION_TOPCENTER As Integer = 2002
    Public Const BRAND_LOCATION_TOPRIGHT As Integer = 2003
    Public Const BRAND_LOCATION_MIDLEFT As Integer = 2004
    Public Const BRAND_LOCATION_MIDCENTER As Integer = 2005
    Public Const BRAND_LOCATION_MIDRIGHT As Integer = 2006
    Public Const BRAND_LOCATION_BOTTOMLEFT As Integer = 2007
    Public Const BRAND_LOCATION_BOTTOMCENTER As Integer = 2008
    Public Const BRAND_LOCATION_BOTTOMRIGHT As Integer = 2009
    Private iBType As Integer = BRAND_IMAGE
    ''' <summary>
    ''' Starts as BRAND_IMAGE. BRAND_NONE and any unknown code are both stored as BRAND_NONE, and
    ''' GetOverlayImage then returns no bitmap.
    ''' </summary>
    Property BrandingType() As Integer
        Get
            Return iBType
        End Get
        Set(ByVal value As Integer)
            Select Case value
                Case BRAND_AUTHOR, BRAND_TITLE, BRAND_CUSTOMTEXT, BRAND_IMAGE
                    iBType = value
                Case Else
                    iBType = BRAND_NONE
            End Select
        End Set
    End Property

    Private iBLoc As Integer = BRAND_LOCATION_BOTTOMRIGHT
    ''' <summary>
    ''' Unlike the other branding setters, this one stores any value without checking it against the
    ''' BRAND_LOCATION codes.
    ''' </summary>
    Property BrandingLocation() As Integer
        Get
            Return iBLoc
        End Get
        Set(ByVal value As Integer)
            iBLoc = value
        End Set
    End Property

    Private iOpacity As Integer = 100
    ''' <summary>
    ''' Only values from 1 to 100 are kept. Zero, negative numbers and anything above 100 reset it
    ''' to 100.
    ''' </summary>
    Property BrandingOpacity() As Integer
        Get
            Return iOpacity
        End Get
        Set(ByVal value As Integer)
            Select Case value
                Case 1 To 100
                    iOpacity = value
                Case Else
                    iOpacity = 100
            End Select
        End Set
    End Property
    Private iBrandSize As Integer = BRAND_SIZE_MEDIUM
    ''' <summary>
    ''' BRAND_SIZE_DEFAULT (0) and unknown codes are both stored as BRAND_SIZE_MEDIUM, so the stored
    ''' value is always one of the four named sizes.
    ''' </summary>
    Property BrandSize() As Integer
        Get
            Return iBrandSize
        End Get
        Set(ByVal value As Integer)
            Try
                Select Case value
                    Case BRAND_SIZE_MAX, BRAND_SIZE_LARGE, BRAND_SIZE_MEDIUM, BRAND_SIZE_SMALL
                        iBrandSize = value
                    Case Else
                        iBrandSize = BRAND_SIZE_MEDIUM
                End Select
            Catch ex As Exception

            End Try
        End Set
    End Property
    ''' <summary>
    ''' Returns the font set through SetAuthorTitleFont, or else a new DefaultFont instance on each
    ''' read.
    ''' </summary>
    ReadOnly Property AuthorTitleFont() As System.Drawing.Font
        Get
            If IsNothing(fntATFont) Then
                Return DefaultFont
            End If
            Return fntATFont
        End Get
    End Property
    'fntAT will be callled from code normally. It needs to hold the display conditions, not original
    Private fntATFont As System.Drawing.Font

    ''' <summary>
    ''' Stores a new Font built from the given font's name, size and style. If building it fails,
    ''' for example because no font was passed, the previously set font stays in place.
    ''' </summary>
    Public Sub SetAuthorTitleFont(ByVal tFont As System.Drawing.Font)
        Try
            fntATFont = New Font(tFont.Name, tFont.Size, tFont.Style)
        Catch ex As Exception

        End Try
    End Sub

    Private colorATFont As Color = Color.Black
    Public Property AuthorFontColor() As Color
        Get
            Return colorATFont
        End Get
        Set(ByVal value As Color)
            colorATFont = value
        End Set
    End Property

    Private bATGlow As Boolean = True
    ''' <summary>
    ''' AuthorGlowEffect and AuthorGlowColor apply to author and title branding. UseGlow reads the
    ''' flag, and CreateTextImage draws the halo in the glow colour.
    ''' </summary>
    Public Property AuthorGlowEffect() As Boolean
        Get
            Return bATGlow
        End Get
        Set(ByVal value As Boolean)
            bATGlow = value
        End Set
    End Property

    Private colorATGlow As Color = Color.White
    Public Property AuthorGlowColor() As Color
        Get
            Return colorATGlow
        End Get
        Set(ByVal value As Color)
            colorATGlow = value
        End Set
    End Property

    Private sCustText As String = ""
    Public Property CustomText() As String
        Get
            Return sCustText
        End Get
        Set(ByVal value As String)
            sCustText = value
        End Set
    End Property

    ReadOnly Property CustomTextFont() As System.Drawing.Font
        Get
            If IsNothing(fntCTFont) Then
                Return DefaultFont
            End If
            Return fntCTFont
        End Get
    End Property
    Private fntCTFont As System.Drawing.Font
    Public Sub SetCustomTextFont(ByVal tFont As System.Drawing.Font)
        Try
            fntCTFont = New Font(tFont.Name, tFont.Size, tFont.Style)
        Catch ex As Exception

        End Try
    End Sub

    Private colorCTFont As Color = Color.Black
    Public Property CustomTextFontColor() As Color
        Get
            Return colorCTFont
        End Get
        Set(ByVal value As Color)
            colorCTFont = value
        End Set
    End Property

    Private bCTGlow As Boolean = True
    Public Property CustomTextGlowEffect() As Boolean
        Get
            Return bCTGlow
        End Get
        Set(ByVal value As Boolean)
            bCTGlow = value
        End Set
    End Property

    Private colorCTGlow As Color = Color.White
    Public Property CustomTextGlowColor() As Color
        Get
            Return colorCTGlow
        End Get
        Set(ByVal value As Color)
            colorCTGlow = value
        End Set
    End Property

    'IMAGE OVERLAY
    Private sOPath As String
    ''' <summary>
    ''' The setter keeps a path only if that file exists at the time it is set. The getter checks
    ''' again, so a file removed later reads back as "". Before any value is set, the field is
    ''' Nothing; the exception from Trim is caught and "" is returned.
    ''' </summary>
    Public Property OverlayImagePath() As String
        Get
            Try
                If sOPath.Trim.Length = 0 Then
                    Return ""
                ElseIf Not System.IO.File.Exists(sOPath) Then
                    Return ""
                Else
                    Return sOPath
                End If
            Catch ex As Exception
                Return ""
            End Try
        End Get
        Set(ByVal value As String)
            Try
                If value.Trim.Length > 0 AndAlso System.IO.File.Exists(value) Then
                    sOPath = value
                Else
                    sOPath = ""
                End If
            Catch ex As Exception
                sOPath = ""
            End Try
        End Set
    End Property

    ''' <summary>
    ''' A new 250-point Arial font is created for each read by default, because iFntSize supplies
    ''' the size.
    ''' </summary>
    Private ReadOnly Property DefaultFont() As System.Drawing.Font
        Get
            Return New Font("Arial", iFntSize, FontStyle.Regular)
        End Get
    End Property


    'NEW STUFF GOES BELOW HERE

    Public Function OverlayText() As String

        'returns overlaytext or an empty string
        Try
            Dim sText As String = ""
            ' Chooses the text for the text brandings. Author and title branding use the file's
            ' original values, not the new ones. Image branding and BRAND_NONE give "".
            Select Case BrandingType
                Case BRAND_AUTHOR
                    Return OriginalAuthor
                Case BRAND_TITLE
                    Return OriginalTitle
                Case BRAND_CUSTOMTEXT
                    Return CustomText
                Case Else
                    Return ""
            End Select
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Sends each branding type to the matching builder. The caller owns the bitmap that comes back
    ''' and should dispose it.
    ''' </summary>
    Friend Function GetOverlayImage() As Bitmap

        'returns the created or loaded imagein an exception safe manner

        Try
            Select Case BrandingType
                ' Nothing is returned for BRAND_NONE because this case has no statement and the
                ' function reaches its end.
                Case BRAND_NONE
                Case BRAND_AUTHOR, BRAND_TITLE, BRAND_CUSTOMTEXT
                    Return CreateTextImage()
                Case BRAND_IMAGE
                    Return GetImgOverlay()
            End Select
        Catch ex As Exception
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' Measures the overlay text on a temporary canvas, then draws it centred on a bitmap sized to
    ''' fit. The main text is drawn in its colour, with an optional glow drawn underneath.
    ''' </summary>
    Private Function CreateTextImage() As Bitmap

        Try
            Dim bmpTextImage As Bitmap
            Dim fntText As Font
            Dim brushRealText As SolidBrush
            Dim clrMain As Color
            Dim clrGlow As Color
            ' This large bitmap exists only to provide a Graphics for MeasureString. It is
            ' disposed once the text size is known.
            bmpTextImage = New Bitmap(2000, 300, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Dim gr As Graphics = Graphics.FromImage(bmpTextImage)

            fntText = AuthorTitleFont
            Dim strTextToDisplay As String = OverlayText()
            ' Two spaces stand in for empty text so that the measured size is not zero. A zero
            ' size would give a bitmap with no width.
            If strTextToDisplay.Length = 0 Then strTextToDisplay = "  "

            ' Only the three text types reach this method. The font is copied so that each bitmap
            ' uses its own Font object.
            Select Case BrandingType
                Case BRAND_AUTHOR, BRAND_TITLE
                    fntText = New Font(AuthorTitleFont.Name, AuthorTitleFont.Size, AuthorTitleFont.Style)
                    clrMain = AuthorFontColor
                    clrGlow = AuthorGlowColor

                Case BRAND_CUSTOMTEXT
                    fntText = New Font(CustomTextFont.Name, CustomTextFont.Size, CustomTextFont.Style)
                    clrMain = CustomTextFontColor
                    clrGlow = CustomTextGlowColor

            End Select

            Dim sizeOfText As SizeF = gr.MeasureString(strTextToDisplay, fntText)
            Dim strFormat As New StringFormat
            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Center
            gr.Dispose()
            bmpTextImage.Dispose()
            ' The padding is 1.3 times the text height. For example, text measuring 400 by 50
            ' gives a 465 by 65 bitmap, centred at (232, 32) after CInt rounding.
            bmpTextImage = New Bitmap(CInt(sizeOfText.Width + sizeOfText.Height * 1.3), CInt(sizeOfText.Height * 1.3))
            gr = Graphics.FromImage(bmpTextImage)
            Dim pntCenterOfText As Point = New Point(CInt(bmpTextImage.Width / 2), CInt(bmpTextImage.Height / 2))
            ' FINALLY, DRAW OUTSIDE GLOW/ADJUST THE ALPHA CHANNEL NUMBER AFTER "FROMARGB" 
            ' TO MODIFY THE GLOW STRENGTH 
            If UseGlow Then
                ' The glow colour is drawn at alpha 4 on an 11 by 11 grid of offsets, 5 pixels
                ' apart within ±25, which is 121 passes. The overlapping passes build up opacity
                ' close to the text and fade out towards the edges.
                Dim sb As New SolidBrush(Color.FromArgb(4, clrGlow))
                For x As Integer = -25 To 25 Step 5
                    For y As Integer = -25 To 25 Step 5
                        gr.DrawString(strTextToDisplay, fntText, sb, New Point(pntCenterOfText.X + x, pntCenterOfText.Y + y), strFormat)
                    Next
                Next
            End If

            brushRealText = New SolidBrush(clrMain)
            gr.DrawString(strTextToDisplay, fntText, brushRealText, pntCenterOfText, strFormat)
            gr.Dispose()
            Return bmpTextImage
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Returns a copy of the overlay image file. If no usable path is set, it returns an empty,
    ''' fully transparent 10 by 10 bitmap.
    ''' </summary>
    Private Function GetImgOverlay() As Bitmap

        Try
            Dim bmpOverlay As Bitmap
            Dim s As System.IO.FileStream
            If OverlayImagePath.Trim.Length = 0 Then
                bmpOverlay = New Bitmap(10, 10, Imaging.PixelFormat.Format32bppArgb)
            Else
                s = System.IO.File.Open(OverlayImagePath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                Try
                    Using imgLoaded As Image = Image.FromStream(s, False, False)
                        ' Copying into a new Bitmap separates the result from the stream. That
                        ' allows the stream to be closed in the Finally block without invalidating
                        ' the image, and the file is not left locked.
                        bmpOverlay = New Bitmap(imgLoaded)
                    End Using
                Finally
                    s.Close()
                    s.Dispose()
                End Try
            End If
            Return bmpOverlay
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' This is true only for the text brandings when their own glow flag is set. Image overlays
    ''' never get the 121 glow passes.
    ''' </summary>
    ReadOnly Property UseGlow() As Boolean
        'glow affects image overlay performance so do not use unless necessary
        Get
            Select Case BrandingType
                Case BRAND_AUTHOR, BRAND_TITLE
                    Return AuthorGlowEffect
                Case BRAND_CUSTOMTEXT
                    Return CustomTextGlowEffect
                Case Else
                    Return False
            End Select
        End Get
    End Property


End Class
