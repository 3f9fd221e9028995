Imports System.Linq

''' <summary>
''' Tests for opening a database in the editor and for loading tables that contain a short line.
''' </summary>
Public Class EditTests

    <Fact>
    Public Sub Edit_ShowsTheDatabaseWithNamesForKeys_AndNeedsASelection()
        Using ed As New Editor()
            ' With no entry selected, Edit only shows MSG_NOSELECT.
            ed.Click(ed.Form.bEdit)
            Assert.Equal({CStr(ed.Field("MSG_NOSELECT"))}, ed.Messages)

            ed.Click(ed.Form.bEdit, "Sample.cdb")
            Dim f = ed.Form
            Assert.EndsWith(" - Sample.cdb", f.Text)
            Assert.True(f.TabControl.Visible)
            ' Key columns show names taken from their lookup tables, such as "France" and "Equipe
            ' Azur" for row 0. Column 26 shows "Oui" or "Non", while column 27 holds a Boolean.
            Assert.Equal({"10", "Durand", "France", "Equipe Azur", "Oui", "True"},
                         {f.dgCyclist(0, 0).ToString(), f.dgCyclist(0, 1), f.dgCyclist(0, 3), f.dgCyclist(0, 4), f.dgCyclist(0, 26), f.dgCyclist(0, 27).ToString()})
            Assert.Equal("Non", f.dgCyclist(1, 26))
            Assert.Equal({"Equipo Sol", "Espagne", "Belgique", "3"}, {f.dgTeam(2, 1), f.dgTeam(2, 4), f.dgTeam(2, 5), f.dgTeam(2, 6)})
            Assert.Equal({"Trés important", "Banque", "Faible", "Energie"}, {f.dgSponsor(0, 5), f.dgSponsor(0, 6), f.dgSponsor(2, 5), f.dgSponsor(2, 6)})
            Assert.Equal("Giro del Lago", f.dgRace(1, 1))
            Assert.Equal({"Médecin", "Nationale", "Entraîneur", "Mythique", "Eclaireur"}, {f.dgStaff(0, 4), f.dgStaff(0, 5), f.dgStaff(1, 4), f.dgStaff(1, 5), f.dgStaff(2, 4)})
            Assert.Equal({"Durand", "Pierre", "France", "Equipe Azur", "180"}, {f.TbLastName.Text, f.TbFirstName.Text, f.CbCountry.Text, f.CbTeam.Text, f.NumericSize.Text})
            ' Opening a database for editing leaves no CSV folder behind.
            Assert.False(Directory.Exists(ed.PathOf("CSV")))
        End Using
    End Sub

    <Fact>
    Public Sub AShortLineInATable_IsReported_AndTheTablesAreStillSaved()
        Using ed As New Editor()
            Dim sample = File.ReadAllText(ed.PathOf("Sample.cdb"))
            For Each line In {"1;Equipe Azur;", "10;Durand;", "1;Banque Azur;", "1;Tour de Provence", "1;Martin;"}
                ' "99" is inserted as its own line after the first row of each table, so each of
                ' the five tables gets one line with a single field.
                Dim at = sample.IndexOf(vbLf, sample.IndexOf(line)) + 1
                sample = sample.Insert(at, "99" & vbLf)
            Next
            File.WriteAllText(ed.PathOf("Short.cdb"), sample)
            ed.Click(ed.Form.bRefresh)
            ed.Click(ed.Form.bEdit, "Short.cdb")
            ' Each load error reads "Pb pour charger la table" followed by the name, so the sixth
            ' space-separated word is the table name.
            Dim tables = ed.Messages.Where(Function(m) m.StartsWith("Pb pour charger la table ")).Select(Function(m) m.Split(" "c)(5))
            Assert.Equal({"Cyclist", "Race", "Sponsor", "Staff", "Team"}, tables.OrderBy(Function(t) t))

            ed.Files.Enqueue(ed.PathOf("saved.cdb"))
            ed.Click(ed.Form.bSave)
            Dim saved = File.ReadAllLines(ed.PathOf("saved.cdb"))
            ' The whole line "Identifiant;Nom" and the other header prefixes show that every
            ' table, including those that reported errors, was written to the saved file.
            Assert.Contains("Identifiant;Nom", saved)
            For Each header In {"Cyclist ID;", "Identifiant;Nom;Abbréviation;", "Identifiant;Nom;Pays;Autre Pays 1;", "Identifiant;Nom;Prénom;"}
                Assert.Contains(saved, Function(l) l.StartsWith(header))
            Next
        End Using
    End Sub

End Class
