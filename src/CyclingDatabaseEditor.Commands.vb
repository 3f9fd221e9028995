' Each button here works on one database file through an external exporter program. Loading runs
' the exporter with -load, which leaves the tables as CSV files in a ".\CSV\" folder under the
' starting directory. From there they are read by the form's data grids, by a CyclingExcel
' workbook, or opened in Explorer for hand editing. Saving runs the exporter with -save, naming
' the loaded database as source and a new .cdb as target. iCurDb picks the entry of
' szaListDir/szaListDB that every save uses as its source, so a save is meant to follow one of the
' Edit paths. Each path creates the CSV folder first and deletes it with DeleteCsvDirectory once
' the data is no longer needed there.
Imports System.IO

Partial Public Class CyclingDatabaseEditor
    Inherits System.Windows.Forms.Form

    Private Sub CyclingDatabaseEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The exporter path is later built from this value, so it must be set before any load or
        ' save.
        szExePath = Environment.CurrentDirectory + "\"

        GetConfig()

        Trad()
        LoadListlanguage()

        cbLanguage.Items.Clear()
        cbLanguage.Items.AddRange(szaListlanguage)

        LoadListIndustry()
        LoadListBudget()

        LoadListRole()
        LoadListFame()

        LoadListSpeciality()

        LoadListBirth()

        cbComparateur.Items.Clear()
        cbComparateur.Items.AddRange(szaListComparateur)
        ' Index 2 is also the default Edit restores after each load, so both places must stay the
        ' same.
        cbComparateur.SelectedIndex = 2
        ' The comparator, numeric box and cyclist value box share one vertical position so they
        ' line up in the cyclist filter row.
        cbComparateur.Top = 15
        NumericCarac.Top = 15
        tbValeurCyclist.Top = 15

        cbBirthDay.Items.Clear()
        cbBirthDay.Items.AddRange(szaListDay)

        cbBirthMonth.Items.Clear()
        cbBirthMonth.Items.AddRange(szaListMonth)

        cbBirthYear.Items.Clear()
        cbBirthYear.Items.AddRange(szaListYear)

        ' Nothing that edits a database is visible until Edit has loaded one; Edit shows the tabs,
        ' the cyclist filter and the cyclist panel again.
        TabControl.Hide()

        bShowHideCarac.Hide()

        pCyclist.Hide()
        pTeam.Hide()
        pSponsor.Hide()
        pStaff.Hide()

        pFiltreCyclist.Hide()
        pFiltreTeam.Hide()
        pFiltreSponsor.Hide()
        pFiltreStaff.Hide()

        cbChampsCyclist.Enabled = False
        cbChampsTeam.Enabled = False
        cbChampsSponsor.Enabled = False
        cbChampsStaff.Enabled = False

        tbValeurCyclist.Hide()
        tbValeurTeam.Hide()
        tbValeurSponsor.Hide()
        tbValeurStaff.Hide()

        cbComparateur.Hide()
        NumericCarac.Hide()

        SaveFileDialog.InitialDirectory = Environment.CurrentDirectory
        OpenFileDialog.InitialDirectory = Environment.CurrentDirectory

        RefreshDBListe()

        'Excel Registered on this postNo ?
        Try
            ' Excel is reached by late-bound COM; if CreateObject fails, Excel is not registered
            ' on this machine and the Excel button is disabled. The instance is quit at once so no
            ' Excel process stays open.
            Dim appExcel As Object
            appExcel = CreateObject("Excel.Application")
            appExcel.quit()
            appExcel = Nothing
        Catch ex As Exception
            bEditExcel.Enabled = False
        End Try

    End Sub

    Private Sub Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEdit.Click
        ' SelectedIndex is -1 when no database is selected in the list.
        If (lbDBList.SelectedIndex <> -1) Then
            If VerifDatabase(CStr(lbDBList.SelectedItem), True, False) Then
                'CSV Directory Creation
                Try
                    ' MkDir throws when the folder already exists; the empty Catch ignores that
                    ' and any other failure, so the folder is only assumed to exist.
                    MkDir(".\CSV\")
                Catch ex As Exception
                End Try
                ' Edit and every later save index szaListDir and szaListDB with iCurDb, so it is
                ' set from the list box position before Edit runs.
                iCurDb = lbDBList.SelectedIndex

                Edit()
                ' The grids have already loaded their tables by now, so the CSV folder is removed.
                ' Save_Click creates it again and has each grid write its table before running the
                ' exporter.
                DeleteCsvDirectory(".\CSV\")
            End If
        Else
            MsgBox(MSG_NOSELECT)
        End If
    End Sub

    Private Sub Edit()
        Dim szaLignesTmp() As String

        Cursor.Current = Cursors.WaitCursor

        TabControl.Hide()
        bShowHideCarac.Hide()

        pFiltreCyclist.Hide()
        pFiltreTeam.Hide()
        pFiltreSponsor.Hide()
        pFiltreStaff.Hide()
        pCyclist.Hide()

        ' bStandAlone only picks where the exporter is found, beside the program or at a fixed
        ' build path; the arguments are the same. With szaListDir = "C:\db" and szaListDB =
        ' "a.cdb" they read " -load -cdbLoad -vb C:\db\a.cdb -vb".
        If bStandAlone Then
            ExecuterCommandeDOS(szExePath + "\CyclingCDBExporter.exe", " -load -cdbLoad -vb " + szaListDir(iCurDb) + "\" + szaListDB(iCurDb) + " -vb")
        Else
            ExecuterCommandeDOS("C:\Dev\CM\Sources\CyclingCDBExporter\Debug\CyclingCDBExporter.exe", " -load -cdbLoad -vb " + szaListDir(iCurDb) + "\" + szaListDB(iCurDb) + " -vb")
        End If

        ' The team and country lists are read after the export and before the grid styles, which
        ' take them as parallel name and key arrays.
        LoadListTeam()
        LoadListCountry()

        CyclistDataGrid.CreateCyclistStyle(dgCyclist, szaListTeamName, szaListTeamKey, szaListCountryName, szaListCountryKey)
        TeamDataGrid.CreateTeamStyle(dgTeam, szaListCountryName, szaListCountryKey, szaListDivisionName, szaListDivisionKey)
        RaceDataGrid.CreateRaceStyle(dgRace)
        SponsorDataGrid.CreateSponsorStyle(dgSponsor, szaListCountryName, szaListCountryKey, szaListIndustryName, szaListIndustryKey, szaListBudgetName, szaListBudgetKey)
        StaffDataGrid.CreateStaffStyle(dgStaff, szaListCountryName, szaListCountryKey, szaListRoleName, szaListRoleKey, szaListFameName, szaListFameKey)

        CbCountry.Items.Clear()
        CbCountry.Items.AddRange(szaListCountryName)
        CbDivision.Items.Clear()
        CbDivision.Items.AddRange(szaListDivisionName)
        ' The exploded choice is shown as the translated Yes and No words.
        szaLignesTmp = {szTradYes, szTradNo}
        CbExploded.Items.Clear()
        CbExploded.Items.AddRange(szaLignesTmp)
        CbTeam.Items.Clear()
        CbTeam.Items.AddRange(szaListTeamName)

        CbTeamCountry.Items.Clear()
        CbTeamCountry.Items.AddRange(szaListCountryName)

        CbTeamCountry_Adm.Items.Clear()
        CbTeamCountry_Adm.Items.AddRange(szaListCountryName)

        CbSponsorCountry.Items.Clear()
        CbSponsorCountry.Items.AddRange(szaListCountryName)
        CbSponsorOtherCountry1.Items.Clear()
        CbSponsorOtherCountry1.Items.AddRange(szaListCountryName)
        CbSponsorOtherCountry2.Items.Clear()
        CbSponsorOtherCountry2.Items.AddRange(szaListCountryName)

        CbCountryStaff.Items.Clear()
        CbCountryStaff.Items.AddRange(szaListCountryName)

        cbSpecialite.Items.Clear()
        cbSpecialite.Items.AddRange(szaListSpecialityName)

        ' A single check on the cyclist names decides whether all five grids are renamed, so the
        ' config is expected to hold either all or none of the column names.
        If szCyclistColumnName.Length > 0 Then
            CyclistDataGrid.RenameColumn(szCyclistColumnName)
            TeamDataGrid.RenameColumn(szTeamColumnName)
            SponsorDataGrid.RenameColumn(szSponsorColumnName, szListBudget, szListIndustry)
            RaceDataGrid.RenameColumn(szRaceColumnName)
            StaffDataGrid.RenameColumn(szStaffColumnName, szListRole, szListFame)
        End If
        ' RenameColumn puts these lists in the chosen language, so the panels take them after it.
        CbSponsorBudget.Items.Clear()
        CbSponsorBudget.Items.AddRange(szaListBudgetName)
        CbBranche.Items.Clear()
        CbBranche.Items.AddRange(szaListIndustryName)
        cbRole.Items.Clear()
        cbRole.Items.AddRange(szaListRoleName)
        cbFame.Items.Clear()
        cbFame.Items.AddRange(szaListFameName)

        If szWeather.Length > 0 Then
            CyclistDataGrid.RenameWeather(szWeather)
        End If
        If szTemperatures.Length > 0 Then
            CyclistDataGrid.RenameTemperatures(szTemperatures)
        End If
        If szCyclistColumnWidth.Length > 0 Then
            CyclistDataGrid.SetColumnWidth(szCyclistColumnWidth)
            TeamDataGrid.SetColumnWidth(szTeamColumnWidth)
            SponsorDataGrid.SetColumnWidth(szSponsorColumnWidth)
            RaceDataGrid.SetColumnWidth(szRaceColumnWidth)
            StaffDataGrid.SetColumnWidth(szStaffColumnWidth)
        End If

        ' Tables are loaded only after styles, names and widths are set on each grid.
        CyclistDataGrid.LoadTable()
        TeamDataGrid.LoadTable()
        RaceDataGrid.LoadTable()
        SponsorDataGrid.LoadTable()
        StaffDataGrid.LoadTable()

        ' display all

        CyclistDataGrid.FiltreTable(0, "", 0)
        TeamDataGrid.FiltreTable(0, "")
        SponsorDataGrid.FiltreTable(0, "")
        StaffDataGrid.FiltreTable(0, "")

        tbValeurStaff.Text = ""
        tbValeurTeam.Text = ""
        tbValeurSponsor.Text = ""
        tbValeurCyclist.Text = ""
        NumericCarac.Text = ""

        ' Filter controls are reset here so a filter from the previous database does not carry
        ' over to the new one.
        cbComparateur.SelectedIndex = 2

        tbValeurStaff.Hide()
        tbValeurTeam.Hide()
        tbValeurSponsor.Hide()
        tbValeurCyclist.Hide()

        NumericCarac.Hide()
        cbComparateur.Hide()


        cbChampsCyclist.Text = szTradSelect
        cbChampsSponsor.Text = szTradSelect
        cbChampsStaff.Text = szTradSelect
        cbChampsTeam.Text = szTradSelect

        cbChampsCyclist.Enabled = False
        cbChampsSponsor.Enabled = False
        cbChampsStaff.Enabled = False
        cbChampsTeam.Enabled = False

        cbFiltreCyclist.Checked = False
        cbFiltreSponsor.Checked = False
        cbFiltreStaff.Checked = False
        cbFiltreTeam.Checked = False

        ' The race grid is bound on its own; it has no filter panel and no FiltreTable call.
        RaceDataGrid.BindDataToDataGrid()

        TabControl.SelectedTab = TabControl.TabPages(0)

        TabControl.Show()
        bShowHideCarac.Show()
        pFiltreCyclist.Show()
        pCyclist.Show()

        ' The cyclist panel is filled from whichever row the cyclist grid reports as current right
        ' after loading.
        SetDataCyclistPanel(CyclistDataGrid.GetRowData(CyclistDataGrid.GetCurrentLigne()))

        Cursor.Current = Cursors.Arrow

        ' Saving is enabled only once a database is loaded, since every save takes its source from
        ' iCurDb.
        bSave.Enabled = True

        CyclingDatabaseEditor_Resize()
        Me.Text = szApplName + " - " + szaListDB(iCurDb)
    End Sub

    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSave.Click
        Dim lignescsv() As String
        Dim sztmp As String
        Dim CurrentDir As String

        ' The dialog can change the current directory, so it is kept and restored at the end,
        ' whether the user saved or cancelled.
        CurrentDir = Environment.CurrentDirectory

        If lbDBList.SelectedIndex <> -1 Then
            SaveFileDialog.FileName = CStr(lbDBList.SelectedItem)
        Else
            SaveFileDialog.FileName = ""
        End If

        SaveFileDialog.Filter = szFilter + "|*.cdb"

        If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Try
                MkDir(".\CSV\")
            Catch ex As Exception
            End Try

            ' Only the file name goes to VerifDatabase; the folder picked in the dialog is not
            ' checked.
            If VerifDatabase(Path.GetFileName(SaveFileDialog.FileName), False, False) Then

                Cursor.Current = Cursors.WaitCursor

                ' Each flag is cleared and the grid's pending change is applied before SaveTable,
                ' so edits made in the panels are part of the saved tables.
                If bNeedToSaveCyclistModif Then
                    bNeedToSaveCyclistModif = False
                    CyclistDataGrid.SaveModif()
                End If
                If bNeedToSaveTeamModif Then
                    bNeedToSaveTeamModif = False
                    TeamDataGrid.SaveModif()
                End If
                If bNeedToSaveSponsorModif Then
                    bNeedToSaveSponsorModif = False
                    SponsorDataGrid.SaveModif()
                End If
                If bNeedToSaveStaffModif Then
                    bNeedToSaveStaffModif = False
                    StaffDataGrid.SaveModif()
                End If

                CyclistDataGrid.SaveTable(Environment.CurrentDirectory)
                TeamDataGrid.SaveTable(Environment.CurrentDirectory)
                RaceDataGrid.SaveTable(Environment.CurrentDirectory)
                SponsorDataGrid.SaveTable(Environment.CurrentDirectory)
                StaffDataGrid.SaveTable(Environment.CurrentDirectory)

                TabControl.Hide()
                bShowHideCarac.Hide()
                pCyclist.Hide()
                pTeam.Hide()
                pSponsor.Hide()
                pStaff.Hide()

                pFiltreCyclist.Hide()
                pFiltreTeam.Hide()
                pFiltreSponsor.Hide()
                pFiltreStaff.Hide()

                pCyclist.Hide()


                ' Only the last path piece is kept, in lower case: "D:\Out\MyDB.cdb" gives
                ' "mydb.cdb". The exporter then writes it into the current directory, not into the
                ' folder chosen in the dialog.
                lignescsv = Split(SaveFileDialog.FileName, Path.DirectorySeparatorChar)
                sztmp = LCase(lignescsv(UBound(lignescsv)))

                If bStandAlone Then
                    ExecuterCommandeDOS(szExePath + "\CyclingCDBExporter.exe", "-save -cdbLoad -vb " + szaListDir(iCurDb) + "\" + szaListDB(iCurDb) + " -vb -cdbSave -vb " + Environment.CurrentDirectory + "\" & sztmp & " -vb")
                Else
                    ExecuterCommandeDOS("C:\Dev\CM\Sources\CyclingCDBExporter\Debug\CyclingCDBExporter.exe", "-save -cdbLoad -vb " + szaListDir(iCurDb) + "\" + szaListDB(iCurDb) + " -vb -cdbSave -vb " + Environment.CurrentDirectory + "\" & sztmp & " -vb")
                End If

                ' The list is refreshed before IndexInListDB so that the new file can be found and
                ' reopened by Edit, which runs its own load while the CSV folder still exists.
                RefreshDBListe()

                Cursor.Current = Cursors.Arrow

                iCurDb = IndexInListDB(sztmp)
                Edit()

            End If

        End If

        ' This runs even when the dialog was cancelled or the name was refused.
        DeleteCsvDirectory(".\CSV\")

        Environment.CurrentDirectory = CurrentDir

    End Sub


    Private Sub EditExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEditExcel.Click
        If (lbDBList.SelectedIndex <> -1) Then
            If VerifDatabase(CStr(lbDBList.SelectedItem), True, False) Then
                'CSV Directory Creation
                Try
                    MkDir(".\CSV\")
                Catch ex As Exception
                End Try
                iCurDb = lbDBList.SelectedIndex

                EditExcel(szaListDir(iCurDb) + "\" + szaListDB(iCurDb))
                DeleteCsvDirectory(".\CSV\")
            End If
        Else
            MsgBox(MSG_NOSELECT)
        End If
    End Sub

    Private Sub EditExcel(ByVal dbname As String)
        If lbDBList.SelectedIndex <> -1 Then
            ' The default name gets ".xls" after the database name, so "a.cdb" becomes "a.cdb.xls"
            ' and matches the "*.cdb.xls" filter.
            SaveFileDialog.FileName = lbDBList.SelectedItem & ".xls"
        Else
            SaveFileDialog.FileName = ""
        End If

        SaveFileDialog.Filter = szFilterExcel + "|*.cdb.xls"

        If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Cursor.Current = Cursors.WaitCursor

            If bStandAlone Then
                ExecuterCommandeDOS(szExePath + "\CyclingCDBExporter.exe", "-load -cdbLoad -vb " + dbname + " -vb")
            Else
                ExecuterCommandeDOS("C:\Dev\CM\Sources\CyclingCDBExporter\Debug\CyclingCDBExporter.exe", "-load -cdbLoad -vb " + dbname + " -vb")
            End If

            ' The workbook object is built with True here and with False in SaveExcel_Click,
            ' paired with load and save respectively. It stays hidden while loading and is shown
            ' only once the cursor is reset.
            Dim cyExcel As New CyclingExcel(Environment.CurrentDirectory, SaveFileDialog.FileName, True)
            cyExcel.hide()
            cyExcel.load()

            Cursor.Current = Cursors.Arrow

            cyExcel.show()

            ' Saving the workbook back becomes possible only after a workbook has been produced
            ' here.
            bSaveExcel.Enabled = True
        End If
    End Sub

    Private Sub SaveExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSaveExcel.Click
        Dim CurrentDir As String

        Try
            MkDir(".\CSV\")
        Catch ex As Exception
        End Try

        CurrentDir = Environment.CurrentDirectory

        OpenFileDialog.Filter = szFilterExcel + "|*.cdb.xls"

        ' The user first picks the workbook to read, then the target .cdb. Either Cancel leaves
        ' without running the exporter.
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If lbDBList.SelectedIndex <> -1 Then
                SaveFileDialog.FileName = CStr(lbDBList.SelectedItem)
            Else
                SaveFileDialog.FileName = ""
            End If

            SaveFileDialog.Filter = szFilter + "|*.cdb"

            If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If VerifDatabase(System.IO.Path.GetFileName(SaveFileDialog.FileName), False, False) Then
                    Cursor.Current = Cursors.WaitCursor

                    ' The workbook is saved and destroyed before the exporter starts. The source
                    ' database is still the one at iCurDb from the last edit, and the target keeps
                    ' the full path from the dialog.
                    Dim cyExcel As New CyclingExcel(Environment.CurrentDirectory, OpenFileDialog.FileName, False)
                    cyExcel.hide()
                    cyExcel.save()
                    cyExcel.Destroy()

                    If bStandAlone Then
                        ExecuterCommandeDOS(szExePath + "\CyclingCDBExporter.exe", " -save -cdbLoad -vb " + szaListDir(iCurDb) + "\" + szaListDB(iCurDb) + " -vb -cdbSave -vb " + SaveFileDialog.FileName + " -vb")
                    Else
                        ExecuterCommandeDOS("C:\Dev\CM\Sources\CyclingCDBExporter\Debug\CyclingCDBExporter.exe", " -save -cdbLoad -vb " + szaListDir(iCurDb) + "\" + szaListDB(iCurDb) + " -vb -cdbSave -vb " + SaveFileDialog.FileName + " -vb")
                    End If

                    RefreshDBListe()

                    Cursor.Current = Cursors.Arrow
                End If
            End If
        End If

        ' The directory is restored before the CSV folder is deleted, so the deletion uses the
        ' starting folder.
        Environment.CurrentDirectory = CurrentDir

        DeleteCsvDirectory(".\CSV\")
    End Sub

    Private Sub EditOpenOffice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEditOpenOffice.Click
        If (lbDBList.SelectedIndex <> -1) Then
            If VerifDatabase(CStr(lbDBList.SelectedItem), True, False) Then
                'CSV Directory Creation
                Try
                    MkDir(".\CSV\")
                Catch ex As Exception
                End Try

                ' Both notices are shown before the exporter runs, so the user reads them before
                ' the folder opens.
                MsgBox(MSG_OPENOFFICE1, MsgBoxStyle.Information)
                MsgBox(MSG_OPENOFFICE2, MsgBoxStyle.Information)

                iCurDb = lbDBList.SelectedIndex

                EditOpenOffice(szaListDir(iCurDb) + "\" + szaListDB(iCurDb))
            End If
        Else
            MsgBox(MSG_NOSELECT)
        End If
    End Sub

    Private Sub EditOpenOffice(ByVal dbname As String)
        Cursor.Current = Cursors.WaitCursor

        If bStandAlone Then
            ExecuterCommandeDOS(szExePath + "\CyclingCDBExporter.exe", "-load -cdbLoad -vb " + dbname + " -vb")
        Else
            ExecuterCommandeDOS("C:\Dev\CM\Sources\CyclingCDBExporter\Debug\CyclingCDBExporter.exe", "-load -cdbLoad -vb " + dbname + " -vb")
        End If

        ' Explorer is opened on the CSV folder for editing outside the program. Unlike Edit and
        ' EditExcel, the folder is not deleted here; it must stay until SaveOpenOffice_Click.
        ExecuterCommandeDOS("explorer", Environment.CurrentDirectory + "\CSV\")

        ' Enabled only after the CSV files have been exported for external editing.
        bSaveOpenOffice.Enabled = True
    End Sub

    Private Sub SaveOpenOffice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSaveOpenOffice.Click
        Dim CurrentDir As String = Environment.CurrentDirectory

        If lbDBList.SelectedIndex <> -1 Then
            SaveFileDialog.FileName = CStr(lbDBList.SelectedItem)
        Else
            SaveFileDialog.FileName = ""
        End If

        SaveFileDialog.Filter = szFilter + "|*.cdb"

        If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The dialog can change the current directory; the exporter and ".\CSV\" need the
            ' starting folder, where the CSV files are.
            Environment.CurrentDirectory = CurrentDir
            If VerifDatabase(System.IO.Path.GetFileName(SaveFileDialog.FileName), False, False) Then
                Cursor.Current = Cursors.WaitCursor

                If bStandAlone Then
                    ExecuterCommandeDOS(szExePath + "\CyclingCDBExporter.exe", " -save -cdbLoad -vb " + szaListDir(iCurDb) + "\" + szaListDB(iCurDb) + " -vb -cdbSave -vb " + SaveFileDialog.FileName + " -vb")
                Else
                    ExecuterCommandeDOS("C:\Dev\CM\Sources\CyclingCDBExporter\Debug\CyclingCDBExporter.exe", " -save -cdbLoad -vb " + szaListDir(iCurDb) + "\" + szaListDB(iCurDb) + " -vb -cdbSave -vb " + SaveFileDialog.FileName + " -vb")
                End If

                RefreshDBListe()

                Cursor.Current = Cursors.Arrow

                ' The folder is deleted only after a successful save; after a cancel or a refused
                ' name the edited CSV files are kept.
                DeleteCsvDirectory(".\CSV\")
            End If
        End If
    End Sub


    Private Sub Rename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRename.Click
        If (lbDBList.SelectedIndex <> -1) Then
            If VerifDatabase(CStr(lbDBList.SelectedItem), False, False) Then
                Dim sztmp1 As String
                Dim sztmp2 As String
                ' The current name is offered as default; InputBox returns an empty string on
                ' Cancel, which ends the rename.
                sztmp1 = InputBox(MSG_ASKRENAME, "", CStr(lbDBList.SelectedItem))

                If (sztmp1 = "") Then Exit Sub

                ' A False result from this check makes the code append the extension: "tour"
                ' becomes "tour.cdb".
                If VerifDatabase(sztmp1, False, True) Then
                Else
                    'Correct the name
                    sztmp1 = sztmp1 + ".cdb"
                End If

                Try
                    sztmp2 = CStr(lbDBList.SelectedItem)
                    ' The file is renamed within its own folder. Any failure, including an
                    ' existing target, lands in the Catch and is reported as a file-exists
                    ' message.
                    Rename(szaListDir(lbDBList.SelectedIndex) + "\" + szaListDB(lbDBList.SelectedIndex), szaListDir(lbDBList.SelectedIndex) + "\" + sztmp1)
                    ' The stored name is updated through the old name before the list is
                    ' refreshed, and the title changes only when the renamed file is the one being
                    ' edited.
                    szaListDB(IndexInListDB(sztmp2)) = sztmp1

                    If iCurDb = lbDBList.SelectedIndex Then
                        Me.Text = szApplName + " - " + sztmp1
                    End If
                    RefreshDBListe()
                Catch err As Exception
                    MsgBox(MSG_FILEEXISTS)
                End Try

            End If
        Else
            MsgBox(MSG_NOSELECT)
        End If
    End Sub

End Class
