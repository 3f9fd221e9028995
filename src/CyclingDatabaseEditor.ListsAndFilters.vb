' Fills the form's lookup and field lists and keeps the four filtered grids (cyclist, team,
' sponsor, staff) in step with their filter controls. Country pairs come from a CSV file, and
' industry, budget, role, fame and speciality pairs come from semicolon strings. Each list is kept
' as parallel key and name arrays that share an index, and the country, industry, budget and role
' arrays are reordered by name with their keys moving in step. The filter handlers share per-grid
' flags, set by a mouse press on a grid or by a staff panel edit, and each handler that refilters
' first clears its flag and calls SaveModif. The language picker stays disabled while any of the
' four filter boxes is checked.
Imports System.StringComparer
Imports System.Windows.Forms.Form
Imports Microsoft.Win32


Partial Public Class CyclingDatabaseEditor

    Inherits Form

#Region "Fonction de chargement des assosiation"

    ''' <summary>
    ''' Reads Country.csv into szaListCountryKey and szaListCountryName. Each line after the header
    ''' gives its key in field 0 and its name in field 1, split on semicolons with no quote
    ''' handling. After loading, both arrays are reordered by name so that the same index still
    ''' pairs a key with its name.
    ''' </summary>
    Private Sub LoadListCountry()

        Dim BFirstLine As Boolean = True
        Dim sZaValue() As String
        Dim index, index2 As Integer
        Dim fileNum As Integer
        Dim sZRead As String
        Dim sTmp As String

        ' FreeFile returns a file number not in use by the Visual Basic file functions, so this
        ' read does not clash with another file opened through them.
        fileNum = FreeFile()

        ' Any error while opening or reading closes the file and is reported. The lists then keep
        ' the placeholder plus every line read before the error.
        Try

            ' The path is built from the current working directory, so it depends on where the
            ' process was started, not on where the executable lies.
            FileOpen(fileNum, System.Environment.CurrentDirectory & "\CSV\Country.csv", OpenMode.Input, OpenAccess.Read)

            ' The "-" entry with key "0" is added before any file line is read. The lists
            ' therefore hold at least this entry even when no line can be read. It is sorted
            ' with the rest like any other name.
            ReDim szaListCountryName(-1)
            ReDim szaListCountryKey(-1)
            ReDim Preserve szaListCountryName(UBound(szaListCountryName) + 1)
            szaListCountryName(UBound(szaListCountryName)) = "-"
            ReDim Preserve szaListCountryKey(UBound(szaListCountryKey) + 1)
            szaListCountryKey(UBound(szaListCountryKey)) = "0"
            While Not EOF(fileNum)

                sZRead = LineInput(fileNum)
                ' The first line is taken as a header and is never stored, whatever it holds.
                If BFirstLine Then
                    BFirstLine = False
                Else
                    ' A line with fewer than two fields throws on the name read below, which ends
                    ' the loop through the Catch. A name that holds a semicolon keeps only the
                    ' part before it.
                    sZaValue = sZRead.Split(";"c)
                    ReDim Preserve szaListCountryName(UBound(szaListCountryName) + 1)
                    szaListCountryName(UBound(szaListCountryName)) = sZaValue(1)
                    ReDim Preserve szaListCountryKey(UBound(szaListCountryKey) + 1)
                    szaListCountryKey(UBound(szaListCountryKey)) = sZaValue(0)
                End If

            End While

            FileClose(fileNum)

        Catch ex As Exception
            FileClose(fileNum)
            MsgBox("Pb pour charger la liste Country : " & ex.ToString)
            ' A line that failed after its name slot was added leaves no key for it.
            ReDim Preserve szaListCountryName(UBound(szaListCountryKey))
        End Try

        ' Exchange sort by name. For each position index, every later entry from the end back to
        ' index is compared with it, and a smaller one is swapped in, so that position ends with
        ' the smallest remaining name. For example, if positions 1 and 2 hold France and Belgium,
        ' the comparison France > Belgium swaps them, and their keys are swapped too. The >
        ' operator uses the project's string compare mode.
        For index = 0 To UBound(szaListCountryName) - 1

            For index2 = UBound(szaListCountryName) To index Step -1

                If szaListCountryName(index) > szaListCountryName(index2) Then

                    sTmp = szaListCountryName(index)
                    szaListCountryName(index) = szaListCountryName(index2)
                    szaListCountryName(index2) = sTmp

                    sTmp = szaListCountryKey(index)
                    szaListCountryKey(index) = szaListCountryKey(index2)
                    szaListCountryKey(index2) = sTmp

                End If

            Next index2

        Next index

    End Sub

    ''' <summary>
    ''' Builds the cyclist field list from the header string. Field 0 is skipped, fields 1 to 25
    ''' become entries 0 to 24, and fields 33 to 36 become entries 25 to 28, giving 29 entries.
    ''' Fields 26 to 32 are never offered. The string needs at least 37 fields or a read throws.
    ''' Entries 7 to 24, which are fields 8 to 25, are the ones the filter handlers treat as
    ''' numeric.
    ''' </summary>
    Private Sub LoadListChampsCyclist()

        Dim sZaValue() As String
        Dim index As Integer

        sZaValue = szCyclistColumnName.Split(";"c)
        ReDim szaListChampsCyclist(-1)

        For index = 1 To 25

            ReDim Preserve szaListChampsCyclist(UBound(szaListChampsCyclist) + 1)
            szaListChampsCyclist(UBound(szaListChampsCyclist)) = sZaValue(index)

        Next index

        For index = 33 To 36

            ReDim Preserve szaListChampsCyclist(UBound(szaListChampsCyclist) + 1)
            szaListChampsCyclist(UBound(szaListChampsCyclist)) = sZaValue(index)

        Next index

        cbChampsCyclist.Items.Clear()
        cbChampsCyclist.Items.AddRange(szaListChampsCyclist)

    End Sub

    ''' <summary>
    ''' Offers every team field except field 0, so picker index i is field i+1, and a string of n
    ''' fields gives n-1 entries.
    ''' </summary>
    Private Sub LoadListChampsTeam()

        Dim sZaValue() As String
        Dim index As Integer

        sZaValue = szTeamColumnName.Split(";"c)
        ReDim szaListChampsTeam(-1)

        For index = 1 To sZaValue.Length - 1

            ReDim Preserve szaListChampsTeam(UBound(szaListChampsTeam) + 1)
            szaListChampsTeam(UBound(szaListChampsTeam)) = sZaValue(index)

        Next index

        cbChampsTeam.Items.Clear()
        cbChampsTeam.Items.AddRange(szaListChampsTeam)

    End Sub

    ''' <summary>
    ''' Same layout as the team list: field 0 is left out and picker index i is field i+1.
    ''' </summary>
    Private Sub LoadListChampsSponsor()

        Dim sZaValue() As String
        Dim index As Integer

        sZaValue = szSponsorColumnName.Split(";"c)
        ReDim szaListChampsSponsor(-1)

        For index = 1 To sZaValue.Length - 1

            ReDim Preserve szaListChampsSponsor(UBound(szaListChampsSponsor) + 1)
            szaListChampsSponsor(UBound(szaListChampsSponsor)) = sZaValue(index)

        Next index

        cbChampsSponsor.Items.Clear()
        cbChampsSponsor.Items.AddRange(szaListChampsSponsor)

    End Sub

    ''' <summary>
    ''' Unlike the team and sponsor lists, both the first and the last field are left out. For n
    ''' fields the loop runs 1 to n-2 and gives n-2 entries, and picker index i is still field i+1.
    ''' </summary>
    Private Sub LoadListChampsStaff()

        Dim sZaValue() As String
        Dim index As Integer

        sZaValue = szStaffColumnName.Split(";"c)
        ReDim szaListChampsStaff(-1)

        For index = 1 To sZaValue.Length - 2

            ReDim Preserve szaListChampsStaff(UBound(szaListChampsStaff) + 1)
            szaListChampsStaff(UBound(szaListChampsStaff)) = sZaValue(index)

        Next index

        cbChampsStaff.Items.Clear()
        cbChampsStaff.Items.AddRange(szaListChampsStaff)

    End Sub

    ''' <summary>
    ''' Reads szListIndustry as alternating key and name fields into parallel arrays, then orders
    ''' them by name with the same exchange sort as the country list, keys moving with names.
    ''' </summary>
    Private Sub LoadListIndustry()

        Dim sZaValue() As String
        Dim index, index2 As Integer
        Dim index3 As Integer
        Dim sTmp As String

        index = 0
        sZaValue = szListIndustry.Split(";"c)
        index2 = UBound(sZaValue)
        ReDim szaListIndustryName(-1)
        ReDim szaListIndustryKey(-1)
        ' Index < UBound keeps only complete pairs. For 1;A;2;B; (five fields, the last empty,
        ' UBound 4) the loop stores (1,A) and (2,B) and stops at index 4. For 1;A;2 (UBound 2) the
        ' unpaired 2 is dropped. An empty string gives one field, no pairs and two empty arrays,
        ' and the sort then runs zero times.
        While index < index2

            ReDim Preserve szaListIndustryKey(UBound(szaListIndustryKey) + 1)
            szaListIndustryKey(UBound(szaListIndustryKey)) = sZaValue(index)
            index += 1
            ReDim Preserve szaListIndustryName(UBound(szaListIndustryName) + 1)
            szaListIndustryName(UBound(szaListIndustryName)) = sZaValue(index)
            index += 1

        End While

        ' The same exchange sort as the country list. index, free after the pair loop, is reused
        ' as the inner counter.
        For index3 = 0 To UBound(szaListIndustryName) - 1

            For index = UBound(szaListIndustryName) To index3 Step -1

                If szaListIndustryName(index3) > szaListIndustryName(index) Then

                    sTmp = szaListIndustryName(index3)
                    szaListIndustryName(index3) = szaListIndustryName(index)
                    szaListIndustryName(index) = sTmp

                    sTmp = szaListIndustryKey(index3)
                    szaListIndustryKey(index3) = szaListIndustryKey(index)
                    szaListIndustryKey(index) = sTmp

                End If

            Next index

        Next index3

    End Sub

    ''' <summary>
    ''' Same pair parsing and name ordering as the industry list, applied to szListBudget.
    ''' </summary>
    Private Sub LoadListBudget()

        Dim sZaValue() As String
        Dim index, index2 As Integer
        Dim index3 As Integer
        Dim sTmp As String

        index = 0
        sZaValue = szListBudget.Split(";"c)
        index2 = UBound(sZaValue)
        ReDim szaListBudgetName(-1)
        ReDim szaListBudgetKey(-1)
        While index < index2

            ReDim Preserve szaListBudgetKey(UBound(szaListBudgetKey) + 1)
            szaListBudgetKey(UBound(szaListBudgetKey)) = sZaValue(index)
            index += 1
            ReDim Preserve szaListBudgetName(UBound(szaListBudgetName) + 1)
            szaListBudgetName(UBound(szaListBudgetName)) = sZaValue(index)
            index += 1

        End While

        For index3 = 0 To UBound(szaListBudgetName) - 1

            For index = UBound(szaListBudgetName) To index3 Step -1

                If szaListBudgetName(index3) > szaListBudgetName(index) Then

                    sTmp = szaListBudgetName(index3)
                    szaListBudgetName(index3) = szaListBudgetName(index)
                    szaListBudgetName(index) = sTmp

                    sTmp = szaListBudgetKey(index3)
                    szaListBudgetKey(index3) = szaListBudgetKey(index)
                    szaListBudgetKey(index) = sTmp

                End If

            Next index

        Next index3

    End Sub

    ''' <summary>
    ''' Same pair parsing and name ordering as the industry list, applied to szListRole.
    ''' </summary>
    Private Sub LoadListRole()

        Dim sZaValue() As String
        Dim index, index2 As Integer
        Dim index3 As Integer
        Dim sTmp As String

        index = 0
        sZaValue = szListRole.Split(";"c)
        index2 = UBound(sZaValue)
        ReDim szaListRoleName(-1)
        ReDim szaListRoleKey(-1)
        While index < index2

            ReDim Preserve szaListRoleKey(UBound(szaListRoleKey) + 1)
            szaListRoleKey(UBound(szaListRoleKey)) = sZaValue(index)
            index += 1
            ReDim Preserve szaListRoleName(UBound(szaListRoleName) + 1)
            szaListRoleName(UBound(szaListRoleName)) = sZaValue(index)
            index += 1

        End While

        For index3 = 0 To UBound(szaListRoleName) - 1

            For index = UBound(szaListRoleName) To index3 Step -1

                If szaListRoleName(index3) > szaListRoleName(index) Then

                    sTmp = szaListRoleName(index3)
                    szaListRoleName(index3) = szaListRoleName(index)
                    szaListRoleName(index) = sTmp

                    sTmp = szaListRoleKey(index3)
                    szaListRoleKey(index3) = szaListRoleKey(index)
                    szaListRoleKey(index) = sTmp

                End If

            Next index

        Next index3

    End Sub

    ''' <summary>
    ''' Parses szListFame into key and name arrays like the industry list, but without sorting, so
    ''' the entries keep the order of the string.
    ''' </summary>
    Private Sub LoadListFame()

        Dim sZaValue() As String
        Dim index, index2 As Integer

        index = 0
        sZaValue = szListFame.Split(";"c)
        index2 = UBound(sZaValue)
        ReDim szaListFameName(-1)
        ReDim szaListFameKey(-1)
        While index < index2

            ReDim Preserve szaListFameKey(UBound(szaListFameKey) + 1)
            szaListFameKey(UBound(szaListFameKey)) = sZaValue(index)
            index += 1
            ReDim Preserve szaListFameName(UBound(szaListFameName) + 1)
            szaListFameName(UBound(szaListFameName)) = sZaValue(index)
            index += 1

        End While

    End Sub

    ''' <summary>
    ''' Parses szListSpeciality like the fame list, unsorted, so the entries keep the order of the
    ''' string.
    ''' </summary>
    Private Sub LoadListSpeciality()

        Dim sZaValue() As String
        Dim index, index2 As Integer

        index = 0
        sZaValue = szListSpeciality.Split(";"c)
        index2 = UBound(sZaValue)
        ReDim szaListSpecialityName(-1)
        ReDim szaListSpecialityKey(-1)
        While index < index2

            ReDim Preserve szaListSpecialityKey(UBound(szaListSpecialityKey) + 1)
            szaListSpecialityKey(UBound(szaListSpecialityKey)) = sZaValue(index)
            index += 1
            ReDim Preserve szaListSpecialityName(UBound(szaListSpecialityName) + 1)
            szaListSpecialityName(UBound(szaListSpecialityName)) = sZaValue(index)
            index += 1

        End While

    End Sub

    ''' <summary>
    ''' Fills the day, month and year lists with numbers as text. Each ReDim bound is the last
    ''' index, so 30, 11 and 50 give 31, 12 and 51 slots.
    ''' </summary>
    Private Sub LoadListBirth()

        Dim index As Integer

        ReDim szaListDay(30)
        ReDim szaListMonth(11)
        ReDim szaListYear(50)

        For index = 1 To 31
            szaListDay(index - 1) = index.ToString()
        Next

        For index = 1 To 12
            szaListMonth(index - 1) = index.ToString()
        Next

        ' Year y goes to index y - 1950, so 1950 is at 0 and 2000 is at 50, the last slot.
        For index = 1950 To 2000
            szaListYear(index - 1950) = index.ToString()
        Next

    End Sub

#End Region

#Region "Handle SelectedChange"

    'Handles cbFiltreCyclist.CheckedChanged

    Private Sub FiltreCyclist_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFiltreCyclist.CheckedChanged

        ' Edits flagged by a mouse press on dgCyclist are saved whether the box is being checked
        ' or cleared, and before the grid is refiltered. The flag is cleared before the save call.
        If bNeedToSaveCyclistModif Then

            bNeedToSaveCyclistModif = False
            CyclistDataGrid.SaveModif()

        End If

        If cbFiltreCyclist.Checked Then

            If CyclistDataGrid.IsCreated() Then

                ' The cyclist filter takes a comparator as a third argument. The team, sponsor and
                ' staff filters take only a field and a value. A numeric field (7 to 24) is
                ' filtered on the number box, as the field picker does.
                If cbChampsCyclist.SelectedIndex >= 7 And cbChampsCyclist.SelectedIndex <= 24 Then
                    CyclistDataGrid.FiltreTableCarac(cbChampsCyclist.SelectedIndex, CInt(NumericCarac.Value), cbComparateur.SelectedIndex)
                Else
                    CyclistDataGrid.FiltreTable(cbChampsCyclist.SelectedIndex, tbValeurCyclist.Text, cbComparateur.SelectedIndex)
                End If

            End If

            ' Enabling the field picker raises ChampsCyclist_EnabledChanged, which shows the value
            ' controls that match the selected field. The language picker stays locked while this
            ' filter is on.
            cbChampsCyclist.Enabled = True
            cbLanguage.Enabled = False

        Else

            cbChampsCyclist.Enabled = False

            ' The language picker comes back only when none of the other three filter boxes is
            ' checked.
            If cbFiltreTeam.Checked = False And cbFiltreSponsor.Checked = False And cbFiltreStaff.Checked = False Then

                cbLanguage.Enabled = True

            End If

            If CyclistDataGrid.IsCreated() Then

                ' Clearing the box refilters the grid with field 0, an empty value and comparator
                ' 0.
                CyclistDataGrid.FiltreTable(0, "", 0)

            End If

        End If

    End Sub

    'Handles cbFiltreTeam.CheckedChanged

    Private Sub FiltreTeam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFiltreTeam.CheckedChanged

        ' Same steps as the cyclist filter box, but FiltreTable takes only the field index and the
        ' text, with no comparator or numeric branch.
        If bNeedToSaveTeamModif Then

            bNeedToSaveTeamModif = False
            TeamDataGrid.SaveModif()

        End If

        If cbFiltreTeam.Checked Then

            If TeamDataGrid.IsCreated() Then

                TeamDataGrid.FiltreTable(cbChampsTeam.SelectedIndex, tbValeurTeam.Text)

            End If

            cbChampsTeam.Enabled = True
            cbLanguage.Enabled = False

        Else

            cbChampsTeam.Enabled = False

            If cbFiltreCyclist.Checked = False And cbFiltreSponsor.Checked = False And cbFiltreStaff.Checked = False Then

                cbLanguage.Enabled = True

            End If

            If TeamDataGrid.IsCreated() Then

                ' Clearing the box passes field 0 and an empty value, as for the cyclist grid.
                TeamDataGrid.FiltreTable(0, "")

            End If

        End If

    End Sub

    'Handles cbFiltreSponsor.CheckedChanged

    Private Sub FiltreSponsor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFiltreSponsor.CheckedChanged

        ' Same steps as the team filter box, for the sponsor grid and its flag.
        If bNeedToSaveSponsorModif Then

            bNeedToSaveSponsorModif = False
            SponsorDataGrid.SaveModif()

        End If

        If cbFiltreSponsor.Checked Then

            If SponsorDataGrid.IsCreated() Then

                SponsorDataGrid.FiltreTable(cbChampsSponsor.SelectedIndex, tbValeurSponsor.Text)

            End If

            cbChampsSponsor.Enabled = True
            cbLanguage.Enabled = False

        Else

            cbChampsSponsor.Enabled = False

            If cbFiltreCyclist.Checked = False And cbFiltreTeam.Checked = False And cbFiltreStaff.Checked = False Then

                cbLanguage.Enabled = True

            End If

            If SponsorDataGrid.IsCreated() Then

                SponsorDataGrid.FiltreTable(0, "")

            End If

        End If

    End Sub

    'Handles cbFiltreStaff.CheckedChanged

    Private Sub FiltreStaff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFiltreStaff.CheckedChanged

        ' Same steps as the team filter box, for the staff grid and its flag.
        If bNeedToSaveStaffModif Then

            bNeedToSaveStaffModif = False
            StaffDataGrid.SaveModif()

        End If

        If cbFiltreStaff.Checked Then

            If StaffDataGrid.IsCreated() Then

                StaffDataGrid.FiltreTable(cbChampsStaff.SelectedIndex, tbValeurStaff.Text)

            End If

            cbChampsStaff.Enabled = True
            cbLanguage.Enabled = False

        Else

            cbChampsStaff.Enabled = False

            If cbFiltreCyclist.Checked = False And cbFiltreTeam.Checked = False And cbFiltreSponsor.Checked = False Then

                cbLanguage.Enabled = True

            End If

            If StaffDataGrid.IsCreated() Then

                StaffDataGrid.FiltreTable(0, "")

            End If

        End If

    End Sub

    'Handles cbChampsCyclist.EnabledChanged

    Private Sub ChampsCyclist_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbChampsCyclist.EnabledChanged

        ' Nothing is shown or hidden while no field is selected, so the value controls keep their
        ' state until a field is picked.
        If cbChampsCyclist.SelectedIndex > -1 Then

            If cbChampsCyclist.Enabled Then

                ' Fields 7 to 24 take a comparator and a number, and the other fields take a text
                ' value. This range matches the other cyclist handlers.
                If cbChampsCyclist.SelectedIndex >= 7 And cbChampsCyclist.SelectedIndex <= 24 Then

                    cbComparateur.Show()
                    NumericCarac.Show()
                    tbValeurCyclist.Hide()

                Else

                    cbComparateur.Hide()
                    NumericCarac.Hide()
                    tbValeurCyclist.Show()

                End If

            Else

                ' Disabling the picker hides all three value controls.
                tbValeurCyclist.Hide()
                cbComparateur.Hide()
                NumericCarac.Hide()

            End If

        End If

    End Sub

    'Handles cbChampsTeam.EnabledChanged

    Private Sub ChampsTeam_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbChampsTeam.EnabledChanged

        ' Once a field is selected, the team value box follows the picker's enabled state.
        If cbChampsTeam.SelectedIndex > -1 Then

            If cbChampsTeam.Enabled Then

                tbValeurTeam.Show()

            Else

                tbValeurTeam.Hide()

            End If

        End If

    End Sub

    'Handles cbChampsSponsor.EnabledChanged

    Private Sub ChampsSponsor_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbChampsSponsor.EnabledChanged

        If cbChampsSponsor.SelectedIndex > -1 Then

            If cbChampsSponsor.Enabled Then

                tbValeurSponsor.Show()

            Else

                tbValeurSponsor.Hide()

            End If

        End If

    End Sub

    'Handles cbChampsStaff.EnabledChanged

    Private Sub ChampsStaff_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbChampsStaff.EnabledChanged

        If cbChampsStaff.SelectedIndex > -1 Then

            If cbChampsStaff.Enabled Then

                tbValeurStaff.Show()

            Else

                tbValeurStaff.Hide()

            End If

        End If

    End Sub

    'Handles cbChampsCyclist.SelectedIndexChanged 

    Private Sub ChampsCyclist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbChampsCyclist.SelectedIndexChanged

        ' The text box is shown first and is hidden again below when a numeric field is chosen.
        tbValeurCyclist.Show()

        ' Pending cyclist edits are saved before the new field refilters the grid.
        If bNeedToSaveCyclistModif = True Then

            bNeedToSaveCyclistModif = False
            CyclistDataGrid.SaveModif()

        End If

        If cbChampsCyclist.SelectedIndex >= 7 And cbChampsCyclist.SelectedIndex <= 24 Then

            cbComparateur.Show()
            NumericCarac.Show()
            tbValeurCyclist.Hide()
            CyclistDataGrid.FiltreTableCarac(cbChampsCyclist.SelectedIndex, CInt(NumericCarac.Value), cbComparateur.SelectedIndex)

        Else

            cbComparateur.Hide()
            NumericCarac.Hide()
            tbValeurCyclist.Show()
            ' The comparator index is passed for text fields too, whatever cbComparateur holds
            ' while it is hidden.
            CyclistDataGrid.FiltreTable(cbChampsCyclist.SelectedIndex, tbValeurCyclist.Text, cbComparateur.SelectedIndex)

        End If

    End Sub

    'Handles cbChampsTeam.SelectedIndexChanged 

    Private Sub ChampsTeam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbChampsTeam.SelectedIndexChanged

        tbValeurTeam.Show()

        If bNeedToSaveTeamModif = True Then

            bNeedToSaveTeamModif = False
            TeamDataGrid.SaveModif()

        End If

        ' Refilters with the new field and the value already typed, so changing the field
        ' reapplies the current text.
        TeamDataGrid.FiltreTable(cbChampsTeam.SelectedIndex, tbValeurTeam.Text)

    End Sub

    'Handles cbChampsSponsor.SelectedIndexChanged 

    Private Sub ChampsSponsor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbChampsSponsor.SelectedIndexChanged

        tbValeurSponsor.Show()

        If bNeedToSaveSponsorModif = True Then

            bNeedToSaveSponsorModif = False
            SponsorDataGrid.SaveModif()

        End If

        ' As for the team grid, the sponsor grid is refiltered with the new field and the current
        ' text.
        SponsorDataGrid.FiltreTable(cbChampsSponsor.SelectedIndex, tbValeurSponsor.Text)

    End Sub

    'Handles cbChampsStaff.SelectedIndexChanged 

    Private Sub ChampsStaff_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbChampsStaff.SelectedIndexChanged

        tbValeurStaff.Show()

        If bNeedToSaveStaffModif = True Then

            bNeedToSaveStaffModif = False
            StaffDataGrid.SaveModif()

        End If

        ' As for the team grid, the staff grid is refiltered with the new field and the current
        ' text.
        StaffDataGrid.FiltreTable(cbChampsStaff.SelectedIndex, tbValeurStaff.Text)

    End Sub

    'Handles tbValeurCyclist.TextChanged 

    Private Sub ValeurCyclist_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbValeurCyclist.TextChanged

        ' Each text change refilters the grid, and any flagged edits are saved first. Nothing
        ' happens until the grid has been created.
        If CyclistDataGrid.IsCreated() Then

            If bNeedToSaveCyclistModif Then

                bNeedToSaveCyclistModif = False
                CyclistDataGrid.SaveModif()

            End If

            CyclistDataGrid.FiltreTable(cbChampsCyclist.SelectedIndex, tbValeurCyclist.Text, cbComparateur.SelectedIndex)

        End If

    End Sub

    'Handles tbValeurTeam.TextChanged 

    Private Sub ValeurTeam_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbValeurTeam.TextChanged

        ' Each text change refilters the team grid once it exists, saving flagged edits first.
        If TeamDataGrid.IsCreated() Then

            If bNeedToSaveTeamModif Then

                bNeedToSaveTeamModif = False
                TeamDataGrid.SaveModif()

            End If

            TeamDataGrid.FiltreTable(cbChampsTeam.SelectedIndex, tbValeurTeam.Text)

        End If

    End Sub

    'Handles tbValeurSponsor.TextChanged 

    Private Sub ValeurSponsor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbValeurSponsor.TextChanged

        If SponsorDataGrid.IsCreated() Then

            If bNeedToSaveSponsorModif Then

                bNeedToSaveSponsorModif = False
                SponsorDataGrid.SaveModif()

            End If

            SponsorDataGrid.FiltreTable(cbChampsSponsor.SelectedIndex, tbValeurSponsor.Text)

        End If

    End Sub

    'Handles tbValeurStaff.TextChanged 

    Private Sub ValeurStaff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbValeurStaff.TextChanged

        If StaffDataGrid.IsCreated() Then

            If bNeedToSaveStaffModif Then

                bNeedToSaveStaffModif = False
                StaffDataGrid.SaveModif()

            End If

            StaffDataGrid.FiltreTable(cbChampsStaff.SelectedIndex, tbValeurStaff.Text)

        End If

    End Sub


    ''' <summary>
    ''' A mouse press on the grid marks its rows as possibly edited. The filter handlers here call
    ''' SaveModif when they find the mark set.
    ''' </summary>
    Private Sub Cyclist_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgCyclist.MouseDown
        bNeedToSaveCyclistModif = True
    End Sub

    'Handles dgTeam.MouseDown, dgSponsor.MouseDown, dgStaff.MouseDown 

    Private Sub Team_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgTeam.MouseDown
        ' The team grid is marked the same way, and the sponsor and staff grids follow below.
        bNeedToSaveTeamModif = True
    End Sub

    Private Sub Sponsor_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgSponsor.MouseDown
        bNeedToSaveSponsorModif = True
    End Sub

    Private Sub Staff_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgStaff.MouseDown
        bNeedToSaveStaffModif = True
    End Sub

    'Handles cbComparateur.SelectedIndexChanged

    Private Sub Comparateur_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbComparateur.SelectedIndexChanged

        ' A comparator change refilters the grid with the new comparator. The show and hide calls
        ' keep the value controls matched to the field, as in the picker handler.
        If CyclistDataGrid.IsCreated() Then

            If bNeedToSaveCyclistModif Then

                bNeedToSaveCyclistModif = False
                CyclistDataGrid.SaveModif()

            End If

            If cbChampsCyclist.SelectedIndex >= 7 And cbChampsCyclist.SelectedIndex <= 24 Then

                cbComparateur.Show()
                NumericCarac.Show()
                tbValeurCyclist.Hide()
                CyclistDataGrid.FiltreTableCarac(cbChampsCyclist.SelectedIndex, CInt(NumericCarac.Value), cbComparateur.SelectedIndex)

            Else

                cbComparateur.Hide()
                NumericCarac.Hide()
                tbValeurCyclist.Show()
                CyclistDataGrid.FiltreTable(cbChampsCyclist.SelectedIndex, tbValeurCyclist.Text, cbComparateur.SelectedIndex)

            End If

        End If

    End Sub

    Private Sub NumericCarac_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericCarac.ValueChanged

        ' Each number change refilters a numeric field. For a text field, the hidden number is
        ' ignored and the text filter is reapplied.
        If CyclistDataGrid.IsCreated() Then

            If bNeedToSaveCyclistModif Then

                bNeedToSaveCyclistModif = False
                CyclistDataGrid.SaveModif()

            End If

            If cbChampsCyclist.SelectedIndex >= 7 And cbChampsCyclist.SelectedIndex <= 24 Then

                cbComparateur.Show()
                NumericCarac.Show()
                tbValeurCyclist.Hide()
                CyclistDataGrid.FiltreTableCarac(cbChampsCyclist.SelectedIndex, CInt(NumericCarac.Value), cbComparateur.SelectedIndex)

            Else

                cbComparateur.Hide()
                NumericCarac.Hide()
                tbValeurCyclist.Show()
                CyclistDataGrid.FiltreTable(cbChampsCyclist.SelectedIndex, tbValeurCyclist.Text, cbComparateur.SelectedIndex)

            End If

        End If

    End Sub

    'Handles TbLastNameStaff.TextChanged 

    Private Sub TbLastNameStaff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbLastNameStaff.TextChanged
        ' Panel edits write straight into column 1 of the staff grid through ModifyDataWithPanel
        ' and mark the staff rows for saving on the next filter change.
        Dim nColumn As Integer = 1
        StaffDataGrid.ModifyDataWithPanel(nColumn, TbLastNameStaff.Text)
        bNeedToSaveStaffModif = True
    End Sub

    'Handles TbFirstNameStaff.TextChanged 

    Private Sub TbFirstNameStaff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbFirstNameStaff.TextChanged
        ' Column 2 takes the first name, with the same save marking.
        Dim nColumn As Integer = 2
        StaffDataGrid.ModifyDataWithPanel(nColumn, TbFirstNameStaff.Text)
        bNeedToSaveStaffModif = True
    End Sub

    'Handles CbCountryStaff.SelectedIndexChanged 

    Private Sub CbCountryStaff_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbCountryStaff.SelectedIndexChanged
        ' Column 3 takes the combo's displayed Text, not its SelectedIndex or a key.
        Dim nColumn As Integer = 3
        StaffDataGrid.ModifyDataWithPanel(nColumn, CbCountryStaff.Text)
        bNeedToSaveStaffModif = True
    End Sub

#End Region

End Class
