' Applies UI captions from a line-oriented language text file, keeps window size, position and
' grid column widths in a config file, lets the form be dragged by the mouse, lays out its
' controls on resize, and clears temporary export files on closing. Trad reads szLangue, which
' GetConfig sets from the first config line, so the config must be read before the captions. Both
' readers depend on a fixed line order, and SetConfig writes the config in the same order
' GetConfig reads it. Closing first kills Excel processes and deletes the *.cdb.xls and CSV files,
' then saves the config.
Partial Public Class CyclingDatabaseEditor
    Inherits System.Windows.Forms.Form

#Region "Traduction"
    ''' <summary>
    ''' Reads the language file strictly in sequence, so every LineInput must match the file's line
    ''' order; an extra or missing line shifts every caption after it.
    ''' </summary>
    Private Sub Trad()
        ' Ouverture du fichier
        Dim iFile As Integer
        iFile = FreeFile()
        ' If the file for the chosen language cannot be opened, a language file is generated and
        ' the French file is opened instead; a second failure is not caught here.
        Try
            If bStandAlone Then
                FileOpen(iFile, szExePath & szLangue & ".txt", OpenMode.Input, OpenAccess.Read)
            Else
                FileOpen(iFile, "C:\Dev\CM\Sources\" & "CyclingDatabaseEditor" & "\" & szLangue & ".txt", OpenMode.Input, OpenAccess.Read)
            End If
        Catch myException As System.Exception
            GenerateLanguageFile()
            If bStandAlone Then
                FileOpen(iFile, szExePath & "\Français.txt", OpenMode.Input, OpenAccess.Read)
            Else
                FileOpen(iFile, "C:\Dev\CM\Sources\" & "CyclingDatabaseEditor" & "\Français.txt", OpenMode.Input, OpenAccess.Read)
            End If
        End Try


        ' An empty file leaves all captions unchanged, but the file is still closed below.
        If Not EOF(iFile) Then
            ' szApplName
            LineInput(iFile)
            szApplName = LineInput(iFile)
            szApplName = szApplName & " - V. 0.9.0.1"
            Try
                ' If iCurDb is outside szaListDB the indexing throws, and the title falls back to
                ' the application name alone.
                Me.Text = szApplName & " - " & szaListDB(iCurDb)
            Catch myException As System.Exception
                Me.Text = szApplName
            End Try
            ' Cyclist
            Cyclist.Text = LineInput(iFile)
            Team.Text = LineInput(iFile)
            Race.Text = LineInput(iFile)
            Sponsor.Text = LineInput(iFile)
            Staff.Text = LineInput(iFile)
            cbFiltreCyclist.Text = LineInput(iFile)
            ' One "select" caption is shared by the field combos of all four tabs, and the cyclist
            ' filter caption is reused for the other filters.
            szTradSelect = LineInput(iFile)
            cbChampsCyclist.Text = szTradSelect
            cbFiltreTeam.Text = cbFiltreCyclist.Text
            cbChampsTeam.Text = szTradSelect
            cbFiltreSponsor.Text = cbFiltreCyclist.Text
            cbChampsSponsor.Text = szTradSelect
            cbFiltreStaff.Text = cbFiltreCyclist.Text
            cbChampsStaff.Text = szTradSelect

            ' Commandes
            szShowCommandes = LineInput(iFile)
            ' Both show and hide texts are kept so the toggle buttons can swap captions later;
            ' each button starts with its "hide" text.
            szHideCommandes = LineInput(iFile)
            bShowHideCommandes.Text = szHideCommandes
            szShowBottomPanel = LineInput(iFile)
            szHideBottomPanel = LineInput(iFile)
            bShowHideCarac.Text = szHideBottomPanel
            GroupBox.Text = LineInput(iFile)
            bEdit.Text = LineInput(iFile)
            bSave.Text = LineInput(iFile)
            bEditExcel.Text = LineInput(iFile)
            bSaveExcel.Text = LineInput(iFile)
            bEditOpenOffice.Text = LineInput(iFile)
            bSaveOpenOffice.Text = LineInput(iFile)
            bRefresh.Text = LineInput(iFile)
            bExplore.Text = LineInput(iFile)
            bRename.Text = LineInput(iFile)
            bSuppr.Text = LineInput(iFile)

            ' Liste des cyclistes
            ' Nom Colonne
            LineInput(iFile)
            ' szCyclistColumnName is a semicolon-separated list; its field positions are used as
            ' label captions below, so it needs at least 39 fields (index 38 is read).
            szCyclistColumnName = LineInput(iFile)
            szTemperatures = LineInput(iFile)
            szWeather = LineInput(iFile)

            ' Grids not yet created are skipped here; only the stored strings are updated.
            If CyclistDataGrid.IsCreated Then
                CyclistDataGrid.RenameColumn(szCyclistColumnName)
                CyclistDataGrid.RenameTemperatures(szTemperatures)
                CyclistDataGrid.RenameWeather(szWeather)
            End If

            ' Runs after szCyclistColumnName has been read.
            LoadListChampsCyclist()
            ' The following line holds group box and label captions separated by ';'; fields 0 to
            ' 4 are used, so it needs at least five.
            Dim szTemp As String = LineInput(iFile)
            Dim szaTemp As String()
            Dim szaTradAux As String()
            szaTemp = szCyclistColumnName.Split(";"c)
            szaTradAux = szTemp.Split(";"c)


            GbTradCyclist.Text = szaTradAux(0)
            GbTradCarac.Text = szaTradAux(1)
            GbTradCaracSup.Text = szaTradAux(2)
            LbTradYear.Text = szaTradAux(3)
            LdTradCm.Text = szaTradAux(4)

            ' Fields 1 and 2 are joined with a space, e.g. "A;B" in those positions gives "A B".
            LbTradFirstName.Text = szaTemp(1) & " " & szaTemp(2)
            LbTradCountry.Text = szaTemp(3)
            LbTradTeam.Text = szaTemp(4)
            LbTradBirthDay.Text = szaTemp(6)
            LbTragAgeDecline.Text = szaTemp(9)
            LbTrabSize.Text = szaTemp(10)
            LbTradPlaine.Text = szaTemp(11)
            LdTradMontagne.Text = szaTemp(12)
            LdTradValon.Text = szaTemp(13)
            LbTradPave.Text = szaTemp(14)
            LbTradCLM.Text = szaTemp(15)
            LbTradSprint.Text = szaTemp(16)
            LbTradAcceler.Text = szaTemp(17)
            LbTradEndur.Text = szaTemp(18)
            LbTradResis.Text = szaTemp(19)
            LbTradRecup.Text = szaTemp(20)
            LbTradBaroud.Text = szaTemp(21)
            LbTradDescend.Text = szaTemp(22)
            LbTradPot.Text = szaTemp(23)
            LbTradLevel.Text = szaTemp(24)
            LbTradLevelPoints.Text = szaTemp(25)
            LbTradExploded.Text = szaTemp(26)

            ' Fields 37 and 38 supply yes/no, and CbExploded lists them in that order, Yes first.
            szTradYes = szaTemp(37)
            szTradNo = szaTemp(38)
            Dim szaTradExploded As String() = {szTradYes, szTradNo}

            CbExploded.Items.Clear()
            CbExploded.Items.AddRange(szaTradExploded)

            ' Skips the separator line before the team section.
            LineInput(iFile)

            ' Liste des équipes
            ' Nom colonne
            szTeamColumnName = LineInput(iFile)
            If TeamDataGrid.IsCreated Then
                TeamDataGrid.RenameColumn(szTeamColumnName)
            End If
            LoadListChampsTeam()
            ' Only field 0 of this caption line is used, for the team group box.
            Dim szTeam As String = LineInput(iFile)
            Dim szaTradAuxT As String()
            Dim szaTeam As String()

            szaTeam = szTeamColumnName.Split(";"c)
            szaTradAuxT = szTeam.Split(";"c)

            gbTeam.Text = szaTradAuxT(0)
            LbTradTeamName.Text = szaTeam(1)
            LbTradAbrev.Text = szaTeam(2)
            LbTradName_Short.Text = szaTeam(3)
            LbTradTeamCountry.Text = szaTeam(4)
            LbTradTeamCountry_Adm.Text = szaTeam(5)
            LbTradDivision.Text = szaTeam(6)
            LbTradRankLastYear.Text = szaTeam(7)
            LbTradBudget.Text = szaTeam(8)
            LbTradMail.Text = szaTeam(9)
            ' Separator before the sponsor section.
            LineInput(iFile)

            ' Liste des sponsors
            ' Nom colonne
            szSponsorColumnName = LineInput(iFile)
            Dim szSponsor As String = LineInput(iFile)
            Dim szaTradAuxS As String()
            Dim szaSponsor As String()

            szaSponsor = szSponsorColumnName.Split(";"c)
            szaTradAuxS = szSponsor.Split(";"c)

            gbSponsor.Text = szaTradAuxS(0)
            lbTradName.Text = szaSponsor(1)
            lbTradPays.Text = szaSponsor(2)
            lbTradAutrePays1.Text = szaSponsor(3)
            LbtradAutrePays2.Text = szaSponsor(4)
            LbTradSponsorBudbet.Text = szaSponsor(5)
            lbTradBranche.Text = szaSponsor(6)

            ' The industry and budget lists come after the caption line; RenameColumn takes them
            ' in budget-then-industry order.
            szListIndustry = LineInput(iFile)
            szListBudget = LineInput(iFile)
            If SponsorDataGrid.IsCreated Then
                SponsorDataGrid.RenameColumn(szSponsorColumnName, szListBudget, szListIndustry)
            End If

            LoadListChampsSponsor()

            ' The combos are rebuilt only after the grid rename and LoadListChampsSponsor, so they
            ' show the newly loaded names.
            CbSponsorBudget.Items.Clear()
            CbSponsorBudget.Items.AddRange(szaListBudgetName)
            CbBranche.Items.Clear()
            CbBranche.Items.AddRange(szaListIndustryName)

            LineInput(iFile)

            ' Liste du staff
            ' Nom colonne
            szStaffColumnName = LineInput(iFile)

            Dim szaTempS As String()
            szaTempS = szStaffColumnName.Split(";"c)
            ' The staff group box reuses the Staff tab caption rather than a file field; staff
            ' fields 2 and 7 are not used for labels.
            gbStaff.Text = Staff.Text
            LbTradFirstNameStaff.Text = szaTempS(1)
            LbTradCountryStaff.Text = szaTempS(3)
            lbTradRole.Text = szaTempS(4)
            lbTradFame.Text = szaTempS(5)
            lbTradCapability.Text = szaTempS(6)
            lbSpecialite.Text = szaTempS(8)

            szListRole = LineInput(iFile)
            szListFame = LineInput(iFile)
            Dim szaTemp3 As String()
            ' szTradMythique is field 7 of the fame list, so that line needs at least eight
            ' fields.
            szaTemp3 = szListFame.Split(";"c)
            szTradMythique = szaTemp3(7)
            szListSpeciality = LineInput(iFile)

            ' Called after szListSpeciality is read so the speciality names come from the current
            ' language.
            LoadListSpeciality()

            If StaffDataGrid.IsCreated Then
                StaffDataGrid.RenameColumn(szStaffColumnName, szListRole, szListFame)
            End If

            LoadListChampsStaff()

            cbRole.Items.Clear()
            cbRole.Items.AddRange(szaListRoleName)
            cbFame.Items.Clear()
            cbFame.Items.AddRange(szaListFameName)
            cbSpecialite.Items.Clear()
            cbSpecialite.Items.AddRange(szaListSpecialityName)

            ' Separator before the race section.
            LineInput(iFile)

            ' Liste des courses
            ' Nom champs
            szRaceColumnName = LineInput(iFile)
            If RaceDataGrid.IsCreated Then
                RaceDataGrid.RenameColumn(szRaceColumnName)
            End If

            ' Separator before the miscellaneous messages.
            LineInput(iFile)

            ' Textes diverses
            ' No select
            MSG_NOSELECT = LineInput(iFile)
            ' Ask delete
            MSG_ASKDELETE = LineInput(iFile)
            ' Ask rename
            MSG_ASKRENAME = LineInput(iFile)
            ' Invalid db
            MSG_INVALIDDB = LineInput(iFile)
            ' File exists
            MSG_FILEEXISTS = LineInput(iFile)
            ' No export
            MSG_NOEXPORT = LineInput(iFile)
            ' OpenOffice
            MSG_OPENOFFICE1 = LineInput(iFile)
            ' The OpenOffice message is split over two lines of the file.
            MSG_OPENOFFICE2 = LineInput(iFile)
            ' No cdb
            MSG_NOCDB = LineInput(iFile)
            ' Critical Operation
            MSG_CRITICALOPERATION = LineInput(iFile)
            ' szFilter
            szFilter = LineInput(iFile)
            ' szFilterExcel
            szFilterExcel = LineInput(iFile)
            ' Format excel
            lTradFormat.Text = LineInput(iFile)

        End If
        FileClose(iFile)

    End Sub
#End Region

#Region "Configuration Loading & Saving"
    ''' <summary>
    ''' Config lines are: language, height, width, X, Y, then five column-width strings (cyclist,
    ''' team, sponsor, staff, race).
    ''' </summary>
    Private Sub GetConfig()
        ' Ouverture du fichier
        Dim iFile As Integer
        iFile = FreeFile()
        Try
            If bStandAlone Then
                FileOpen(iFile, szExePath & "\config.cde", OpenMode.Input, OpenAccess.Read)
            Else
                FileOpen(iFile, "C:\Dev\CM\Sources\" & "CyclingDatabaseEditor" & "\config.cde", OpenMode.Input, OpenAccess.Read)
            End If

        Catch myException As System.Exception
            ' A missing config is regenerated and reopened; a second failure propagates.
            GenerateConfigurationFile()
            If bStandAlone Then
                FileOpen(iFile, szExePath & "\config.cde", OpenMode.Input, OpenAccess.Read)
            Else
                FileOpen(iFile, "C:\Dev\CM\Sources\" & "CyclingDatabaseEditor" & "\config.cde", OpenMode.Input, OpenAccess.Read)
            End If

        End Try
        Dim iXLoc, iYLoc As Integer
        If Not EOF(iFile) Then
            szLangue = LineInput(iFile)
            cbLanguage.Text = szLangue
            ' A non-numeric size or position line throws, and nothing here catches it.
            Me.Height = CInt(LineInput(iFile))
            Me.Width = CInt(LineInput(iFile))
            iXLoc = Integer.Parse(LineInput(iFile))
            iYLoc = Integer.Parse(LineInput(iFile))
            DesktopLocation = New Point(iXLoc, iYLoc)
            ' Width strings are kept as read so SetConfig can write them back if the grids are
            ' never created.
            szCyclistColumnWidth = LineInput(iFile)
            szTeamColumnWidth = LineInput(iFile)
            szSponsorColumnWidth = LineInput(iFile)
            szStaffColumnWidth = LineInput(iFile)
            szRaceColumnWidth = LineInput(iFile)
        End If
        FileClose(iFile)
    End Sub

    ''' <summary>
    ''' OpenMode.Output truncates the file, and the lines are written in exactly the order GetConfig
    ''' reads them.
    ''' </summary>
    Private Sub SetConfig()
        Dim iFile As Integer
        iFile = FreeFile()
        If bStandAlone Then
            FileOpen(iFile, szExePath & "\config.cde", OpenMode.Output, OpenAccess.Write)
        Else
            FileOpen(iFile, "C:\Dev\CM\Sources\" & "CyclingDatabaseEditor" & "\config.cde", OpenMode.Output, OpenAccess.Write)
        End If

        PrintLine(iFile, szLangue)
        PrintLine(iFile, Me.Height.ToString)
        PrintLine(iFile, Me.Width.ToString)
        PrintLine(iFile, DesktopLocation.X.ToString)
        PrintLine(iFile, DesktopLocation.Y.ToString)
        ' The cyclist grid's IsCreated decides for all five grids whether live widths or the
        ' stored strings are written.
        If (CyclistDataGrid.IsCreated) Then
            PrintLine(iFile, CyclistDataGrid.GetColumnWidth)
            PrintLine(iFile, TeamDataGrid.GetColumnWidth)
            PrintLine(iFile, SponsorDataGrid.GetColumnWidth)
            PrintLine(iFile, StaffDataGrid.GetColumnWidth)
            PrintLine(iFile, RaceDataGrid.GetColumnWidth)
        Else
            PrintLine(iFile, szCyclistColumnWidth)
            PrintLine(iFile, szTeamColumnWidth)
            PrintLine(iFile, szSponsorColumnWidth)
            PrintLine(iFile, szStaffColumnWidth)
            PrintLine(iFile, szRaceColumnWidth)
        End If
        FileClose(iFile)
    End Sub
#End Region

#Region "Form Panel Moving"
    ''' <summary>
    ''' Dragging: MouseDown stores the cursor-to-form offset and this keeps the form at cursor minus
    ''' offset. Cursor (500,300) on a form at (450,280) gives offset (50,20); moving to (600,400)
    ''' places the form at (550,380).
    ''' </summary>
    Private Sub CyclingDatabaseEditor_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If e.Button = MouseButtons.Left Then
            ' Both the event's button and the current global button state must be Left.
            If MouseButtons = MouseButtons.Left Then
                Me.DesktopLocation = New Point(CInt(MousePosition.X - dDecX), CInt(MousePosition.Y - dDecY))
            End If
        End If
    End Sub

    Private Sub CyclingDatabaseEditor_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        dDecX = MousePosition.X - DesktopLocation.X
        dDecY = MousePosition.Y - DesktopLocation.Y
        ' Any click on the form body hides FormCopyPaste.
        FormCopyPaste.Hide()
    End Sub
#End Region

#Region "Form Resize Event"

    ''' <summary>
    ''' Every resize is routed to the custom layout routine.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal eventargs As System.EventArgs)
        CyclingDatabaseEditor_Resize()
    End Sub

    Private Sub CyclingDatabaseEditor_Resize()
        ' Height is what remains below TabControl.Top after two vertical margins and the heading
        ' border.
        TabControl.Height = Me.Height - TabControl.Top - 2 * iVerticalOffset - iHeadingBorderHeight
        TabControl.Width = Me.Width - 2 * iHorizontalOffset
        If bCommandePanelVisible Then
            ' With the command panel shown, the tabs give up its width plus one more gap.
            TabControl.Width = TabControl.Width - iHorizontalOffset - GroupBox.Width
        End If
        ' Each visible bottom panel takes its own height off the tabs.
        If pCyclist.Visible = True Then
            TabControl.Height = TabControl.Height - pCyclist.Height
        End If
        If pTeam.Visible = True Then
            TabControl.Height = TabControl.Height - pTeam.Height
        End If
        If pSponsor.Visible = True Then
            TabControl.Height = TabControl.Height - pSponsor.Height
        End If
        If pStaff.Visible = True Then
            TabControl.Height = TabControl.Height - pStaff.Height
        End If
        ' Grids are inset 8 pixels in width and 24 in height within the tab control, e.g. a
        ' 600×400 tab control gives 592×376 grids; all five grids share that size.
        dgCyclist.Width = TabControl.Width - 8
        dgCyclist.Height = TabControl.Height - 24
        dgTeam.Width = dgCyclist.Width
        dgTeam.Height = dgCyclist.Height
        dgRace.Width = dgCyclist.Width
        dgRace.Height = dgCyclist.Height
        dgSponsor.Width = dgCyclist.Width
        dgSponsor.Height = dgCyclist.Height
        dgStaff.Width = dgCyclist.Width
        dgStaff.Height = dgCyclist.Height
        ' The command panel sits one gap to the right of the tabs, and the bottom panels one gap
        ' below them.
        pCommandes.Left = TabControl.Left + TabControl.Width + iHorizontalOffset
        pCyclist.Top = TabControl.Top + TabControl.Height + iVerticalOffset
        pTeam.Top = pCyclist.Top
        pSponsor.Top = pCyclist.Top
        pStaff.Top = pCyclist.Top
        ' The two toggle buttons are chained leftwards from the command panel, each separated by
        ' iHorizontalOffset.
        bShowHideCommandes.Left = pCommandes.Left - bShowHideCommandes.Width - iHorizontalOffset
        bShowHideCarac.Left = bShowHideCommandes.Left - bShowHideCarac.Width - iHorizontalOffset
        ' All filter panels are stacked on the cyclist filter panel's position.
        pFiltreTeam.Top = pFiltreCyclist.Top
        pFiltreSponsor.Top = pFiltreCyclist.Top
        pFiltreStaff.Top = pFiltreCyclist.Top
        pFiltreTeam.Left = pFiltreCyclist.Left
        pFiltreSponsor.Left = pFiltreCyclist.Left
        pFiltreStaff.Left = pFiltreCyclist.Left

    End Sub
#End Region

#Region "Form Closing"
    Private Sub CyclingDatabaseEditor_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Temporary files are removed before the config is saved.
        DeleteCdbXlsDirectory(".\")
        SetConfig()
    End Sub

    Private Sub DeleteCdbXlsDirectory(ByVal szDirectory As String)
        Dim pProcesses() As System.Diagnostics.Process
        Dim myProcess As System.Diagnostics.Process
        ' Every process named excel is killed, not just those started here, so the .cdb.xls files
        ' can be deleted; a failure is only reported.
        pProcesses = System.Diagnostics.Process.GetProcessesByName("excel")
        For Each myProcess In pProcesses
            Try
                myProcess.Kill()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Next
        ' Pauses 500 ms to give the killed processes time to exit.
        Sleep(500)
        ' Suppression des fichiers .xls
        Dim filename As String
        ' Dir is called again with the pattern each time instead of continuing, because the
        ' previous match was just deleted; the loop ends when Dir returns an empty string.
        filename = Dir(szDirectory & "*.cdb.xls")
        While filename <> ""
            If (filename <> ".") And (filename <> "..") Then
                Try
                    Kill(szDirectory & filename)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    ' Leaving on a failed delete matters: the same file would be returned again
                    ' and the loop would never end.
                    Exit While
                End Try
            End If
            filename = Dir(szDirectory & "*.cdb.xls")
        End While
        ' The CSV subdirectory is always cleaned as the last step.
        DeleteCsvDirectory(".\CSV\")
    End Sub

    ''' <summary>
    ''' Per-file deletion here has no handler, so a failure propagates to the caller.
    ''' </summary>
    Private Sub DeleteCsvDirectory(ByVal szDirectory As String)
        ' Suppression des fichiers .csv
        Dim filename As String
        filename = Dir(szDirectory & "*.csv")
        While filename <> ""
            If (filename <> ".") And (filename <> "..") Then
                Kill(szDirectory & filename)
            End If
            filename = Dir(szDirectory & "*.csv")
        End While
        ' Failure to remove the directory, for example when it is absent or not empty, is ignored.
        Try
            ' Suppression du répertoire csv
            RmDir(szDirectory)
        Catch myException As System.Exception
        End Try

    End Sub
#End Region

End Class
