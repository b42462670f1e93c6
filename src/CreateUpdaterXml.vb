''' <summary>
''' Lets a user enter a product name, a version and one change per line, and saves them as an XML
''' file; the Save button asks for a path, offering updaterinfo.xml, and passes it to SaveXml.
''' </summary>
Public Class CreateUpdaterXml

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveFileDialog1.FileName = "updaterinfo.xml"
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            SaveXml(SaveFileDialog1.FileName)
        End If
    End Sub

    ' Writes the update information file that MainForm2.ProgramDoupdates reads.
    Friend Sub SaveXml(ByVal path As String)
        Dim XMLDoc As New XmlDocument()
        ' The root element Update holds ProductName, then ProductVersion, then one Line element
        ' for each nonblank line, and each Line wraps a Title.
        Dim UpdateNode = XMLDoc.AppendChild(XMLDoc.CreateElement("Update"))
        UpdateNode.AppendChild(XMLDoc.CreateElement("ProductName")).InnerText = txtProductName.Text.Trim
        UpdateNode.AppendChild(XMLDoc.CreateElement("ProductVersion")).InnerText = txtProductVersion.Text.Trim
        For Each line As String In txtLines.Lines
            ' Blank and whitespace-only lines write no Line, so "a", "", "b" gives two.
            If Not String.IsNullOrEmpty(line.Trim) Then
                UpdateNode.AppendChild(XMLDoc.CreateElement("Line")).AppendChild(XMLDoc.CreateElement("Title")).InnerText = line.Trim
            End If
        Next
        XMLDoc.Save(path)
    End Sub

End Class
