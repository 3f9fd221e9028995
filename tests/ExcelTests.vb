Imports System.Linq

''' <summary>
''' Tests the workbook round trip: Edit Excel writes the database to the chosen .xls path, and Save
''' Excel reads it back into a new database.
''' </summary>
Public Class ExcelTests

    <Fact>
    Public Sub EditExcel_MakesAWorkbookWithOneSheetATable_AndSaveExcelWritesItsEditsIntoANewDatabase()
        Using ed As New Editor()
            Assert.True(ed.Form.bEditExcel.Enabled)
            ed.Files.Enqueue(ed.PathOf("Sample.cdb.xls"))
            ed.Click(ed.Form.bEditExcel, "Sample.cdb")
            Dim book = File.ReadAllLines(ed.PathOf("Sample.cdb.xls"))
            ' Each table is a section headed by its name in brackets, and the country table is
            ' marked read only. The data rows are plain semicolon-separated values.
            Assert.Equal({"[Cyclist]", "[Team]", "[Sponsor]", "[Race]", "[Staff]", "[Country (Read Only)]"}, book.Where(Function(l) l.StartsWith("[")).ToArray())
            Assert.Contains("10;Durand;Pierre;1;1;0;12;5;1980;32;180;78;70;72;65;75;68;70;74;72;71;66;69;5;3;60;1;1;0;0;0;0;1;4;1;1;4", book)
            Assert.True(ed.Form.bSaveExcel.Enabled)
            Assert.False(Directory.Exists(ed.PathOf("CSV")))

            ' Durand is changed to Duval in the file on disk. Save Excel asks first for the
            ' workbook and then for the new database, which matches the two queued paths.
            File.WriteAllLines(ed.PathOf("Sample.cdb.xls"), book.Select(Function(l) l.Replace(";Durand;", ";Duval;")))
            ed.Files.Enqueue(ed.PathOf("Sample.cdb.xls"))
            ed.Files.Enqueue(ed.PathOf("fromexcel.cdb"))
            ed.Click(ed.Form.bSaveExcel)
            ed.Click(ed.Form.bEdit, "fromexcel.cdb")
            Assert.Equal("Duval", ed.Form.dgCyclist(0, 1))
            ' The sponsor budget still shows its label after the round trip, so the keys survived
            ' the workbook.
            Assert.Equal("Trés important", ed.Form.dgSponsor(0, 5))

            ' Closing the form deletes the workbook it wrote.
            ed.Form.Close()
            Assert.False(File.Exists(ed.PathOf("Sample.cdb.xls")))
        End Using
    End Sub

End Class
