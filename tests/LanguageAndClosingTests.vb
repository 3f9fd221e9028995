Imports System.Linq

''' <summary>
''' Tests switching the language file and what the editor writes and removes when it closes.
''' </summary>
Public Class LanguageAndClosingTests

    <Fact>
    Public Sub ChoosingAnotherLanguageFile_RereadsEveryTextAndColumnHeader()
        Using ed As New Editor()
            ' An English file is built from Français.txt by replacing two words. Restart makes the
            ' editor read the folder again, so the new file is offered in the combo.
            Dim english = File.ReadAllText(ed.PathOf("Français.txt")).Replace("Editer", "Edit").Replace(";Nom;", ";Name;")
            File.WriteAllText(ed.PathOf("English.txt"), english)
            ed.Restart()
            Dim f = ed.Form
            Assert.Equal({"English", "Français"}, f.cbLanguage.Items.Cast(Of String)().OrderBy(Function(s) s).ToArray())
            ed.Click(f.bEdit, "Sample.cdb")
            f.cbLanguage.SelectedItem = "English"
            ' Only the replaced words change. "Editer" becomes "Edit" inside longer captions too,
            ' while "Fichiers" keeps its French text.
            Assert.Equal({"Edit", "Edit Excel", "Edit Fichiers"}, {f.bEdit.Text, f.bEditExcel.Text, f.bEditOpenOffice.Text})
            Assert.Equal({"Name", "Name", "Name", "Name"}, {f.dgCyclist, f.dgTeam, f.dgSponsor, f.dgStaff}.Select(Function(g) g.TableStyles(0).GridColumnStyles(1).HeaderText).ToArray())
            Assert.Equal("Name Prénom", f.LbTradFirstName.Text)
            ' The budget label is unchanged in the derived file, so the grid still shows the
            ' French text after the switch.
            Assert.Equal("Trés important", f.dgSponsor(0, 5))
        End Using
    End Sub

    <Fact>
    Public Sub Closing_RemovesTheLeftovers_AndConfigKeepsLanguageSizePositionAndColumnWidthsForTheNextStart()
        Using ed As New Editor()
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            ' The size, location and one column width set before Restart must come back. The first
            ' five lines of config.cde hold the language, height, width, x and y, in that order.
            ed.Form.Size = New Size(1000, 720)
            ed.Form.DesktopLocation = New Point(40, 30)
            ed.Form.dgTeam.TableStyles(0).GridColumnStyles(1).Width = 150
            ' A CSV folder and a workbook are created by hand, so the close inside Restart is seen
            ' to remove them.
            Directory.CreateDirectory(ed.PathOf("CSV"))
            File.WriteAllText(ed.PathOf(Path.Combine("CSV", "Team.csv")), "")
            File.WriteAllText(ed.PathOf("Sample.cdb.xls"), "")
            ed.Restart()
            Assert.False(Directory.Exists(ed.PathOf("CSV")))
            Assert.False(File.Exists(ed.PathOf("Sample.cdb.xls")))
            Assert.Equal({"Français", "720", "1000", "40", "30"}, File.ReadAllLines(ed.PathOf("config.cde")).Take(5).ToArray())
            Assert.Equal(New Size(1000, 720), ed.Form.Size)
            Assert.Equal(New Point(40, 30), ed.Form.DesktopLocation)
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            Assert.Equal(150, ed.Form.dgTeam.TableStyles(0).GridColumnStyles(1).Width)
        End Using
    End Sub

    <Fact>
    Public Sub ALanguageChosenBeforeEdit_FillsThePanelLists_AndTheirChoicesAreSavedWithTheirKeys()
        Using ed As New Editor()
            ' The budget and role labels are translated while their keys stay the same. So "High"
            ' must be saved as 2 in the sponsor row's column 5, and "Coach" as 5 in the staff
            ' row's column 4.
            Dim english = File.ReadAllText(ed.PathOf("Français.txt")).Replace("1;Trés important;2;Important;3;Moyen;4;Faible;5;Trés faible", "1;Very high;2;High;3;Medium;4;Low;5;Very low").Replace("4;Médecin;5;Entraîneur;14;Eclaireur", "4;Doctor;5;Coach;14;Scout")
            File.WriteAllText(ed.PathOf("English.txt"), english)
            ed.Restart()
            Dim f = ed.Form
            ' The language is chosen before Edit, so the panel lists are filled from the English
            ' file.
            f.cbLanguage.SelectedItem = "English"
            ed.Click(f.bEdit, "Sample.cdb")
            ed.ShowTab(f.Sponsor)
            f.CbSponsorBudget.SelectedItem = "High"
            ed.ShowTab(f.Staff)
            f.cbRole.SelectedItem = "Coach"
            ed.Files.Enqueue(ed.PathOf("english.cdb"))
            ed.Click(f.bSave)
            Dim saved = File.ReadAllLines(ed.PathOf("english.cdb"))
            Assert.Contains("1;Banque Azur;1;4;0;2;1", saved)
            Assert.Contains("1;Martin;Paul;1;5;2;5;0;0", saved)
        End Using
    End Sub

End Class
