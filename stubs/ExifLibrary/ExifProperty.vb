' Stand-in for exiflibrary.dll 0.14.0.0: the EXIF tags and property types that Bildbanksgeneratorn uses.
' Own code, written from the program's calls and the EXIF 2.2 standard.

''' <summary>
''' The value is the tag number plus the IFD it belongs in: IFD0 as it is, the Exif sub-IFD
''' &amp;H10000 and the GPS sub-IFD &amp;H20000 above it.
''' </summary>
Public Enum ExifTag
    ImageWidth = &H100
    ImageLength = &H101
    Make = &H10F
    Model = &H110
    Orientation = &H112
    DateTime = &H132
    Copyright = &H8298
    XPComment = &H9C9C
    ExposureTime = &H1829A
    ISOSpeedRatings = &H18827
    ExifVersion = &H19000
    DateTimeOriginal = &H19003
    DateTimeDigitized = &H19004
    ApertureValue = &H19202
    MaxApertureValue = &H19205
    MeteringMode = &H19207
    Flash = &H19209
    FocalLength = &H1920A
    UserComment = &H19286
    PixelXDimension = &H1A002
    PixelYDimension = &H1A003
    ExposureMode = &H1A402
    FocalLengthIn35mmFilm = &H1A405
    GPSLatitude = &H20002
    GPSLongitude = &H20004
    GPSAltitude = &H20006
    GPSSatellites = &H20008
    GPSStatus = &H20009
    GPSSpeed = &H2000D
    GPSImgDirection = &H20011
End Enum

''' <summary>
''' One EXIF field as it is stored: the TIFF field type, the count of values and the value bytes,
''' kept in little-endian order whatever the byte order of the file it came from.
''' </summary>
Public Class ExifProperty
    Friend Const TypeAscii As UShort = 2
    Friend Const TypeShort As UShort = 3
    Friend Const TypeLong As UShort = 4

    Private Shared ReadOnly orientationNames() As String = {"RotatedRightAndMirroredVertically", "RotatedRight", "RotatedLeftAndMirroredVertically", "RotatedLeft"}

    Friend Tag As ExifTag
    Friend FieldType As UShort
    Friend Count As UInteger
    Friend Data() As Byte

    Friend Sub New(ByVal tag As ExifTag, ByVal fieldType As UShort, ByVal count As UInteger, ByVal data() As Byte)
        Me.Tag = tag
        Me.FieldType = fieldType
        Me.Count = count
        Me.Data = data
    End Sub

    ''' <summary>
    ''' Text for ASCII fields; the first value for SHORT fields, where orientations 5 to 8 (the ones
    ''' that need a quarter turn) are named.
    ''' </summary>
    Public Overrides Function ToString() As String
        If FieldType = TypeAscii Then
            Return Encoding.UTF8.GetString(Data).TrimEnd(ChrW(0))
        End If
        If FieldType = TypeShort Then
            Dim value As Integer = BitConverter.ToUInt16(Data, 0)
            If Tag = ExifTag.Orientation And value >= 5 And value <= 8 Then
                Return orientationNames(value - 5)
            End If
            Return value.ToString
        End If
        Return MyBase.ToString
    End Function
End Class

Public Class ExifAscii
    Inherits ExifProperty

    Public Sub New(ByVal tag As ExifTag, ByVal value As String)
        MyBase.New(tag, TypeAscii, 0, Encoding.UTF8.GetBytes(value & ChrW(0)))
        ' The Windows comment tag holds UTF-16 text in BYTE fields.
        If tag = ExifTag.XPComment Then
            FieldType = 1
            Data = Encoding.Unicode.GetBytes(value & ChrW(0))
        End If
        Count = Data.Length
    End Sub
End Class

Public Class ExifUShort
    Inherits ExifProperty

    Public Sub New(ByVal tag As ExifTag, ByVal value As UShort)
        MyBase.New(tag, TypeShort, 1, BitConverter.GetBytes(value))
    End Sub
End Class

Public Class ExifDateTime
    Inherits ExifAscii

    Public Sub New(ByVal tag As ExifTag, ByVal value As DateTime)
        MyBase.New(tag, value.ToString("yyyy:MM:dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture))
    End Sub
End Class
