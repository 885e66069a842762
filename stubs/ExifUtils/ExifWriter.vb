' Stand-in for the ExifUtils library (ExifUtils.Exif.IO.ExifWriter): only the members Photo Helper uses.
' System.Drawing under Mono saves no Exif, so the entry is set in the JPEG file itself: TagLibSharp
' reads and renders the Exif directories, and the file's Exif (APP1) segment is replaced by them.
Imports TagLib.IFD
Imports TagLib.IFD.Entries

Namespace Exif.IO

    ''' <summary>
    ''' Writes one Exif entry into a copy of a JPEG; all but the Exif segment is copied as it is.
    ''' </summary>
    Public NotInheritable Class ExifWriter

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Writes sIn to sOut with oProp added, or put in place of the entry with its tag. sIn is
        ''' closed again when this returns; on failure the error is thrown and no sOut is written.
        ''' </summary>
        Public Shared Sub AddExifData(ByVal sIn As String, ByVal sOut As String, ByVal oProp As ExifProperty)
            Dim byJpeg() As Byte = System.IO.File.ReadAllBytes(sIn)
            Dim byExif() As Byte
            Using oFile As TagLib.File = TagLib.File.Create(sIn)
                Dim oTag As IFDTag = CType(oFile.GetTag(TagLib.TagTypes.TiffIFD, True), IFDTag)
                Dim oIFD As IFDStructure = FindDirectory(oTag, oProp.ID)
                oIFD.SetEntry(0, MakeEntry(oProp))
                ' A directory's entries go in ascending tag order; a new one was put last.
                Dim oEntries As New System.Collections.Generic.SortedList(Of UShort, IFDEntry)(oIFD.Directories(0))
                oIFD.Directories(0).Clear()
                For Each oPair As System.Collections.Generic.KeyValuePair(Of UShort, IFDEntry) In oEntries
                    oIFD.Directories(0).Add(oPair.Key, oPair.Value)
                Next
                ' Rendered little-endian: TagLibSharp's own Save writes big-endian, which other
                ' readers of the items that libgdiplus gives (in the file's byte order) would misread.
                byExif = New IFDRenderer(False, oTag.Structure, 8).Render().Data
            End Using
            System.IO.File.WriteAllBytes(sOut, WithExifSegment(byJpeg, byExif))
        End Sub

        ''' <summary>
        ''' The JPEG with its Exif APP1 segment replaced by one holding byExif, or with that segment
        ''' put after the start (and a JFIF APP0) when it had none. The rest is copied as it is.
        ''' </summary>
        Private Shared Function WithExifSegment(ByVal byJpeg() As Byte, ByVal byExif() As Byte) As Byte()
            If byJpeg.Length < 4 OrElse byJpeg(0) <> &HFF OrElse byJpeg(1) <> &HD8 Then
                Throw New ArgumentException("Not a JPEG file")
            End If
            Dim iSegLen As Integer = 2 + 6 + 8 + byExif.Length
            If iSegLen > &HFFFF Then Throw New ArgumentException("Exif block too large")
            Dim oSeg As New System.IO.MemoryStream
            oSeg.Write(New Byte() {&HFF, &HE1, CByte(iSegLen >> 8), CByte(iSegLen And &HFF)}, 0, 4)
            ' "Exif" header, then the TIFF header: "II", 42, first directory at offset 8.
            oSeg.Write(New Byte() {&H45, &H78, &H69, &H66, 0, 0, &H49, &H49, &H2A, 0, 8, 0, 0, 0}, 0, 14)
            oSeg.Write(byExif, 0, byExif.Length)

            Dim iPos As Integer = 2
            Dim iInsert As Integer = 2
            Dim iStart As Integer = -1
            Dim iEnd As Integer = -1
            ' The segments before the picture data (SOS) each give their length.
            Do While iPos + 4 <= byJpeg.Length AndAlso byJpeg(iPos) = &HFF
                Dim bMarker As Byte = byJpeg(iPos + 1)
                If bMarker = &HDA OrElse bMarker = &HD9 Then Exit Do
                Dim iLen As Integer = byJpeg(iPos + 2) * 256 + byJpeg(iPos + 3)
                If bMarker = &HE1 AndAlso iStart < 0 AndAlso iPos + 10 <= byJpeg.Length AndAlso
                    Text.Encoding.ASCII.GetString(byJpeg, iPos + 4, 6) = "Exif" & vbNullChar & vbNullChar Then
                    iStart = iPos
                    iEnd = iPos + 2 + iLen
                End If
                If bMarker = &HE0 AndAlso iInsert = iPos Then iInsert = iPos + 2 + iLen
                iPos += 2 + iLen
            Loop
            If iStart < 0 Then
                iStart = iInsert
                iEnd = iInsert
            End If

            Dim oOut As New System.IO.MemoryStream
            oOut.Write(byJpeg, 0, iStart)
            oSeg.WriteTo(oOut)
            oOut.Write(byJpeg, iEnd, byJpeg.Length - iEnd)
            Return oOut.ToArray
        End Function

        ''' <summary>
        ''' The directory that holds the tag: IFD0, the Exif or the GPS directory where it is
        ''' already; else the Exif directory (made when missing) for Exif tags and IFD0 for the rest.
        ''' </summary>
        Private Shared Function FindDirectory(ByVal oTag As IFDTag, ByVal iID As Integer) As IFDStructure
            Dim uID As UShort = CUShort(iID)
            If oTag.Structure.ContainsTag(0, uID) Then Return oTag.Structure
            For Each uSub As UShort In New UShort() {&H8769US, &H8825US}
                Dim oSub As SubIFDEntry = TryCast(oTag.Structure.GetEntry(0, uSub), SubIFDEntry)
                If oSub IsNot Nothing AndAlso oSub.Structure.ContainsTag(0, uID) Then Return oSub.Structure
            Next
            Select Case iID
                Case &H829A, &H829D, &H8822, &H8824, &H8827 To &H8835, &H9000 To &H9292, &HA000 To &HA500
                    Return oTag.ExifIFD
            End Select
            Return oTag.Structure
        End Function

        ''' <summary>
        ''' The entry of oProp's type; a single value makes a scalar entry, several an array entry.
        ''' </summary>
        Private Shared Function MakeEntry(ByVal oProp As ExifProperty) As IFDEntry
            Dim uID As UShort = CUShort(oProp.ID)
            Select Case oProp.Type
                Case ExifType.Ascii
                    Return New StringIFDEntry(uID, If(oProp.Value Is Nothing, "", CStr(oProp.Value)))
                Case ExifType.Byte
                    Dim byValues() As Byte = ToArray(Of Byte)(oProp.Value)
                    If byValues.Length = 1 Then Return New ByteIFDEntry(uID, byValues(0))
                    Return New ByteVectorIFDEntry(uID, New TagLib.ByteVector(byValues))
                Case ExifType.UInt16
                    Dim uValues() As UShort = ToArray(Of UShort)(oProp.Value)
                    If uValues.Length = 1 Then Return New ShortIFDEntry(uID, uValues(0))
                    Return New ShortArrayIFDEntry(uID, uValues)
                Case ExifType.UInt32
                    Dim uValues() As UInteger = ToArray(Of UInteger)(oProp.Value)
                    If uValues.Length = 1 Then Return New LongIFDEntry(uID, uValues(0))
                    Return New LongArrayIFDEntry(uID, uValues)
                Case ExifType.Int32
                    Dim iValues() As Integer = ToArray(Of Integer)(oProp.Value)
                    If iValues.Length = 1 Then Return New SLongIFDEntry(uID, iValues(0))
                    Return New SLongArrayIFDEntry(uID, iValues)
                Case ExifType.URational
                    Dim uParts() As UInteger = ToArray(Of UInteger)(oProp.Value)
                    Dim oValues(uParts.Length \ 2 - 1) As TagLib.IFD.Entries.Rational
                    For i As Integer = 0 To oValues.Length - 1
                        oValues(i) = New TagLib.IFD.Entries.Rational(uParts(2 * i), uParts(2 * i + 1))
                    Next
                    If oValues.Length = 1 Then Return New RationalIFDEntry(uID, oValues(0))
                    Return New RationalArrayIFDEntry(uID, oValues)
                Case ExifType.Rational
                    Dim iParts() As Integer = ToArray(Of Integer)(oProp.Value)
                    Dim oValues(iParts.Length \ 2 - 1) As SRational
                    For i As Integer = 0 To oValues.Length - 1
                        oValues(i) = New SRational(iParts(2 * i), iParts(2 * i + 1))
                    Next
                    If oValues.Length = 1 Then Return New SRationalIFDEntry(uID, oValues(0))
                    Return New SRationalArrayIFDEntry(uID, oValues)
                Case Else
                    ' Raw (undefined) and any other type: the bytes as they are.
                    Return New UndefinedIFDEntry(uID, New TagLib.ByteVector(ToArray(Of Byte)(oProp.Value)))
            End Select
        End Function

        ''' <summary>
        ''' The value, a scalar or an array, as an array of T.
        ''' </summary>
        Private Shared Function ToArray(Of T)(ByVal oValue As Object) As T()
            If oValue Is Nothing Then Return New T() {}
            If TypeOf oValue Is Array Then
                Dim oItems As Array = CType(oValue, Array)
                Dim tValues(oItems.Length - 1) As T
                For i As Integer = 0 To oItems.Length - 1
                    tValues(i) = CType(Convert.ChangeType(oItems.GetValue(i), GetType(T)), T)
                Next
                Return tValues
            End If
            Return New T() {CType(Convert.ChangeType(oValue, GetType(T)), T)}
        End Function

    End Class

End Namespace
