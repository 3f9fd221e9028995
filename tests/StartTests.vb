Imports System.Linq

Public Class StartTests

    <Fact>
    Public Sub Start_WritesLanguageAndConfigFiles_ShowsTheirTexts_AndListsTheFolderDatabases()
        ' Using disposes ed when the block ends, even if an assertion fails.
        Using ed As New Editor("Tour.cdb", "Giro.cdb", "Local.cdb", "Tutorial.cdb", "DatabaseTemp.cdb", "OriginalLocal.cdb", "notes.txt")
            ' The indexes into texts are zero-based, so texts(1) is the file's second line.
            Dim texts = File.ReadAllLines(ed.PathOf("Français.txt"))
            Assert.True(ed.Form.Visible)
            Assert.Equal(texts(1) & " - V. 0.9.0.1", ed.Form.Text)
            Assert.Equal(texts(2), ed.Form.Cyclist.Text)
            Assert.Equal(texts(14), ed.Form.bEdit.Text)
            Assert.Equal(texts(23), ed.Form.bSuppr.Text)
            ' Items are sorted before comparing, so their order in the list box does not matter;
            ' of the names passed in, only Giro and Tour are expected, together with Sample.cdb.
            Assert.Equal({"Giro.cdb", "Sample.cdb", "Tour.cdb"}, ed.Form.lbDBList.Items.Cast(Of String)().OrderBy(Function(s) s).ToArray())
            Assert.Contains("Français", ed.Form.cbLanguage.Items.Cast(Of String)())
            ' The first line of config.cde must name the language whose texts were read.
            Assert.Equal("Français", File.ReadAllLines(ed.PathOf("config.cde"))(0))
            Assert.Equal(New Size(925, 675), ed.Form.Size)
            Assert.Equal(New Point(175, 125), ed.Form.DesktopLocation)
        End Using
    End Sub

End Class
