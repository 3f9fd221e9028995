Partial Public Class CyclingDatabaseEditor
    Inherits System.Windows.Forms.Form

#Region " Déclaration des variables"

    ''' <summary>
    ''' Every field here is WithEvents, so assigning a different control to one moves its
    ''' Handles-clause handlers onto the new control, and setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Its entries are the sponsor header fields after column 0, so entry 0 is header column 1. A
    ''' new selection saves pending sponsor grid edits before it refilters.
    ''' </summary>
    Friend WithEvents cbChampsSponsor As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Checking it applies the sponsor filter and disables cbLanguage. Unchecking it refilters with
    ''' field 0 and an empty value, and cbLanguage comes back only when the other three filters are
    ''' also unchecked.
    ''' </summary>
    Friend WithEvents cbFiltreSponsor As System.Windows.Forms.CheckBox
    Friend WithEvents pFiltreTeam As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each keystroke saves pending team edits and refilters, but only once the team grid exists.
    ''' It is shown or hidden with cbChampsTeam's enabled state only while a field is selected.
    ''' </summary>
    Friend WithEvents tbValeurTeam As System.Windows.Forms.TextBox
    ''' <summary>
    ''' It offers every team header field except column 0. For example, a four-field header gives
    ''' three entries.
    ''' </summary>
    Friend WithEvents cbChampsTeam As System.Windows.Forms.ComboBox
    Friend WithEvents cbFiltreTeam As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Its SelectedIndex is passed as the third filter argument for every cyclist field, text or
    ''' numeric. It is visible only while cyclist fields 7 to 24 are selected.
    ''' </summary>
    Friend WithEvents cbComparateur As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' It is read only for cyclist fields 7 to 24. Each value change saves pending cyclist edits
    ''' and refilters through FiltreTableCarac.
    ''' </summary>
    Friend WithEvents NumericCarac As System.Windows.Forms.NumericUpDown
    Friend WithEvents Staff As System.Windows.Forms.TabPage
    ''' <summary>
    ''' These are the older DataGrid control, not DataGridView, so row access goes through its own
    ''' members such as CurrentRowIndex.
    ''' </summary>
    Friend WithEvents dgStaff As System.Windows.Forms.DataGrid
    Friend WithEvents gbFiltreSponsor As System.Windows.Forms.GroupBox
    Friend WithEvents gbFiltreTeam As System.Windows.Forms.GroupBox
    Friend WithEvents gbFiltreCyclist As System.Windows.Forms.GroupBox
    Friend WithEvents gbFiltreStaff As System.Windows.Forms.GroupBox
    Friend WithEvents tbValeurStaff As System.Windows.Forms.TextBox
    ''' <summary>
    ''' It drops both the first and the last staff header field. For example, a five-field header
    ''' gives three entries, from columns 1 to 3.
    ''' </summary>
    Friend WithEvents cbChampsStaff As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' It follows the same rules as cbFiltreSponsor: pending staff edits are saved first, and
    ''' cbLanguage returns only when all four filters are unchecked.
    ''' </summary>
    Friend WithEvents cbFiltreStaff As System.Windows.Forms.CheckBox
    Friend WithEvents pFiltreStaff As System.Windows.Forms.Panel
    Friend WithEvents gbStaff As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Every TextChanged, including one from setting Text in code, writes into column 1 of the
    ''' staff grid and marks staff edits as pending.
    ''' </summary>
    Friend WithEvents TbLastNameStaff As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Every TextChanged writes into column 2 of the staff grid and sets the staff save flag.
    ''' </summary>
    Friend WithEvents TbFirstNameStaff As System.Windows.Forms.TextBox
    Friend WithEvents LbTradFirstNameStaff As System.Windows.Forms.Label
    ''' <summary>
    ''' A selection change writes the shown country text, not its key, into column 3 of the staff
    ''' grid.
    ''' </summary>
    Friend WithEvents CbCountryStaff As System.Windows.Forms.ComboBox
    Friend WithEvents LbTradCountryStaff As System.Windows.Forms.Label
    Friend WithEvents cbRole As System.Windows.Forms.ComboBox
    Friend WithEvents lbTradRole As System.Windows.Forms.Label
    Friend WithEvents cbFame As System.Windows.Forms.ComboBox
    Friend WithEvents lbTradFame As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal clamped to Minimum and Maximum, and assigning a value
    ''' outside that range throws ArgumentOutOfRangeException rather than clamping.
    ''' </summary>
    Friend WithEvents NumericCapability As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbTradCapability As System.Windows.Forms.Label
    Friend WithEvents gbTeam As System.Windows.Forms.GroupBox
    Friend WithEvents gbSponsor As System.Windows.Forms.GroupBox
    Friend WithEvents pStaff As System.Windows.Forms.Panel
    Friend WithEvents lbSpecialite As System.Windows.Forms.Label
    Friend WithEvents Team As System.Windows.Forms.TabPage
    Friend WithEvents Sponsor As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A mouse press here sets bNeedToSaveTeamModif, so the next team filter, field or text change
    ''' saves first.
    ''' </summary>
    Friend WithEvents dgTeam As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' A mouse press here marks sponsor edits as pending in the same way as dgTeam.
    ''' </summary>
    Friend WithEvents dgSponsor As System.Windows.Forms.DataGrid
    Friend WithEvents cbSpecialite As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The birth date is split across three independent combo boxes, so no single control enforces
    ''' a valid calendar date.
    ''' </summary>
    Friend WithEvents cbBirthDay As System.Windows.Forms.ComboBox
    Friend WithEvents cbBirthMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cbBirthYear As System.Windows.Forms.ComboBox
    Friend WithEvents lTradFormat As System.Windows.Forms.Label

    Friend WithEvents LbTradYear As System.Windows.Forms.Label
    Friend WithEvents LbTragAgeDecline As System.Windows.Forms.Label
    Friend WithEvents LbTradTeam As System.Windows.Forms.Label
    Friend WithEvents LbTradFirstName As System.Windows.Forms.Label
    Friend WithEvents LbTradBirthDay As System.Windows.Forms.Label
    Friend WithEvents LdTradCm As System.Windows.Forms.Label
    Friend WithEvents LbTrabSize As System.Windows.Forms.Label
    Friend WithEvents LbTradCountry As System.Windows.Forms.Label
    Friend WithEvents LbTradRecup As System.Windows.Forms.Label
    Friend WithEvents LbTradResis As System.Windows.Forms.Label
    Friend WithEvents LbTradEndur As System.Windows.Forms.Label
    Friend WithEvents LbTradAcceler As System.Windows.Forms.Label
    Friend WithEvents LbTradPave As System.Windows.Forms.Label
    Friend WithEvents LdTradMontagne As System.Windows.Forms.Label
    Friend WithEvents LbTradPlaine As System.Windows.Forms.Label
    Friend WithEvents LbTradSprint As System.Windows.Forms.Label
    Friend WithEvents LbTradCLM As System.Windows.Forms.Label
    Friend WithEvents LdTradValon As System.Windows.Forms.Label
    Friend WithEvents LbTradBaroud As System.Windows.Forms.Label
    Friend WithEvents LbTradDescend As System.Windows.Forms.Label
    Friend WithEvents LbTradPot As System.Windows.Forms.Label
    Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents bEditExcel As System.Windows.Forms.Button
    Friend WithEvents bSuppr As System.Windows.Forms.Button
    Friend WithEvents bRename As System.Windows.Forms.Button
    Friend WithEvents bRefresh As System.Windows.Forms.Button
    Private components As System.ComponentModel.IContainer

#End Region

End Class
