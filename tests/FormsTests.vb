<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FormsTests

    <Fact>
    Public Sub CreateUpdaterXmlWritesWhatTheUpdateReads()
        Dim path = IO.Path.GetTempFileName()
        Dim form As New CreateUpdaterXml()
        form.txtProductName.Text = "Micropay"
        form.txtProductVersion.Text = "3.0.0.2"
        ' SaveXml skips the empty middle line, so exactly two Line elements are expected.
        form.txtLines.Text = "First fix" & vbCrLf & vbCrLf & "Second fix"
        form.SaveXml(path)

        Dim XMLDoc As New XmlDocument()
        XMLDoc.Load(path)
        Assert.Equal("Micropay", XMLDoc.GetElementsByTagName("ProductName").Item(0).InnerText)
        Assert.Equal("3.0.0.2", XMLDoc.GetElementsByTagName("ProductVersion").Item(0).InnerText)
        Dim NodeList = XMLDoc.GetElementsByTagName("Line")
        Assert.Equal(2, NodeList.Count)
        ' The first child of each Line is its Title element.
        Assert.Equal("First fix", NodeList(0).ChildNodes.Item(0).InnerText.Trim)
        Assert.Equal("Second fix", NodeList(1).ChildNodes.Item(0).InnerText.Trim)
    End Sub

    <Fact>
    Public Sub BackupSetsSortOldestFirst()
        ' The ordinal order of these names matches their time order, including the one-second step
        ' from 09-59-59 to 10-00-00 on the same day.
        Dim dirs = {New DirectoryInfo("package2026-12-16 10-00-00"), New DirectoryInfo("package2025-01-02 09-00-00"), New DirectoryInfo("package2026-12-16 09-59-59")}
        Array.Sort(dirs, New clsCompareDirectoryInfo())
        ' Oldest first is expected: the 2025 set, then the two 2026 sets in time order.
        Assert.Equal({"package2025-01-02 09-00-00", "package2026-12-16 09-59-59", "package2026-12-16 10-00-00"}, dirs.Select(Function(d) d.Name))
    End Sub

End Class
