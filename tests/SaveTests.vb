Imports System.Linq

''' <summary>
''' Tests Save, Edit Files and Save Files, the refusal of a protected name, and the errors reported
''' while saving a table.
''' </summary>
Public Class SaveTests

    <Fact>
    Public Sub Save_WritesTheEditsIntoTheChosenDatabase_ListsIt_AndOpensIt()
        Using ed As New Editor()
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            ed.Form.TbLastName.Text = "Dupont"
            ' Save asks for the path through the file dialog. The new file is then listed, named
            ' in the title and reloaded, with team names shown in place of keys.
            ed.Files.Enqueue(ed.PathOf("edited.cdb"))
            ed.Click(ed.Form.bSave)
            Assert.True(File.Exists(ed.PathOf("edited.cdb")))
            Assert.Contains("edited.cdb", ed.Form.lbDBList.Items.Cast(Of String)())
            Assert.EndsWith(" - edited.cdb", ed.Form.Text)
            Assert.Equal("Dupont", ed.Form.dgCyclist(0, 1))
            Assert.Equal("Equipe Azur", ed.Form.dgCyclist(0, 4))
            Assert.False(Directory.Exists(ed.PathOf("CSV")))
            ' Edit Files on the saved database writes CSV files whose header row has as many
            ' fields as the data rows, with English headers such as "Lastname".
            ed.Click(ed.Form.bEditOpenOffice, "edited.cdb")
            Dim lines = File.ReadAllLines(ed.PathOf(Path.Combine("CSV", "Cyclist.csv")))
            Assert.Equal(lines(1).Split(";"c).Length, lines(0).Split(";"c).Length)
            Assert.Equal("Lastname", lines(0).Split(";"c)(1))
        End Using
    End Sub

    <Fact>
    Public Sub EditFiles_LeavesTheCsvFilesToTheBrowser_AndSaveFilesCarriesTheirEditsIntoANewDatabase()
        Using ed As New Editor()
            ed.Click(ed.Form.bEditOpenOffice, "Sample.cdb")
            ' Edit Files shows two message boxes in this order and then enables Save Files.
            Assert.Equal({CStr(ed.Field("MSG_OPENOFFICE1")), CStr(ed.Field("MSG_OPENOFFICE2"))}, ed.Messages)
            Dim csv = ed.PathOf(Path.Combine("CSV", "Cyclist.csv"))
            Assert.True(ed.Form.bSaveOpenOffice.Enabled)
            ' The CSV file is edited on disk, as an outside program would do it. Save Files then
            ' carries the change into files.cdb and removes the CSV folder.
            File.WriteAllText(csv, File.ReadAllText(csv).Replace(";Durand;", ";Dumont;"))

            ed.Files.Enqueue(ed.PathOf("files.cdb"))
            ed.Click(ed.Form.bSaveOpenOffice)
            Assert.False(Directory.Exists(ed.PathOf("CSV")))
            ed.Click(ed.Form.bEdit, "files.cdb")
            Assert.Equal("Dumont", ed.Form.dgCyclist(0, 1))
        End Using
    End Sub

    <Fact>
    Public Sub SaveExcel_AndSaveFiles_RefuseAProtectedName_AsSaveDoes()
        Using ed As New Editor()
            ed.Files.Enqueue(ed.PathOf("Sample.cdb.xls"))
            ed.Click(ed.Form.bEditExcel, "Sample.cdb")
            ed.Files.Enqueue(ed.PathOf("Sample.cdb.xls"))
            ' Local.cdb is refused with MSG_INVALIDDB by both Save Excel and Save Files, so no
            ' such file is written. The two refusals surround the two Edit Files messages.
            ed.Files.Enqueue(ed.PathOf("Local.cdb"))
            ed.Click(ed.Form.bSaveExcel)
            Assert.False(File.Exists(ed.PathOf("Local.cdb")))
            ed.Click(ed.Form.bEditOpenOffice, "Sample.cdb")
            ed.Files.Enqueue(ed.PathOf("Local.cdb"))
            ed.Click(ed.Form.bSaveOpenOffice)
            Assert.False(File.Exists(ed.PathOf("Local.cdb")))
            Dim refusal = CStr(ed.Field("MSG_INVALIDDB"))
            Assert.Equal({refusal, CStr(ed.Field("MSG_OPENOFFICE1")), CStr(ed.Field("MSG_OPENOFFICE2")), refusal}, ed.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub SavingATable_WhoseFolderIsMissing_IsReported()
        Using ed As New Editor()
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            ' Each grid object is read by reflection, and SaveTable is called late-bound with the
            ' editor's folder. Every table must report an error starting "Pb pour sauver la
            ' table", whose sixth word is the table name.
            For Each grid In {"CyclistDataGrid", "TeamDataGrid", "SponsorDataGrid", "RaceDataGrid", "StaffDataGrid"}
                ed.Field(grid).SaveTable(ed.Dir)
            Next
            Dim tables = ed.Messages.Where(Function(m) m.StartsWith("Pb pour sauver la table ")).Select(Function(m) m.Split(" "c)(5))
            Assert.Equal({"Cyclist", "Race", "Sponsor", "Staff", "Team"}, tables.OrderBy(Function(t) t))
        End Using
    End Sub

End Class
