Imports System.Linq

''' <summary>
''' Tests that edits made through the detail panels, through the grids' combo columns and through
''' row deletion reach the bound tables and the saved file.
''' </summary>
Public Class EditDataTests

    <Fact>
    Public Sub PanelFields_ChangeTheCurrentRow_AndTheSpecialityIsOpenOnlyToAMythicalCoach()
        Using ed As New Editor()
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            Dim f = ed.Form
            ' Panel controls write into the grid's current row, here row 0. For example, the
            ' country combo's choice lands in column 3 and NumericPlaine's text in column 11.
            f.TbLastName.Text = "Dupont"
            f.CbCountry.SelectedItem = "Italie"
            f.NumericPlaine.Text = "81"
            Assert.Equal({"Dupont", "Italie", "81"}, {f.dgCyclist(0, 1), f.dgCyclist(0, 3), f.dgCyclist(0, 11)})

            f.tbTeamName.Text = "Equipe Mistral"
            f.CbDivision.SelectedItem = "2"
            Assert.Equal({"Equipe Mistral", "2"}, {f.dgTeam(0, 1), f.dgTeam(0, 6)})

            f.CbSponsorBudget.SelectedItem = "Moyen"
            Assert.Equal("Moyen", f.dgSponsor(0, 5))

            ' Staff row 0 is not "Mythique" in column 5, while row 1 is, and only row 1 enables
            ' the speciality box and shows its value.
            f.TabControl.SelectedTab = f.Staff
            f.dgStaff.CurrentRowIndex = 0
            Assert.False(f.cbSpecialite.Enabled)
            f.dgStaff.CurrentRowIndex = 1
            Assert.True(f.cbSpecialite.Enabled)
            Assert.Equal("Montagne", f.cbSpecialite.Text)
            f.cbRole.SelectedItem = "Médecin"
            Assert.Equal("Médecin", f.dgStaff(1, 4))
        End Using
    End Sub

    <Fact>
    Public Sub GridComboColumn_EditsItsCell_AndTheNewRowLineIsRefused()
        Using ed As New Editor()
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            Dim f = ed.Form
            ' Moving to cell (1, 3) shows the grid's embedded combo. DoEvents lets it become
            ' visible before it is found, and leaving the cell commits its text.
            f.dgCyclist.CurrentCell = New DataGridCell(1, 3)
            Application.DoEvents()
            Dim country = f.dgCyclist.Controls.OfType(Of ComboBox)().First(Function(c) c.Visible)
            country.Text = "Belgique"
            f.dgCyclist.CurrentCell = New DataGridCell(1, 1)
            Application.DoEvents()
            Assert.Equal("Belgique", f.dgCyclist(1, 3))

            ' The sample has four cyclists (rows 0 to 3), so row 4 is the grid's new-row line. The
            ' editor shows MSG_CRITICALOPERATION and moves the current row back to 3.
            f.dgCyclist.CurrentRowIndex = 4
            Application.DoEvents()
            Assert.Equal({CStr(ed.Field("MSG_CRITICALOPERATION"))}, ed.Messages)
            Assert.Equal(3, f.dgCyclist.CurrentRowIndex)

            ' With the sponsor filter leaving one row, row 1 is the new-row line. The same refusal
            ' is therefore the second message, and the filter still shows one row.
            f.cbFiltreSponsor.Checked = True
            f.cbChampsSponsor.SelectedIndex = 1
            f.tbValeurSponsor.Text = "ital"
            f.dgSponsor.CurrentRowIndex = 1
            Application.DoEvents()
            Assert.Equal(2, ed.Messages.Count)
            Assert.Equal(1, Editor.Rows(f.dgSponsor))
        End Using
    End Sub

    <Fact>
    Public Sub RowsDeletedInTheGrids_FilteredOrNot_LeaveTheSavedDatabase_AndTheOtherEditsStay()
        Using ed As New Editor()
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            Dim f = ed.Form
            ' Team names containing "o" keep Squadra Rossa and Equipo Sol, so RemoveAt(0) on the
            ' team grid deletes Squadra Rossa from a filtered view while Equipe Azur stays.
            f.cbFiltreTeam.Checked = True
            f.cbChampsTeam.SelectedIndex = 0
            f.tbValeurTeam.Text = "o"
            For Each grid In {f.dgTeam, f.dgCyclist, f.dgSponsor, f.dgStaff}
                DirectCast(grid.BindingContext(grid.DataSource, grid.DataMember), CurrencyManager).RemoveAt(0)
            Next
            f.dgCyclist.CurrentRowIndex = 1
            f.TbLastName.Text = "Lopes"
            ed.Files.Enqueue(ed.PathOf("deleted.cdb"))
            ed.Click(f.bSave)
            ' Each saved line is cut to its first two fields, for example "1;Equipe Azur", so rows
            ' are matched by key and name only.
            Dim saved = File.ReadAllLines(ed.PathOf("deleted.cdb")).Select(Function(l) String.Join(";", l.Split(";"c).Take(2))).ToArray()
            For Each row In {"2;Squadra Rossa", "10;Durand", "1;Banque Azur", "1;Martin"}
                Assert.DoesNotContain(row, saved)
            Next
            ' The rows that were not removed must remain, and the cyclist at row 1 after the
            ' deletions carries the panel edit "Lopes".
            For Each row In {"1;Equipe Azur", "3;Equipo Sol", "20;Bianchi", "30;Lopes", "2;Rossa Sport", "2;Rossi"}
                Assert.Contains(row, saved)
            Next
        End Using
    End Sub

End Class
