' Stand-in for the ExifUtils library (ExifUtils.Exif.IO.ExifReader): only the members Photo Helper uses.
Imports System.Drawing.Imaging
Imports System.Text

Namespace Exif.IO

    ''' <summary>
    ''' Reads a photo's Exif entries from the property items that System.Drawing decodes.
    ''' libgdiplus (Mono) hands the items' bytes over in the file's own byte order.
    ''' </summary>
    Public NotInheritable Class ExifReader

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Reads the file and closes it again; a file that cannot be read gives an empty
        ''' collection. The image is loaded from the path because libgdiplus gives no property
        ''' items for an image loaded from a stream.
        ''' </summary>
        Public Shared Function GetExifData(ByVal sPath As String) As ExifPropertyCollection
            Try
                Dim bBigEndian As Boolean = IsBigEndian(sPath)
                Using img As Image = Image.FromFile(sPath)
                    Return ReadItems(img, bBigEndian)
                End Using
            Catch ex As Exception
                Return New ExifPropertyCollection
            End Try
        End Function

        ''' <summary>
        ''' Reads the image's entries in the byte order that its ResolutionUnit (1 to 3) shows:
        ''' first byte 0 and second not is big-endian. The image stays open.
        ''' </summary>
        Public Shared Function GetExifData(ByVal img As Image) As ExifPropertyCollection
            Dim oUnit As PropertyItem = img.PropertyItems.FirstOrDefault(Function(p) p.Id = &H128)
            Return ReadItems(img, oUnit IsNot Nothing AndAlso oUnit.Value.Length >= 2 AndAlso oUnit.Value(0) = 0 AndAlso oUnit.Value(1) <> 0)
        End Function

        Private Shared Function ReadItems(ByVal img As Image, ByVal bBigEndian As Boolean) As ExifPropertyCollection
            Dim oData As New ExifPropertyCollection
            For Each oItem As PropertyItem In img.PropertyItems
                Dim oProp As New ExifProperty
                oProp.ID = oItem.Id
                oProp.Type = CType(oItem.Type, ExifType)
                oProp.Value = DecodeValue(oItem, bBigEndian)
                oData.Add(oProp)
            Next
            Return oData
        End Function

        ''' <summary>
        ''' True when the file's Exif block is in Motorola ("MM") byte order.
        ''' </summary>
        Private Shared Function IsBigEndian(ByVal sPath As String) As Boolean
            Dim byHead(65535) As Byte
            Dim iRead As Integer
            Using fs As New System.IO.FileStream(sPath, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read)
                iRead = fs.Read(byHead, 0, byHead.Length)
            End Using
            Dim iPos As Integer = Encoding.ASCII.GetString(byHead, 0, iRead).IndexOf("Exif" & vbNullChar & vbNullChar)
            Return iPos >= 0 AndAlso iPos + 7 < iRead AndAlso byHead(iPos + 6) = AscW("M"c) AndAlso byHead(iPos + 7) = AscW("M"c)
        End Function

        ''' <summary>
        ''' Turns the item's bytes into the value described at ExifProperty.Value.
        ''' </summary>
        Private Shared Function DecodeValue(ByVal oItem As PropertyItem, ByVal bBigEndian As Boolean) As Object
            Dim byData() As Byte = oItem.Value
            If byData Is Nothing Then Return Nothing
            Select Case oItem.Type
                Case ExifType.Ascii
                    Dim sText As String = Encoding.UTF8.GetString(byData)
                    Dim iEnd As Integer = sText.IndexOf(ChrW(0))
                    If iEnd >= 0 Then sText = sText.Substring(0, iEnd)
                    Return sText
                Case ExifType.UInt16
                    Dim uValues(byData.Length \ 2 - 1) As UShort
                    For i As Integer = 0 To uValues.Length - 1
                        uValues(i) = BitConverter.ToUInt16(Part(byData, i, 2, bBigEndian), 0)
                    Next
                    Return Scalar(uValues)
                Case ExifType.UInt32, ExifType.URational
                    Dim uValues(byData.Length \ 4 - 1) As UInteger
                    For i As Integer = 0 To uValues.Length - 1
                        uValues(i) = BitConverter.ToUInt32(Part(byData, i, 4, bBigEndian), 0)
                    Next
                    ' Rationals stay numerator, denominator pairs.
                    If oItem.Type = ExifType.URational Then Return uValues
                    Return Scalar(uValues)
                Case ExifType.Int32, ExifType.Rational
                    Dim iValues(byData.Length \ 4 - 1) As Integer
                    For i As Integer = 0 To iValues.Length - 1
                        iValues(i) = BitConverter.ToInt32(Part(byData, i, 4, bBigEndian), 0)
                    Next
                    If oItem.Type = ExifType.Rational Then Return iValues
                    Return Scalar(iValues)
                Case Else
                    ' Byte, Raw (undefined) and any other type: the bytes as they are.
                    If byData.Length = 0 Then Return Nothing
                    Return Scalar(byData)
            End Select
        End Function

        ''' <summary>
        ''' The iIndex-th number of iSize bytes, in little-endian order for BitConverter.
        ''' </summary>
        Private Shared Function Part(ByVal byData() As Byte, ByVal iIndex As Integer, ByVal iSize As Integer, ByVal bBigEndian As Boolean) As Byte()
            Dim byPart(iSize - 1) As Byte
            Array.Copy(byData, iIndex * iSize, byPart, 0, iSize)
            If bBigEndian Then Array.Reverse(byPart)
            Return byPart
        End Function

        Private Shared Function Scalar(ByVal oValues As Array) As Object
            If oValues.Length = 1 Then Return oValues.GetValue(0)
            Return oValues
        End Function

    End Class

End Namespace
