Imports System.ComponentModel
Imports System.Data.OleDb

Partial Public Class CyclingDatabaseEditor
    Inherits System.Windows.Forms.Form

    Private bNeedToSaveStaffModif As Boolean
    Private szTradMythique As String
    Private StaffDataGrid As DataGridStaff

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        ' The grids exist before InitializeComponent, whose text settings already fire the
        ' panel handlers that write through them.
        CyclistDataGrid = New DataGridCyclist
        TeamDataGrid = New DataGridTeam
        SponsorDataGrid = New DataGridSponsor
        RaceDataGrid = New DataGridRace
        StaffDataGrid = New DataGridStaff

        InitializeComponent()

        ' Under Mono a DataGrid takes a current row only once it has a handle, which the grids of
        ' the tabs not shown yet would lack when a reload or a new language renames their cells.
        For Each grid As DataGrid In New DataGrid() {dgCyclist, dgTeam, dgSponsor, dgRace, dgStaff}
            grid.Handle.ToString()
        Next

        toolTip = New System.Windows.Forms.ToolTip(components)
        szaListDB = New String() {}
        szaListDir = New String() {}
        szaListlanguage = New String() {}
        ' Released layout: exporter, language files and config.cde in the current folder.
        bStandAlone = True
        bCaracPanelVisible = True
        bCommandePanelVisible = True
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

    Private Sub CbRoleStaff_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRole.SelectedIndexChanged

        StaffDataGrid.ModifyDataWithPanel(4, cbRole.Text)
        bNeedToSaveStaffModif = True

    End Sub

    Private Sub CbFameStaff_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFame.SelectedIndexChanged

        StaffDataGrid.ModifyDataWithPanel(5, cbFame.Text)
        bNeedToSaveStaffModif = True

    End Sub

    Private Sub NumericCapability_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericCapability.TextChanged

        ' TextChanged fires on each text edit, so typing a number can write the row several times.
        StaffDataGrid.ModifyDataWithPanel(6, NumericCapability.Text)
        bNeedToSaveStaffModif = True

    End Sub

    Private Sub cbSpecialite_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSpecialite.TextChanged
        ' A specialty is written only when the fame text matches szTradMythique; for any other
        ' fame the edit is ignored and the data is not marked unsaved.
        If (cbFame.Text = szTradMythique) Then
            If (cbSpecialite.Text <> "") Then
                ' SelectedIndex is zero-based, so the first specialty is stored as "1", leaving 0
                ' free to mean an empty entry.
                StaffDataGrid.ModifySpecialiteWithPanel(CStr(cbSpecialite.SelectedIndex + 1))
            Else
                StaffDataGrid.ModifySpecialiteWithPanel("0")
            End If
            bNeedToSaveStaffModif = True
        End If
    End Sub
End Class
