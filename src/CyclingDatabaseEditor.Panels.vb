' Keeps the form's side panels in step with five data grids, chosen by the selected tab's
' TabIndex: 0 cyclist, 1 sponsor, 2 race, 3 team, and any other value staff. Tab clicks and the
' show/hide buttons decide which detail and filter panels are visible. The SetData dispatchers
' spread the current grid row's semicolon-separated text over a panel's controls, and the change
' handlers write each control back to the grid by field position while raising a per-entity save
' flag. Row guards on CurrentCellChanged keep the cursor on bound rows. A right-click on a grid
' opens a copy/paste popup that works through the shared szCopyPaste string. LoadListTeam fills
' two parallel arrays of team names and keys from a CSV file and sorts them together by name.
Partial Public Class CyclingDatabaseEditor
    Inherits System.Windows.Forms.Form
#Region "Sub VISIBILITE"

    ''' <summary>
    ''' Flips bCommandePanelVisible before calling CyclingDatabaseEditor_Resize, so the layout is
    ''' recomputed with the panel's new visibility. The button text always names the action the next
    ''' click will perform.
    ''' </summary>
    Private Sub ShowHideCommandes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bShowHideCommandes.Click
        If bCommandePanelVisible Then
            bCommandePanelVisible = False
            pCommandes.Hide()
            bShowHideCommandes.Text = szShowCommandes
            CyclingDatabaseEditor_Resize()
        Else
            bCommandePanelVisible = True
            pCommandes.Show()
            bShowHideCommandes.Text = szHideCommandes
            CyclingDatabaseEditor_Resize()
        End If
    End Sub

    ''' <summary>
    ''' A single flag, bCaracPanelVisible, is shared by every tab, and only the selected tab's
    ''' detail panel is toggled. TabIndex 2 (race) and any other unlisted value match no branch, so
    ''' a click there changes nothing. TabControl_Click also hides this button on the race tab.
    ''' </summary>
    Private Sub ShowHideCarac_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bShowHideCarac.Click
        If TabControl.SelectedTab.TabIndex = 0 Then
            If bCaracPanelVisible Then
                bCaracPanelVisible = False
                pCyclist.Hide()
                bShowHideCarac.Text = szShowBottomPanel
                CyclingDatabaseEditor_Resize()
            Else
                bCaracPanelVisible = True
                pCyclist.Show()
                bShowHideCarac.Text = szHideBottomPanel
                CyclingDatabaseEditor_Resize()
            End If
        ElseIf TabControl.SelectedTab.TabIndex = 1 Then
            If bCaracPanelVisible Then
                bCaracPanelVisible = False
                pSponsor.Hide()
                bShowHideCarac.Text = szShowBottomPanel
                CyclingDatabaseEditor_Resize()
            Else
                bCaracPanelVisible = True
                pSponsor.Show()
                bShowHideCarac.Text = szHideBottomPanel
                CyclingDatabaseEditor_Resize()
            End If
        ElseIf TabControl.SelectedTab.TabIndex = 3 Then
            If bCaracPanelVisible Then
                bCaracPanelVisible = False
                pTeam.Hide()
                bShowHideCarac.Text = szShowBottomPanel
                CyclingDatabaseEditor_Resize()
            Else
                bCaracPanelVisible = True
                pTeam.Show()
                bShowHideCarac.Text = szHideBottomPanel
                CyclingDatabaseEditor_Resize()
            End If
        ElseIf TabControl.SelectedTab.TabIndex = 4 Then
            If bCaracPanelVisible Then
                bCaracPanelVisible = False
                pStaff.Hide()
                bShowHideCarac.Text = szShowBottomPanel
                CyclingDatabaseEditor_Resize()
            Else
                bCaracPanelVisible = True
                pStaff.Show()
                bShowHideCarac.Text = szHideBottomPanel
                CyclingDatabaseEditor_Resize()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Every detail and filter panel is hidden first, then only the new tab's pair is shown, so
    ''' panels from the previous tab never stay visible. A detail panel is refilled from its grid's
    ''' current row before it is shown, because it may still hold a row from an earlier visit.
    ''' </summary>
    Private Sub TabControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl.Click
        bShowHideCarac.Show()
        pCyclist.Hide()
        pTeam.Hide()
        pSponsor.Hide()
        pStaff.Hide()
        pFiltreCyclist.Hide()
        pFiltreTeam.Hide()
        pFiltreSponsor.Hide()
        pFiltreStaff.Hide()
        If TabControl.SelectedTab.TabIndex = 0 Then
            If bCaracPanelVisible Then
                SetDataCyclistPanel(CyclistDataGrid.GetRowData(CyclistDataGrid.GetCurrentLigne))
                pCyclist.Show()
            End If
            pFiltreCyclist.Show()
        ElseIf TabControl.SelectedTab.TabIndex = 1 Then
            If bCaracPanelVisible Then
                SetDataSponsorPanel(SponsorDataGrid.GetRowData(SponsorDataGrid.GetCurrentLigne))
                pSponsor.Show()
            End If
            pFiltreSponsor.Show()
        ElseIf TabControl.SelectedTab.TabIndex = 3 Then
            If bCaracPanelVisible Then
                SetDataTeamPanel(TeamDataGrid.GetRowData(TeamDataGrid.GetCurrentLigne))
                pTeam.Show()
            End If
            pFiltreTeam.Show()
        ElseIf TabControl.SelectedTab.TabIndex = 2 Then
            ' The race tab has no detail or filter panel, so the toggle button is hidden. The Show
            ' at the top of this handler brings it back on any other tab.
            bShowHideCarac.Hide()
        ElseIf TabControl.SelectedTab.TabIndex = 4 Then
            If bCaracPanelVisible Then
                SetDataStaffPanel(StaffDataGrid.GetRowData(StaffDataGrid.GetCurrentLigne))
                pStaff.Show()
            End If
            pFiltreStaff.Show()
        End If
        CyclingDatabaseEditor_Resize()
        ' Cleared on every tab click, so a row copied on one tab is not carried over to another
        ' tab's grid. CopyPaste then opens the popup at the smaller size (20 instead of 40).
        szCopyPaste = ""
    End Sub
#End Region
#Region "Sub ACTUALISE PANNEL"
    ''' <summary>
    ''' Met le panneau d'information coureur à jour avec les données du coureurs 
    ''' </summary>
    Private Sub GridCyclist_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCyclist.CurrentCellChanged
        'Vérifie que la position de la cellule courrante est sous le contrôle de la classe 
        If dgCyclist.CurrentRowIndex < CyclistDataGrid.iNumRowBinded Then
            'Recupere la ligne courrante et la répartie dans la panel de la fenetre 
            SetDataCyclistPanel(CyclistDataGrid.GetRowData(CyclistDataGrid.GetCurrentLigne))
        Else
            ' A row index at or past the bound rows (for example the grid's empty new-row line) is
            ' refused. The cursor is moved back to the last bound row once this change is over.
            MsgBox(MSG_CRITICALOPERATION, MsgBoxStyle.Critical)
            BeginInvoke(New MethodInvoker(Sub() dgCyclist.CurrentRowIndex = CyclistDataGrid.iNumRowBinded - 1))
        End If
    End Sub
    ''' <summary>
    ''' Same guard as the cyclist grid. A row index inside the bound rows refreshes the team panel;
    ''' any other index is refused and the cursor is moved back.
    ''' </summary>
    Private Sub GridTeam_CurrentCellChanged(ByVal sender As Object, _
                                                ByVal e As System.EventArgs) Handles dgTeam.CurrentCellChanged
        If dgTeam.CurrentRowIndex < TeamDataGrid.iNumRowBinded Then
            SetDataTeamPanel(TeamDataGrid.GetRowData(TeamDataGrid.GetCurrentLigne))
        Else
            MsgBox(MSG_CRITICALOPERATION, MsgBoxStyle.Critical)
            BeginInvoke(New MethodInvoker(Sub() dgTeam.CurrentRowIndex = TeamDataGrid.iNumRowBinded - 1))
        End If
    End Sub
    Private Sub GridSponsor_CurrentCellChanged(ByVal sender As Object, _
                                                ByVal e As System.EventArgs) Handles dgSponsor.CurrentCellChanged
        ' The same guard, using the sponsor grid's bound row count.
        If dgSponsor.CurrentRowIndex < SponsorDataGrid.iNumRowBinded Then
            SetDataSponsorPanel(SponsorDataGrid.GetRowData(SponsorDataGrid.GetCurrentLigne))
        Else
            MsgBox(MSG_CRITICALOPERATION, MsgBoxStyle.Critical)
            BeginInvoke(New MethodInvoker(Sub() dgSponsor.CurrentRowIndex = SponsorDataGrid.iNumRowBinded - 1))
        End If
    End Sub
    ''' <summary>
    ''' The race grid has no detail panel, so this handler only guards the row index. It compares
    ''' against iNumRow rather than a bound-row count.
    ''' </summary>
    Private Sub GridRace_CurrentCellChanged(ByVal sender As Object, _
                                                ByVal e As System.EventArgs) Handles dgRace.CurrentCellChanged
        If dgRace.CurrentRowIndex >= RaceDataGrid.iNumRow Then
            MsgBox(MSG_CRITICALOPERATION, MsgBoxStyle.Critical)
            BeginInvoke(New MethodInvoker(Sub() dgRace.CurrentRowIndex = RaceDataGrid.iNumRow - 1))
        End If
    End Sub
    ''' <summary>
    ''' Same guard for the staff grid, refreshing the staff panel on a valid row.
    ''' </summary>
    Private Sub GridStaff_CurrentCellChanged(ByVal sender As Object, _
                                                ByVal e As System.EventArgs) Handles dgStaff.CurrentCellChanged

        If dgStaff.CurrentRowIndex < StaffDataGrid.iNumRowBinded Then
            SetDataStaffPanel(StaffDataGrid.GetRowData(StaffDataGrid.GetCurrentLigne))
        Else
            MsgBox(MSG_CRITICALOPERATION, MsgBoxStyle.Critical)
            BeginInvoke(New MethodInvoker(Sub() dgStaff.CurrentRowIndex = StaffDataGrid.iNumRowData - 1))
        End If
    End Sub
    ' Each filter ends by binding the grid again. The panel then shows the grid's current row,
    ' unless the filter kept no row.
    Private Sub GridCyclist_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCyclist.DataSourceChanged
        If CyclistDataGrid.iNumRowBinded <> 0 Then SetDataCyclistPanel(CyclistDataGrid.GetRowData(CyclistDataGrid.GetCurrentLigne))
    End Sub
    Private Sub GridTeam_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgTeam.DataSourceChanged
        If TeamDataGrid.iNumRowBinded <> 0 Then SetDataTeamPanel(TeamDataGrid.GetRowData(TeamDataGrid.GetCurrentLigne))
    End Sub
    Private Sub GridSponsor_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgSponsor.DataSourceChanged
        If SponsorDataGrid.iNumRowBinded <> 0 Then SetDataSponsorPanel(SponsorDataGrid.GetRowData(SponsorDataGrid.GetCurrentLigne))
    End Sub
    Private Sub GridStaff_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgStaff.DataSourceChanged
        If StaffDataGrid.iNumRowBinded <> 0 Then SetDataStaffPanel(StaffDataGrid.GetRowData(StaffDataGrid.GetCurrentLigne))
    End Sub
#End Region
#Region "DISPATCHERS"
    ''' <summary>
    ''' The row must hold at least 27 fields (indices 0 to 26), or an index past the end throws,
    ''' since nothing here catches it. Field 0 is not shown. Each index read here matches the iPos
    ''' used by the write-back handlers below, so a change to one side needs the same change on the
    ''' other. Assigning Text can raise those TextChanged or SelectedIndexChanged handlers, which
    ''' then call ModifyDataWithPanel and set bNeedToSaveCyclistModif.
    ''' </summary>
    Private Sub SetDataCyclistPanel(ByVal Arg As String)
        ' Split does no trimming or quoting. An empty field becomes an empty string, and a ';'
        ' inside a value would shift every later field by one.
        Dim sztempRow() As String = Arg.Split(";"c)
        TbLastName.Text = sztempRow(1)
        TbFirstName.Text = sztempRow(2)
        CbCountry.Text = sztempRow(3)
        CbTeam.Text = sztempRow(4)

        ' Field 5 is skipped. The birth date is kept as three separate fields: day 6, month 7,
        ' year 8.
        cbBirthDay.Text = sztempRow(6)
        cbBirthMonth.Text = sztempRow(7)
        cbBirthYear.Text = sztempRow(8)

        TbAgeDecline.Text = sztempRow(9)
        NumericSize.Text = sztempRow(10)
        NumericPlaine.Text = sztempRow(11)
        NumericMontagne.Text = sztempRow(12)
        NumericValon.Text = sztempRow(13)
        NumericPave.Text = sztempRow(14)
        NumericCLM.Text = sztempRow(15)
        NumericSprint.Text = sztempRow(16)
        NumericAcceler.Text = sztempRow(17)
        NumericEndur.Text = sztempRow(18)
        NumericResist.Text = sztempRow(19)
        NumericRecup.Text = sztempRow(20)
        NumericBaroud.Text = sztempRow(21)
        NumericDescend.Text = sztempRow(22)
        NumericPot.Text = sztempRow(23)
        NumericLevel.Text = sztempRow(24)
        NumericLevelPoints.Text = sztempRow(25)
        CbExploded.Text = sztempRow(26)

    End Sub
    ''' <summary>
    ''' Unlike the other dispatchers, this one swallows any exception. A row shorter than 10 fields
    ''' fills the controls up to the first missing index, and the remaining controls keep the
    ''' previous row's values.
    ''' </summary>
    Private Sub SetDataTeamPanel(ByVal Arg As String)
        Dim sztempRow() As String = Arg.Split(";"c)
        Try
            tbTeamName.Text = sztempRow(1)
            tbAbrev.Text = sztempRow(2)
            tbName_Short.Text = sztempRow(3)
            CbTeamCountry.Text = sztempRow(4)
            CbTeamCountry_Adm.Text = sztempRow(5)
            CbDivision.Text = sztempRow(6)
            tbRankLastYear.Text = sztempRow(7)
            tbBudget.Text = sztempRow(8)
            tbMail.Text = sztempRow(9)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Needs at least 7 fields (indices 0 to 6). Field 0 is not shown, as in the other panels.
    ''' </summary>
    Private Sub SetDataSponsorPanel(ByVal Arg As String)
        Dim sztempRow() As String = Arg.Split(";"c)
        TbSponsorName.Text = sztempRow(1)
        CbSponsorCountry.Text = sztempRow(2)
        CbSponsorOtherCountry1.Text = sztempRow(3)
        CbSponsorOtherCountry2.Text = sztempRow(4)
        CbSponsorBudget.Text = sztempRow(5)
        CbBranche.Text = sztempRow(6)
    End Sub
    ''' <summary>
    ''' Fields 1 to 6 feed the controls, and field 8 drives the specialty. Field 7 is not read here.
    ''' </summary>
    Private Sub SetDataStaffPanel(ByVal Arg As String)
        Dim sztempRow() As String = Arg.Split(";"c)
        TbLastNameStaff.Text = sztempRow(1)
        TbFirstNameStaff.Text = sztempRow(2)
        CbCountryStaff.Text = sztempRow(3)
        cbRole.Text = sztempRow(4)
        cbFame.Text = sztempRow(5)
        ' When assigning the parsed value to Value throws, the catch clamps it: under 3 gives 3,
        ' anything else 10 (for example "1" gives 3 and "14" gives 10). A non-numeric field makes
        ' Integer.Parse throw again inside the catch, and that exception leaves this method.
        Try
            NumericCapability.Value = Integer.Parse(sztempRow(6))
        Catch ex As Exception
            If Integer.Parse(sztempRow(6)) < 3 Then
                NumericCapability.Value = 3
            Else
                NumericCapability.Value = 10
            End If
        End Try
        ' The specialty only applies when the fame field equals szTradMythique; otherwise the
        ' combo is emptied and disabled. Field 8 holds a 1-based index into szaListSpecialityName,
        ' and "0" means none. For example, "3" goes through Double to 3.0, minus 1 gives 2, and
        ' entry 2 is shown.
        If sztempRow(5) = szTradMythique Then
            If (sztempRow(8) = "0") Then
                cbSpecialite.Text = ""
            Else
                cbSpecialite.Text = szaListSpecialityName(CInt(CDbl(sztempRow(8)) - 1))
            End If
            cbSpecialite.Enabled = True
        Else
            cbSpecialite.Text = ""
            cbSpecialite.Enabled = False
        End If
    End Sub
#End Region
#Region "CopierColler"
    ''' <summary>
    ''' Ces cinq sous-programmes appellent la procedure qui fait apparaitre 
    '''  ou masque le panel de copie
    ''' </summary>

    Private Sub CopyPasteForCyclist(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgCyclist.MouseDown
        CopyPaste(e)
    End Sub
    Private Sub CopyPasteForTeam(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgTeam.MouseDown
        CopyPaste(e)
    End Sub
    Private Sub CopyPasteForSponsor(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgSponsor.MouseDown
        CopyPaste(e)
    End Sub
    Private Sub CopyPasteForRace(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgRace.MouseDown
        CopyPaste(e)
    End Sub
    Private Sub CopyPasteForStaff(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgStaff.MouseDown
        CopyPaste(e)
    End Sub
    ''' <summary>
    ''' Shared by all five grids' MouseDown handlers. A right-click calls SetMyParent and shows,
    ''' focuses and places the popup on every click. Any other button hides it.
    ''' </summary>
    Private Sub CopyPaste(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            FormCopyPaste.SetMyParent(Me)
            FormCopyPaste.Show()
            FormCopyPaste.Focus()
            ' The position is the form's desktop location plus the tab control's offset plus the
            ' mouse point, moved 15 pixels down. For example, a form at (100, 50), a tab control
            ' at (10, 30) and a click at (200, 40) give MoveTo(310, 135).
            FormCopyPaste.MoveTo(DesktopLocation.X + TabControl.Location.X + e.X, DesktopLocation.Y + TabControl.Location.Y + _
                e.Y + 15)
            ' The popup opens at height 20 while nothing is copied and at 40 once szCopyPaste
            ' holds a row.
            If szCopyPaste = "" Then
                FormCopyPaste.cpResize(20, 90)
            Else : FormCopyPaste.cpResize(40, 90)
            End If
        Else
            FormCopyPaste.Hide()
        End If
    End Sub
    ''' <summary>
    ''' Stores the whole current row text of the selected tab's grid. Any TabIndex outside 0 to 3
    ''' falls through to the staff grid.
    ''' </summary>
    Public Sub Copy()
        If TabControl.SelectedTab.TabIndex = 0 Then
            szCopyPaste = CyclistDataGrid.GetRowData(CyclistDataGrid.GetCurrentLigne)
        ElseIf TabControl.SelectedTab.TabIndex = 1 Then
            szCopyPaste = SponsorDataGrid.GetRowData(SponsorDataGrid.GetCurrentLigne)
        ElseIf TabControl.SelectedTab.TabIndex = 2 Then
            szCopyPaste = RaceDataGrid.GetRowData(RaceDataGrid.GetCurrentLigne)
        ElseIf TabControl.SelectedTab.TabIndex = 3 Then
            szCopyPaste = TeamDataGrid.GetRowData(TeamDataGrid.GetCurrentLigne)
        Else
            szCopyPaste = StaffDataGrid.GetRowData(StaffDataGrid.GetCurrentLigne)
        End If
    End Sub
    ''' <summary>
    ''' Writes the stored row text over the current row of the selected tab's grid. SetRowData takes
    ''' the line as a string, hence the CStr. After a tab click szCopyPaste is empty, and that empty
    ''' string is what gets passed.
    ''' </summary>
    Public Sub Paste()
        If TabControl.SelectedTab.TabIndex = 0 Then
            CyclistDataGrid.SetRowData(CStr(CyclistDataGrid.GetCurrentLigne), szCopyPaste)
        ElseIf TabControl.SelectedTab.TabIndex = 1 Then
            SponsorDataGrid.SetRowData(CStr(SponsorDataGrid.GetCurrentLigne), szCopyPaste)
        ElseIf TabControl.SelectedTab.TabIndex = 2 Then
            RaceDataGrid.SetRowData(CStr(RaceDataGrid.GetCurrentLigne), szCopyPaste)
        ElseIf TabControl.SelectedTab.TabIndex = 3 Then
            TeamDataGrid.SetRowData(CStr(TeamDataGrid.GetCurrentLigne), szCopyPaste)
        Else
            StaffDataGrid.SetRowData(CStr(StaffDataGrid.GetCurrentLigne), szCopyPaste)
        End If
    End Sub
