' Orders backup sets oldest first. Each set is named "package" and its yyyy-MM-dd HH-mm-ss time,
' so the names sort as the times do.
Public Class clsCompareDirectoryInfo
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return String.CompareOrdinal(CType(x, DirectoryInfo).Name, CType(y, DirectoryInfo).Name)
    End Function

End Class
