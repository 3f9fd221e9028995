' Declares, as Friend WithEvents fields of a Windows Forms form, the controls for editing cyclist,
' team and sponsor records: numeric up-downs and text boxes for a cyclist's values, text and combo
' boxes for team and sponsor details, filter panels with a check box, field combo and value text
' box, data grids for cyclists and races, and edit, explore and save buttons. Each field is
' Nothing until a control is assigned to it. Because of WithEvents, that assignment connects any
' method declared with a Handles clause on the field, and assigning another control moves those
' handlers to the new one.
Partial Public Class CyclingDatabaseEditor
    Inherits System.Windows.Forms.Form


#Region " Déclaration des contrôles"


    Friend WithEvents NumericDescend As System.Windows.Forms.NumericUpDown
    Friend WithEvents LbTradExploded As System.Windows.Forms.Label
    Friend WithEvents CbExploded As System.Windows.Forms.ComboBox
    Friend WithEvents NumericLevelPoints As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericLevel As System.Windows.Forms.NumericUpDown
    Friend WithEvents LbTradLevel As System.Windows.Forms.Label
    Friend WithEvents LbTradLevelPoints As System.Windows.Forms.Label
    Friend WithEvents GbTradCaracSup As System.Windows.Forms.GroupBox
    Friend WithEvents pCommandes As System.Windows.Forms.Panel
    Friend WithEvents bShowHideCommandes As System.Windows.Forms.Button
    Friend WithEvents bShowHideCarac As System.Windows.Forms.Button
    Friend WithEvents pCyclist As System.Windows.Forms.Panel
    Friend WithEvents pTeam As System.Windows.Forms.Panel
    Friend WithEvents tbTeamName As System.Windows.Forms.TextBox
    Friend WithEvents LbTradTeamName As System.Windows.Forms.Label
    Friend WithEvents LbTradAbrev As System.Windows.Forms.Label
    Friend WithEvents LbTradName_Short As System.Windows.Forms.Label
    Friend WithEvents LbTradTeamCountry As System.Windows.Forms.Label
    Friend WithEvents LbTradTeamCountry_Adm As System.Windows.Forms.Label
    Friend WithEvents LbTradMail As System.Windows.Forms.Label
    Friend WithEvents LbTradBudget As System.Windows.Forms.Label
    Friend WithEvents LbTradRankLastYear As System.Windows.Forms.Label
    Friend WithEvents LbTradDivision As System.Windows.Forms.Label
    Friend WithEvents tbMail As System.Windows.Forms.TextBox
    Friend WithEvents tbBudget As System.Windows.Forms.TextBox
    Friend WithEvents tbRankLastYear As System.Windows.Forms.TextBox
    Friend WithEvents tbName_Short As System.Windows.Forms.TextBox
    Friend WithEvents tbAbrev As System.Windows.Forms.TextBox
    Friend WithEvents lbTradBranche As System.Windows.Forms.Label
    Friend WithEvents Race As System.Windows.Forms.TabPage
    Friend WithEvents dgRace As System.Windows.Forms.DataGrid
    Friend WithEvents TbFirstName As System.Windows.Forms.TextBox
    Friend WithEvents CbTeamCountry As System.Windows.Forms.ComboBox
    Friend WithEvents CbTeamCountry_Adm As System.Windows.Forms.ComboBox
    Friend WithEvents CbDivision As System.Windows.Forms.ComboBox
    Friend WithEvents CbSponsorOtherCountry2 As System.Windows.Forms.ComboBox
    Friend WithEvents CbSponsorOtherCountry1 As System.Windows.Forms.ComboBox
    Friend WithEvents CbSponsorCountry As System.Windows.Forms.ComboBox
    Friend WithEvents LbTradSponsorBudbet As System.Windows.Forms.Label
    Friend WithEvents LbtradAutrePays2 As System.Windows.Forms.Label
    Friend WithEvents lbTradAutrePays1 As System.Windows.Forms.Label
    Friend WithEvents lbTradPays As System.Windows.Forms.Label
    Friend WithEvents TbSponsorName As System.Windows.Forms.TextBox
    Friend WithEvents lbTradName As System.Windows.Forms.Label
    Friend WithEvents pSponsor As System.Windows.Forms.Panel
    Friend WithEvents CbSponsorBudget As System.Windows.Forms.ComboBox
    Friend WithEvents CbBranche As System.Windows.Forms.ComboBox
    Friend WithEvents bExplore As System.Windows.Forms.Button
    Friend WithEvents bEdit As System.Windows.Forms.Button
    Friend WithEvents bSaveExcel As System.Windows.Forms.Button
    Friend WithEvents bEditOpenOffice As System.Windows.Forms.Button
    Friend WithEvents bSaveOpenOffice As System.Windows.Forms.Button
    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents pFiltreCyclist As System.Windows.Forms.Panel
    Friend WithEvents cbFiltreCyclist As System.Windows.Forms.CheckBox
    Friend WithEvents cbChampsCyclist As System.Windows.Forms.ComboBox
    Friend WithEvents tbValeurCyclist As System.Windows.Forms.TextBox
    Friend WithEvents pFiltreSponsor As System.Windows.Forms.Panel
    Friend WithEvents tbValeurSponsor As System.Windows.Forms.TextBox

    Friend WithEvents dgCyclist As System.Windows.Forms.DataGrid
    Friend WithEvents GbTradCyclist As System.Windows.Forms.GroupBox
    Friend WithEvents GbTradCarac As System.Windows.Forms.GroupBox
    Friend WithEvents TbLastName As System.Windows.Forms.TextBox
    Friend WithEvents TbAgeDecline As System.Windows.Forms.TextBox
    Friend WithEvents CbTeam As System.Windows.Forms.ComboBox
    Friend WithEvents CbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents NumericSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericPlaine As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericMontagne As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericValon As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericPave As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericCLM As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericSprint As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericAcceler As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericEndur As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericResist As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericRecup As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericBaroud As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericPot As System.Windows.Forms.NumericUpDown

#End Region

End Class
