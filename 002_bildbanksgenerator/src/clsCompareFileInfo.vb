''' <summary>
''' Orders the pictures of a folder by date, oldest first (Sortera i mapp > Datum).
''' </summary>
Public Class clsCompareFileInfo
    Implements IComparer(Of IO.FileInfo)

    Public Function Compare(ByVal x As IO.FileInfo, ByVal y As IO.FileInfo) As Integer Implements IComparer(Of IO.FileInfo).Compare
        Return x.LastWriteTime.CompareTo(y.LastWriteTime)
    End Function
End Class
