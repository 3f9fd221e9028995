''' <summary>
''' Tests the filter bars of the Cyclist, Team, Sponsor and Staff tabs, where a check box enables a
''' field combo and a value box, and text filters keep the rows holding the value regardless of
''' case. On the Cyclist tab, the characteristic field replaces the text box with a number box and a
''' comparator. Edits made while a filter is on must land in the right underlying rows, and the
''' panel must follow the grid's current row. The language combo stays disabled while any filter is
''' checked. Some tests send real keys and clicks through xdotool, and Editor.Rows counts the rows a
''' grid's currency manager exposes.
''' </summary>
Public Class FilterTests

    <Fact>
    Public Sub TextFilters_OfTheFourTabs_KeepTheRowsHoldingTheText_AndTheLanguageBoxWaitsForAllToBeOff()
        Using ed As New Editor()
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            Dim f = ed.Form
            f.cbFiltreTeam.Checked = True
            Assert.True(f.cbChampsTeam.Enabled)
            f.cbChampsTeam.SelectedIndex = 0
            ' The value "SQUADRA" matches "Squadra Rossa", so the comparison ignores case.
            f.tbValeurTeam.Text = "SQUADRA"
            Assert.Equal(1, Editor.Rows(f.dgTeam))
            Assert.Equal("Squadra Rossa", f.dgTeam(0, 1))

            f.cbFiltreSponsor.Checked = True
            ' The field index selects which column the value is searched in; here "ital" leaves a
            ' single sponsor row.
            f.cbChampsSponsor.SelectedIndex = 1
            f.tbValeurSponsor.Text = "ital"
            Assert.Equal("Rossa Sport", f.dgSponsor(0, 1))
            Assert.Equal(1, Editor.Rows(f.dgSponsor))

            f.cbFiltreStaff.Checked = True
            f.cbChampsStaff.SelectedIndex = 2
            f.tbValeurStaff.Text = "belg"
            Assert.Equal("Peeters", f.dgStaff(0, 1))
            Assert.Equal(1, Editor.Rows(f.dgStaff))

            f.cbFiltreCyclist.Checked = True
            f.cbChampsCyclist.SelectedIndex = 3
            f.tbValeurCyclist.Text = "azur"
            Assert.Equal(2, Editor.Rows(f.dgCyclist))
            Assert.Equal({"Durand", "Janssens"}, {f.dgCyclist(0, 1), f.dgCyclist(1, 1)})

            ' cbLanguage must stay disabled until the last of the four filters is unchecked, and
            ' this is checked after each of the first three is cleared.
            Assert.False(f.cbLanguage.Enabled)
            For Each box In {f.cbFiltreTeam, f.cbFiltreSponsor, f.cbFiltreStaff}
                box.Checked = False
                Assert.False(f.cbLanguage.Enabled)
            Next
            f.cbFiltreCyclist.Checked = False
            Assert.True(f.cbLanguage.Enabled)
            Assert.False(f.cbChampsCyclist.Enabled)
            ' With every filter off, all rows are back: 4 cyclists, 3 teams, 3 sponsors and 4
            ' staff.
            Assert.Equal({4, 3, 3, 4}, {Editor.Rows(f.dgCyclist), Editor.Rows(f.dgTeam), Editor.Rows(f.dgSponsor), Editor.Rows(f.dgStaff)})
        End Using
    End Sub

    <Fact>
    Public Sub CharacteristicFilter_ComparesTheNumber_AtMostEqualOrAtLeast()
        Using ed As New Editor()
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            Dim f = ed.Form
            f.cbFiltreCyclist.Checked = True
            ' Field 10 shows NumericCarac and cbComparateur in place of the text box.
            f.cbChampsCyclist.SelectedIndex = 10
            Assert.True(f.NumericCarac.Visible And f.cbComparateur.Visible)
            Assert.False(f.tbValeurCyclist.Visible)
            f.NumericCarac.Value = 70
            Dim kept As New List(Of Integer)
            ' With the value 70, comparators 0, 1 and 2 keep 2, 1 and 3 cyclists: at most, equal
            ' and at least, where the single cyclist equal to 70 is counted in both outer results.
            For Each comparator In {0, 1, 2}
                f.cbComparateur.SelectedIndex = comparator
                kept.Add(Editor.Rows(f.dgCyclist))
            Next
            Assert.Equal({2, 1, 3}, kept)
        End Using
    End Sub

    <Fact>
    Public Sub AnEditInTheGrid_SurvivesAFilterChange()
        Using ed As New Editor()
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            Dim f = ed.Form
            ed.ShowTab(f.Team)
            f.cbFiltreTeam.Checked = True
            f.cbChampsTeam.SelectedIndex = 1
            f.tbValeurTeam.Text = "sq"
            ' A mouse down is raised on the filtered grid before the cell is written, as a user's
            ' click would come first.
            Editor.Raise(f.dgTeam, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 120, 30, 0))
            f.dgTeam(0, 2) = "SQB"
            f.tbValeurTeam.Text = ""
            f.cbFiltreTeam.Checked = False
            ' After the filter is cleared, the edited team shows at row 1. The edit therefore went
            ' to the underlying row, not to index 0 of the full table.
            Assert.Equal("SQB", f.dgTeam(1, 2))
        End Using
    End Sub

    <Fact>
    Public Sub CharacteristicFilter_UsesTheNumberTypedInTheBox()
        Using ed As New Editor()
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            Dim f = ed.Form
            f.cbFiltreCyclist.Checked = True
            f.cbChampsCyclist.SelectedIndex = 10
            f.cbComparateur.SelectedIndex = 2
            f.NumericCarac.Focus()
            ' Typing into the focused number box and pressing Return checks that the filter reads
            ' typed text, not only a Value set in code. "At least 80" keeps only Janssens.
            Editor.Xdotool("key ctrl+a type 80")
            Editor.Xdotool("key Return")
            Assert.Equal(1, Editor.Rows(f.dgCyclist))
            Assert.Equal("Janssens", f.dgCyclist(0, 1))
        End Using
    End Sub

    <Fact>
    Public Sub AFilterThatKeepsNoRow_LeavesTheEditorRunningWhenTheGridIsClicked_AndClearingItBringsTheRowsBack()
        Using ed As New Editor()
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            Dim f = ed.Form
            ' Each tuple holds a tab, its grid, its filter check box, its field combo and its
            ' value box, so the same steps run on all four tabs.
            For Each page In {Tuple.Create(f.Cyclist, f.dgCyclist, f.cbFiltreCyclist, f.cbChampsCyclist, f.tbValeurCyclist),
                             Tuple.Create(f.Team, f.dgTeam, f.cbFiltreTeam, f.cbChampsTeam, f.tbValeurTeam),
                             Tuple.Create(f.Sponsor, f.dgSponsor, f.cbFiltreSponsor, f.cbChampsSponsor, f.tbValeurSponsor),
                             Tuple.Create(f.Staff, f.dgStaff, f.cbFiltreStaff, f.cbChampsStaff, f.tbValeurStaff)}
                ed.ShowTab(page.Item1)
                Dim count = Editor.Rows(page.Item2)
                page.Item3.Checked = True
                page.Item4.SelectedIndex = 0
                page.Item5.Focus()
                ' "zzz" matches no row and empties the grid. The real click inside the empty grid
                ' at (100, 60) must not close the form.
                Editor.Xdotool("type zzz")
                Assert.Equal(0, Editor.Rows(page.Item2))
                Dim grid = page.Item2.PointToScreen(New Point(100, 60))
                Editor.Xdotool(String.Format("mousemove {0} {1} click 1", grid.X, grid.Y))
                Assert.False(f.IsDisposed)
                ' Clearing the value restores the original row count before the filter is
                ' unchecked for the next tab.
                page.Item5.Text = ""
                Assert.Equal(count, Editor.Rows(page.Item2))
                page.Item3.Checked = False
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AfterAFilterChange_ThePanelShowsTheGridsCurrentRow_AndAnEditThereGoesToThatRow()
        Using ed As New Editor()
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            Dim f = ed.Form
            ' Row 1 fills the panel with Bianchi; the filter must then move the panel to the
            ' grid's new current row, Janssens.
            f.dgCyclist.CurrentRowIndex = 1
            Application.DoEvents()
            Assert.Equal("Bianchi", f.TbLastName.Text)
            f.cbFiltreCyclist.Checked = True
            f.cbChampsCyclist.SelectedIndex = 0
            f.tbValeurCyclist.Text = "jans"
            Assert.Equal("Janssens", f.TbLastName.Text)
            ' The age typed in the panel goes to Janssens, at row 3 once the filter is off, while
            ' Bianchi at row 1 keeps 31.
            f.TbAgeDecline.Text = "35"
            f.cbFiltreCyclist.Checked = False
            Assert.Equal({"31", "35"}, {f.dgCyclist(1, 9).ToString(), f.dgCyclist(3, 9).ToString()})

            ed.ShowTab(f.Team)
            f.cbFiltreTeam.Checked = True
            f.cbChampsTeam.SelectedIndex = 0
            f.tbValeurTeam.Text = "sol"
            Assert.Equal("Equipo Sol", f.tbTeamName.Text)
        End Using
    End Sub

End Class