#End Region
#Region "MISE A JOUR DES ZONES DE TEXT"

    ''' <summary>
    ''' Each write-back handler sends its control's text and a fixed field position to
    ''' ModifyDataWithPanel, then sets the entity's save flag. The flag is raised on every change,
    ''' including the ones caused by SetDataCyclistPanel filling the panel.
    ''' </summary>
    Private Sub TbLastName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbLastName.TextChanged
        Dim iPos As Integer = 1
        CyclistDataGrid.ModifyDataWithPanel(iPos, TbLastName.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    Private Sub TbFirstName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbFirstName.TextChanged
        Dim iPos As Integer = 2
        CyclistDataGrid.ModifyDataWithPanel(iPos, TbFirstName.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    ''' <summary>
    ''' Combo boxes use SelectedIndexChanged, so they write back when the selection changes rather
    ''' than on every text edit, as the text boxes do.
    ''' </summary>
    Private Sub CbTeam_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbTeam.SelectedIndexChanged
        Dim iPos As Integer = 4
        CyclistDataGrid.ModifyDataWithPanel(iPos, CbTeam.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    Private Sub CbCountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbCountry.SelectedIndexChanged
        Dim iPos As Integer = 3
        CyclistDataGrid.ModifyDataWithPanel(iPos, CbCountry.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    ''' <summary>
    ''' The birth date parts use TextChanged, so every keystroke in these combos writes to field 6,
    ''' 7 or 8.
    ''' </summary>
    Private Sub cbBirthDay_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbBirthDay.TextChanged
        Dim iPos As Integer = 6
        CyclistDataGrid.ModifyDataWithPanel(iPos, cbBirthDay.Text)
        bNeedToSaveCyclistModif = True
    End Sub
    Private Sub cbBirthMonth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbBirthMonth.TextChanged
        Dim iPos As Integer = 7
        CyclistDataGrid.ModifyDataWithPanel(iPos, cbBirthMonth.Text)
        bNeedToSaveCyclistModif = True
    End Sub
    Private Sub cbBirthYear_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbBirthYear.TextChanged
        Dim iPos As Integer = 8
        CyclistDataGrid.ModifyDataWithPanel(iPos, cbBirthYear.Text)
        bNeedToSaveCyclistModif = True

    End Sub
    Private Sub TbAgeDecline_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbAgeDecline.TextChanged
        Dim iPos As Integer = 9
        CyclistDataGrid.ModifyDataWithPanel(iPos, TbAgeDecline.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    Private Sub NumericSize_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericSize.TextChanged
        Dim iPos As Integer = 10
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericSize.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    Private Sub NumericPlaine_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericPlaine.TextChanged
        Dim iPos As Integer = 11
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericPlaine.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    Private Sub NumericMontagne_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericMontagne.TextChanged
        Dim iPos As Integer = 12
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericMontagne.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    Private Sub NumericValon_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericValon.TextChanged
        Dim iPos As Integer = 13
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericValon.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    Private Sub NumericPave_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericPave.TextChanged
        Dim iPos As Integer = 14
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericPave.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    Private Sub NumericCLM_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericCLM.TextChanged
        Dim iPos As Integer = 15
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericCLM.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    Private Sub NumericSprint_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericSprint.TextChanged
        Dim iPos As Integer = 16
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericSprint.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    Private Sub NumericAcceler_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericAcceler.TextChanged
        Dim iPos As Integer = 17
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericAcceler.Text)
        bNeedToSaveCyclistModif = True
    End Sub
    Private Sub NumericEndur_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericEndur.TextChanged
        Dim iPos As Integer = 18
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericEndur.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    Private Sub NumericResist_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericResist.TextChanged
        Dim iPos As Integer = 19
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericResist.Text)
        bNeedToSaveCyclistModif = True
    End Sub
    Private Sub NumericRecup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericRecup.TextChanged
        Dim iPos As Integer = 20
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericRecup.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    Private Sub NumericBaroud_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericBaroud.TextChanged
        Dim iPos As Integer = 21
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericBaroud.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    Private Sub NumericDescend_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericDescend.TextChanged
        Dim iPos As Integer = 22
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericDescend.Text)
        bNeedToSaveCyclistModif = True
    End Sub

    Private Sub NumericPot_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericPot.TextChanged
        Dim iPos As Integer = 23
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericPot.Text)
        bNeedToSaveCyclistModif = True

    End Sub

    Private Sub NumericLevel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericLevel.TextChanged
        Dim iPos As Integer = 24
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericLevel.Text)

        bNeedToSaveCyclistModif = True
    End Sub

    Private Sub NumericLevelPoints_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericLevelPoints.TextChanged
        Dim iPos As Integer = 25
        CyclistDataGrid.ModifyDataWithPanel(iPos, NumericLevelPoints.Text)

        bNeedToSaveCyclistModif = True
    End Sub

    ''' <summary>
    ''' Field 26 is the last one SetDataCyclistPanel reads.
    ''' </summary>
    Private Sub CbExploded_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbExploded.SelectedIndexChanged
        Dim iPos As Integer = 26
        CyclistDataGrid.ModifyDataWithPanel(iPos, CbExploded.Text)
        bNeedToSaveCyclistModif = True

    End Sub

    ''' <summary>
    ''' The team handlers write positions 1 to 9, the same indices SetDataTeamPanel reads, and set
    ''' bNeedToSaveTeamModif.
    ''' </summary>
    Private Sub TbTeamName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbTeamName.TextChanged
        Dim iPos As Integer = 1
        TeamDataGrid.ModifyDataWithPanel(iPos, tbTeamName.Text)

        bNeedToSaveTeamModif = True
    End Sub
    Private Sub TbAbrev_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAbrev.TextChanged
        Dim iPos As Integer = 2
        TeamDataGrid.ModifyDataWithPanel(iPos, tbAbrev.Text)
        bNeedToSaveTeamModif = True
    End Sub

    Private Sub TbName_Short_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbName_Short.TextChanged
        Dim iPos As Integer = 3
        TeamDataGrid.ModifyDataWithPanel(iPos, tbName_Short.Text)
        bNeedToSaveTeamModif = True
    End Sub

    Private Sub CbTeamCountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbTeamCountry.SelectedIndexChanged
        Dim iPos As Integer = 4
        TeamDataGrid.ModifyDataWithPanel(iPos, CbTeamCountry.Text)
        bNeedToSaveTeamModif = True
    End Sub
    Private Sub CbTeamCountry_Adm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbTeamCountry_Adm.SelectedIndexChanged
        Dim iPos As Integer = 5
        TeamDataGrid.ModifyDataWithPanel(iPos, CbTeamCountry_Adm.Text)
        bNeedToSaveTeamModif = True
    End Sub

    Private Sub CBDivision_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbDivision.SelectedIndexChanged
        Dim iPos As Integer = 6
        TeamDataGrid.ModifyDataWithPanel(iPos, CbDivision.Text)
        bNeedToSaveTeamModif = True
    End Sub
    Private Sub TbRankLastYear_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRankLastYear.TextChanged
        Dim iPos As Integer = 7
        TeamDataGrid.ModifyDataWithPanel(iPos, tbRankLastYear.Text)
        bNeedToSaveTeamModif = True
    End Sub
    Private Sub TbBudget_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBudget.TextChanged
        Dim iPos As Integer = 8
        TeamDataGrid.ModifyDataWithPanel(iPos, tbBudget.Text)
        bNeedToSaveTeamModif = True
    End Sub
    Private Sub TbMail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMail.TextChanged
        Dim iPos As Integer = 9
        TeamDataGrid.ModifyDataWithPanel(iPos, tbMail.Text)
        bNeedToSaveTeamModif = True
    End Sub

    ''' <summary>
    ''' The sponsor handlers write positions 1 to 6, matching SetDataSponsorPanel, and set
    ''' bNeedToSaveSponsorModif.
    ''' </summary>
    Private Sub TbSponsorName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbSponsorName.TextChanged
        Dim iPos As Integer = 1
        SponsorDataGrid.ModifyDataWithPanel(iPos, TbSponsorName.Text)
        bNeedToSaveSponsorModif = True
    End Sub

    Private Sub CbSponsorCountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbSponsorCountry.SelectedIndexChanged
        Dim iPos As Integer = 2
        SponsorDataGrid.ModifyDataWithPanel(iPos, CbSponsorCountry.Text)
        bNeedToSaveSponsorModif = True
    End Sub
    Private Sub CbSponsorOtherCountry1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbSponsorOtherCountry1.SelectedIndexChanged
        Dim iPos As Integer = 3
        SponsorDataGrid.ModifyDataWithPanel(iPos, CbSponsorOtherCountry1.Text)
        bNeedToSaveSponsorModif = True
    End Sub
    Private Sub CbSponsorOtherCountry2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbSponsorOtherCountry2.SelectedIndexChanged
        Dim iPos As Integer = 4
        SponsorDataGrid.ModifyDataWithPanel(iPos, CbSponsorOtherCountry2.Text)
        bNeedToSaveSponsorModif = True
    End Sub
    Private Sub CbSponsorBudget_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbSponsorBudget.SelectedIndexChanged
        Dim iPos As Integer = 5
        SponsorDataGrid.ModifyDataWithPanel(iPos, CbSponsorBudget.Text)
        bNeedToSaveSponsorModif = True
    End Sub
    Private Sub CbBranche_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBranche.SelectedIndexChanged
        Dim iPos As Integer = 6
        SponsorDataGrid.ModifyDataWithPanel(iPos, CbBranche.Text)
        bNeedToSaveSponsorModif = True
    End Sub
