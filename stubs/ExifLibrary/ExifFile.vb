' Stand-in for exiflibrary.dll 0.14.0.0: reads and writes the APP1 Exif segment of a JPEG file.
' Own code, written from Bildbanksgeneratorn's calls and the EXIF 2.2 standard.

Public Class ExifPropertyCollection
    Private ReadOnly fields As New Dictionary(Of ExifTag, ExifProperty)

    ''' <summary>
    ''' Adding a tag that is there already replaces it.
    ''' </summary>
    Public Sub Add(ByVal prop As ExifProperty)
        fields(prop.Tag) = prop
    End Sub

    ''' <summary>
    ''' Throws KeyNotFoundException when the file lacks the tag.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal tag As ExifTag) As ExifProperty
        Get
            Return fields(tag)
        End Get
    End Property

    Friend ReadOnly Property Values As ICollection(Of ExifProperty)
        Get
            Return fields.Values
        End Get
    End Property
End Class

Public Class ExifFile
    Private Const ExifPointer As Integer = &H8769
    Private Const GpsPointer As Integer = &H8825
    Private Const InteropPointer As Integer = &HA005
    Private Const ExifHeader As String = "Exif" & vbNullChar & vbNullChar

    ' Bytes of each TIFF field type 1 to 12, and the unit that a big-endian file stores reversed.
    Private Shared ReadOnly typeSizes() As Integer = {0, 1, 1, 2, 4, 8, 1, 1, 2, 4, 8, 4, 8}
    Private Shared ReadOnly typeUnits() As Integer = {0, 1, 1, 2, 4, 4, 1, 1, 2, 4, 4, 4, 8}

    Public ReadOnly Properties As New ExifPropertyCollection
    ' The file after its SOI marker, without the Exif segment.
    Private rest() As Byte

    ''' <summary>
    ''' Reads the Exif segment of a JPEG (IFD0, the Exif and the GPS sub-IFD). A JPEG without one
    ''' gives no properties; a file that is not a JPEG throws.
    ''' </summary>
    Public Shared Function Read(ByVal path As String) As ExifFile
        Dim bytes() As Byte = File.ReadAllBytes(path)
        If bytes.Length < 4 OrElse bytes(0) <> &HFF OrElse bytes(1) <> &HD8 Then
            Throw New NotSupportedException("Not a JPEG file: " & path)
        End If

        Dim result As New ExifFile
        Dim others As New MemoryStream
        Dim pos As Integer = 2
        ' The segments before the start of scan (FFDA); the compressed data follows it unchanged.
        While pos + 4 <= bytes.Length AndAlso bytes(pos) = &HFF AndAlso bytes(pos + 1) <> &HDA
            Dim length As Integer = bytes(pos + 2) * 256 + bytes(pos + 3)
            If bytes(pos + 1) = &HE1 AndAlso length >= 16 AndAlso Encoding.ASCII.GetString(bytes, pos + 4, 6) = ExifHeader Then
                Dim tiff(length - 9) As Byte
                Array.Copy(bytes, pos + 10, tiff, 0, tiff.Length)
                Dim little As Boolean = tiff(0) = &H49
                result.ReadIfd(tiff, ReadNumber(tiff, 4, 4, little), 0, little)
            Else
                others.Write(bytes, pos, length + 2)
            End If
            pos += length + 2
        End While
        others.Write(bytes, pos, bytes.Length - pos)
        result.rest = others.ToArray
        Return result
    End Function

    Private Shared Function ReadNumber(ByVal tiff() As Byte, ByVal pos As Integer, ByVal size As Integer, ByVal little As Boolean) As UInteger
        Dim value As UInteger = 0
        For i As Integer = 0 To size - 1
            value = value * 256UI + tiff(If(little, pos + size - 1 - i, pos + i))
        Next
        Return value
    End Function

    ''' <summary>
    ''' ifd is the part of the tag value that names the IFD: 0, &amp;H10000 (Exif) or &amp;H20000 (GPS).
    ''' </summary>
    Private Sub ReadIfd(ByVal tiff() As Byte, ByVal offset As Integer, ByVal ifd As Integer, ByVal little As Boolean)
        Dim entries As Integer = ReadNumber(tiff, offset, 2, little)
        For i As Integer = 0 To entries - 1
            Dim entry As Integer = offset + 2 + 12 * i
            Dim tagNumber As Integer = ReadNumber(tiff, entry, 2, little)
            Dim fieldType As Integer = ReadNumber(tiff, entry + 2, 2, little)
            Dim count As UInteger = ReadNumber(tiff, entry + 4, 4, little)
            If fieldType < 1 Or fieldType > 12 Then Continue For
            Dim length As Integer = count * typeSizes(fieldType)
            ' Values of up to four bytes stand in the entry itself, longer ones at an offset.
            Dim valuePos As Integer = If(length <= 4, entry + 8, ReadNumber(tiff, entry + 8, 4, little))

            If ifd = 0 And tagNumber = ExifPointer Then
                ReadIfd(tiff, ReadNumber(tiff, valuePos, 4, little), &H10000, little)
            ElseIf ifd = 0 And tagNumber = GpsPointer Then
                ReadIfd(tiff, ReadNumber(tiff, valuePos, 4, little), &H20000, little)
            ElseIf tagNumber <> InteropPointer Then
                Dim data(length - 1) As Byte
                Array.Copy(tiff, valuePos, data, 0, length)
                If Not little Then
                    For unit As Integer = 0 To length - 1 Step typeUnits(fieldType)
                        Array.Reverse(data, unit, typeUnits(fieldType))
                    Next
                End If
                Properties.Add(New ExifProperty(ifd + tagNumber, fieldType, count, data))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the JPEG with one Exif segment, in little-endian order, right after its SOI marker.
    ''' </summary>
    Public Sub Save(ByVal path As String)
        Dim ifds() As List(Of ExifProperty) = {New List(Of ExifProperty), New List(Of ExifProperty), New List(Of ExifProperty)}
        For Each field As ExifProperty In Properties.Values
            ifds(field.Tag \ &H10000).Add(field)
        Next
        ' IFD0 points at each sub-IFD that has fields; its size does not depend on the pointer values.
        Dim pointers() As ExifProperty = {Nothing, New ExifProperty(ExifPointer, ExifProperty.TypeLong, 1, New Byte(3) {}),
                                                   New ExifProperty(GpsPointer, ExifProperty.TypeLong, 1, New Byte(3) {})}
        For i As Integer = 1 To 2
            If ifds(i).Count > 0 Then ifds(0).Add(pointers(i))
        Next
        For Each fields As List(Of ExifProperty) In ifds
            fields.Sort(Function(a, b) (a.Tag And &HFFFF).CompareTo(b.Tag And &HFFFF))
        Next

        Dim subIfds As New MemoryStream
        Dim pos As Integer = 8 + BuildIfd(ifds(0), 8).Length
        For i As Integer = 1 To 2
            If ifds(i).Count > 0 Then
                pointers(i).Data = BitConverter.GetBytes(CUInt(pos))
                Dim block() As Byte = BuildIfd(ifds(i), pos)
                subIfds.Write(block, 0, block.Length)
                pos += block.Length
            End If
        Next

        Dim segment As New MemoryStream
        Dim ifd0() As Byte = BuildIfd(ifds(0), 8)
        Dim length As Integer = 2 + 6 + 8 + ifd0.Length + subIfds.Length
        segment.Write(New Byte() {&HFF, &HD8, &HFF, &HE1, length \ 256, length Mod 256}, 0, 6)
        segment.Write(Encoding.ASCII.GetBytes(ExifHeader & "II*" & vbNullChar), 0, 10)
        segment.Write(BitConverter.GetBytes(8UI), 0, 4)
        segment.Write(ifd0, 0, ifd0.Length)
        subIfds.WriteTo(segment)
        segment.Write(rest, 0, rest.Length)
        File.WriteAllBytes(path, segment.ToArray)
    End Sub

    ''' <summary>
    ''' One IFD that starts at offset start in the TIFF data: the entry table, then the longer values.
    ''' </summary>
    Private Shared Function BuildIfd(ByVal fields As List(Of ExifProperty), ByVal start As Integer) As Byte()
        Dim table As New MemoryStream
        Dim values As New MemoryStream
        Dim writer As New BinaryWriter(table)
        Dim valuesStart As Integer = start + 2 + 12 * fields.Count + 4

        writer.Write(CUShort(fields.Count))
        For Each field As ExifProperty In fields
            writer.Write(CUShort(field.Tag And &HFFFF))
            writer.Write(field.FieldType)
            writer.Write(field.Count)
            If field.Data.Length <= 4 Then
                writer.Write(field.Data)
                writer.Write(New Byte(3 - field.Data.Length) {})
            Else
                writer.Write(CUInt(valuesStart + values.Length))
                values.Write(field.Data, 0, field.Data.Length)
                ' Each value starts on a word boundary.
                If values.Length Mod 2 = 1 Then values.WriteByte(0)
            End If
        Next
        writer.Write(0UI)
        writer.Flush()
        values.WriteTo(table)
        Return table.ToArray
    End Function
End Class
