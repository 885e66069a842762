' Stand-in for the ExifUtils library (ExifUtils.Exif.ExifPropertyCollection): only the members Photo Helper uses.
Imports System.Collections.Generic

Namespace Exif

    ''' <summary>
    ''' A photo's Exif entries, one a tag, kept in ascending tag order.
    ''' </summary>
    Public Class ExifPropertyCollection

        Private ReadOnly lstProps As New SortedList(Of Integer, ExifProperty)

        Public Sub New()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return lstProps.Count
            End Get
        End Property

        Public Function Contains(ByVal eTag As ExifTag) As Boolean
            Return lstProps.ContainsKey(eTag)
        End Function

        ''' <summary>
        ''' The entry for the tag, or an empty one (no value) when the photo lacks it.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal eTag As ExifTag) As ExifProperty
            Get
                Dim oProp As ExifProperty = Nothing
                If lstProps.TryGetValue(eTag, oProp) Then Return oProp
                oProp = New ExifProperty
                oProp.ID = eTag
                Return oProp
            End Get
        End Property

        ''' <summary>
        ''' The entry at the index, counted in ascending tag order.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal iIndex As Integer) As ExifProperty
            Get
                Return lstProps.Values(iIndex)
            End Get
        End Property

        ''' <summary>
        ''' Adds the entry, replacing one with the same tag.
        ''' </summary>
        Friend Sub Add(ByVal oProp As ExifProperty)
            lstProps(oProp.ID) = oProp
        End Sub

    End Class

End Namespace