#End Region
#Region "Get string from database"
    ''' <summary>
    ''' Produces szaListTeamName and szaListTeamKey as parallel arrays: entry i of one belongs with
    ''' entry i of the other, both after loading and after the sort. The first file line is skipped
    ''' as a header. Each later line gives the key from column 0 and the name from column 1.
    ''' </summary>
    Private Sub LoadListTeam()
        Dim k, l As Integer
        Dim bisFirstLine As Boolean = True
        Dim index As Integer = FreeFile()
        Dim szTempLine As String
        Dim sztabTemp() As String
        Dim sztempswap As String
        Try
            ' The path is built from the current working directory, not the executable's folder.
            ' If FileOpen throws, the catch runs before the arrays are reset, so they keep
            ' whatever they held before.
            FileOpen(index, Environment.CurrentDirectory + "\CSV\Team.csv", OpenMode.Input, OpenAccess.Read, OpenShare.Default)
            szaListTeamName = New String() {}
            szaListTeamKey = New String() {}
            ReDim Preserve szaListTeamName(UBound(szaListTeamName) + 1)
            ' The "-" entry and its key are added once the file is open. The lists therefore
            ' always hold at least this entry, even when no line can be read.
            szaListTeamName(UBound(szaListTeamName)) = "-"
            ReDim Preserve szaListTeamKey(UBound(szaListTeamKey) + 1)
            ' The "-" entry takes the key "61".
            szaListTeamKey(UBound(szaListTeamKey)) = "61"
            While Not EOF(index)
                szTempLine = LineInput(index)
                If bisFirstLine Then
                    bisFirstLine = False
                Else
                    sztabTemp = szTempLine.Split(";"c)
                    ReDim Preserve szaListTeamName(UBound(szaListTeamName) + 1)
                    ' A line without a ';' throws here, after the name slot has grown but before
                    ' the key is stored. The catch below then trims the name array back.
                    szaListTeamName(UBound(szaListTeamName)) = sztabTemp(1)
                    ReDim Preserve szaListTeamKey(UBound(szaListTeamKey) + 1)
                    szaListTeamKey(UBound(szaListTeamKey)) = sztabTemp(0)

                End If
            End While
            ' The catch below closes the file too when a line fails.
            FileClose(index)

        Catch ex As Exception
            ' Reading stops at the first failing line, so no later line is loaded.
            FileClose(index)
            ' A line that failed after its name slot was added leaves no key for it.
            ReDim Preserve szaListTeamName(UBound(szaListTeamKey))
        End Try
        ' Exchange sort: for each k, every later index l, taken from the end down to k, is
        ' compared, and the pair is swapped when name(k) > name(l), which leaves the smallest
        ' remaining name at k. Keys are swapped alongside to keep the pairs aligned. String ">"
        ' follows the project's Option Compare setting. Under binary comparison, ["-", "Bora",
        ' "Astana"] becomes ["-", "Astana", "Bora"], and "-" stays first because its character
        ' code is below the letters.
        For k = 0 To UBound(szaListTeamName) - 1
            For l = UBound(szaListTeamName) To k Step -1
                If szaListTeamName(k) > szaListTeamName(l) Then
                    sztempswap = szaListTeamName(k)
                    szaListTeamName(k) = szaListTeamName(l)
                    szaListTeamName(l) = sztempswap
                    sztempswap = szaListTeamKey(k)
                    szaListTeamKey(k) = szaListTeamKey(l)
                    szaListTeamKey(l) = sztempswap
                End If
            Next
        Next
    End Sub
#End Region
End Class
