' Loads a table of cyclists from a semicolon-separated CSV file, shows it in a Windows Forms
' DataGrid, and writes it back. LoadTable fills dtCyclistData, the full in-memory table.
' FiltreTable or FiltreTableCarac copies the matching rows into dtCyclistToBind, which is the
' table bound to the grid. Grid edits go back into the full table through SaveModif, and grid
' deletions go back through the RowDeleting handler; SaveTable then writes the full table to the
' file. CreateCyclistStyle must be called first: it supplies the team and country lookup lists
' that loading needs, and it sets the column index fields that saving and filtering read rows by.
Option Explicit On 

Imports System.IO
Imports System.Data
Imports System.Windows.Forms

Public Class DataGridCyclist
    ''' <summary>
    ''' Set only by CreateCyclistStyle and returned by IsCreated, so callers can see whether the
    ''' grid style and lookup lists are in place before they load or filter.
    ''' </summary>
    Dim bCreated As Boolean = False
    Dim bCyclistFiltreExisting As Boolean = False
    ''' <summary>
    ''' iNumRowData counts the rows loaded from the file. iNumRowBinded counts the rows copied by
    ''' the last filter, less those deleted in the grid, and bounds SaveModif.
    ''' </summary>
    Public iNumRowData As Integer = 0
    Public iNumRowBinded As Integer = 0
    ''' <summary>
    ''' ID of the last data line LoadTable read, taken in file order rather than as the largest ID.
    ''' Each filter uses it to seed the ID column of the bound table for rows added in the grid.
    ''' </summary>
    Dim iLastIdLoad As Integer = 0

''' <summary>
''' Parallel arrays: the name at index i belongs to the key at index i. The CSV file stores keys,
''' while the table and the grid combo boxes hold names. The FindIndexIn… functions turn one into
''' the other by position, so both arrays of a pair must have the same length and order.
''' </summary>
Dim szaListTeamName() As String = {}
Dim szaListTeamKey() As String = {}
Dim szaListCountryName() As String = {}
Dim szaListCountryKey() As String = {}
''' <summary>
''' Fixed choices for the Level and Potentiel combo columns. They only fill the drop-down lists;
''' nothing in this class checks the values typed into those cells against them.
''' </summary>
Dim szaListLevel() As String = {"1", "2", "3", "4"}
Dim szaListSensitivity() As String = {"1", "2", "3"}
Dim szaListPotentiel() As String = {"1", "2", "3", "4", "5", "6", "7", "8"}
''' <summary>
''' Combo box of the Exploded column. It is kept as a field, unlike the other combos, because
''' RenameColumn replaces its two items with translated words.
''' </summary>
Dim cbYesNo As ComboBox

''' <summary>
''' Tooltip texts for the temperature and weather text-box columns. They stay Nothing until
''' RenameTemperatures or RenameWeather sets them and reapplies them to the controls.
''' </summary>
Dim szListTemperatures As String
Dim szListWeather As String

''' <summary>
''' Words stored in the Exploded column in place of the file's 1 or 0. LoadTable writes them,
''' SaveTable compares against szTradYes to write 1 back, and RenameColumn replaces both words.
''' </summary>
Dim szTradYes As String = "Yes"
Dim szTradNo As String = "No"
Dim tbTempFavo, tbTempDeteste, tbMeteoFavo, tbMeteoDeteste As TextBox
Dim toolTip As New ToolTip

Dim dgCyclist As DataGrid
''' <summary>
''' dtCyclistData holds every row loaded from the file and is the only table SaveTable writes.
''' dtCyclistToBind is rebuilt by each filter call and is the table the grid edits.
''' </summary>
Dim dtCyclistData As DataTable
Dim dtCyclistToBind As DataTable
''' <summary>
''' A new DataSet is made by LoadTable and by each filter call, each holding one table named
''' "Cyclist". The grid is bound to whichever set was made last, so after a filter it shows
''' dtCyclistToBind.
''' </summary>
Dim myDataSet As DataSet
Dim gridStyle As DataGridTableStyle

''' <summary>
''' Ordinal positions of the grid columns, set in CreateDataGridStyle to 0 through 36. SaveTable and
''' the filters use them to index rows of dtCyclistData by position, so they hold only while
''' LoadTable adds its columns in the same order as the style adds its column styles.
''' </summary>
Dim iIdentifiant, iLastName, iFirstName, iCountry, iTeam, iPhoto As Integer
Dim iBirth_Day, iBirth_Month, iBirth_Year, iAge_Decline, iSize As Integer
Dim iPlain, iMountain, iHill, iCobble, iTime_Trial, iSprint, iAcceleration As Integer
Dim iEndurance, iResistance, iRecuperation, iBaroudeur, iDownhilling As Integer
Dim iPotentiel, iLevel, iLevel_Points, iExploded As Integer
Dim iNational_Champion, iNational_ITT_Champion, iIs_World_Champion, iIs_World_ITT_Champion As Integer
Dim iWas_World_Champion, iWas_National_Champion As Integer
Dim iTemp_Favo, iTemp_Deteste, iMeteo_Favo, iMeteo_Deteste As Integer

''' <summary>
''' Number of fields in one cyclist record: 37, one for each column. SetRowData and SetColumnWidth
''' require exactly this many semicolon-separated parts. RenameColumn requires two more, for the Yes
''' and No words.
''' </summary>
Dim iNbChamp As Integer = 37

''' <summary>
''' Entry point. It stores the grid and the four lookup arrays, then builds the column styles. It
''' must run before LoadTable, which looks up names in these arrays, and before SaveTable or any
''' filter, which read rows through the index fields that CreateDataGridStyle sets.
''' </summary>
Public Sub CreateCyclistStyle(ByVal _dgCyclist As DataGrid, ByVal _ListTeamName() As String, ByVal _ListTeamKey() As String, ByVal _ListCountryName() As String, ByVal _ListCountryKey() As String)
    bCreated = True
    dgCyclist = _dgCyclist
    szaListTeamName = _ListTeamName
    szaListTeamKey = _ListTeamKey
    szaListCountryName = _ListCountryName
    szaListCountryKey = _ListCountryKey
    CreateDataGridStyle()
End Sub


''' <summary>
''' Builds one DataGridTableStyle with a column style per table column, in table order, and records
''' each position in its i… field. Country, Team, Potentiel, Level and Exploded get combo boxes, the
''' six champion flags get check boxes, and the four temperature and weather fields get text boxes
''' with tooltips.
''' </summary>
Private Sub CreateDataGridStyle()
    Dim cbLevel As ComboBox
    Dim cbPotentiel As ComboBox
    Dim cbCountry As ComboBox
    Dim cbTeam As ComboBox

    gridStyle = New DataGridTableStyle
    ' The grid applies a table style only when its MappingName equals the name of the bound table.
    ' LoadTable and both filters name their table "Cyclist" for this reason.
    gridStyle.MappingName = "Cyclist"
    Try
        ' Removes a style left by an earlier call so that calling this again does not stack a
        ' second style. On a grid with no styles, RemoveAt throws, and the empty Catch lets
        ' creation go on.
        dgCyclist.TableStyles.RemoveAt(0)
    Catch ex As System.Exception
    End Try

    Dim ic_ID As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_ID.MappingName = "ID Cyclist"
    gridStyle.GridColumnStyles.Add(ic_ID)
    ' Each index below is the position of the column style just added; the count goes up by one
    ' per column, from 0 here to 36 for the last column.
    iIdentifiant = 0

    Dim ic_LastName As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_LastName.MappingName = "ID LastName"
    gridStyle.GridColumnStyles.Add(ic_LastName)
    iLastName = 1

    Dim ic_FirstName As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_FirstName.MappingName = "ID FirstName"
    gridStyle.GridColumnStyles.Add(ic_FirstName)
    iFirstName = 2

    ' DataGridControlColumn hosts an editing control of the given type. Its InnerControl is cast
    ' back to a ComboBox so the drop-down list can be filled. The country list holds names,
    ' matching what LoadTable puts in the table.
    Dim ic_Country As DataGridControlColumn = New DataGridControlColumn(GetType(ComboBox), "Text", "", 120, 22, 22)
    ic_Country.MappingName = "ID Country"
    gridStyle.GridColumnStyles.Add(ic_Country)
    iCountry = 3
    cbCountry = DirectCast(ic_Country.InnerControl, ComboBox)
    cbCountry.Items.AddRange(szaListCountryName)

    Dim ic_Team As DataGridControlColumn = New DataGridControlColumn(GetType(ComboBox), "Text", "", 120, 22, 22)
    ic_Team.MappingName = "ID Team"
    gridStyle.GridColumnStyles.Add(ic_Team)
    iTeam = 4
    cbTeam = DirectCast(ic_Team.InnerControl, ComboBox)
    cbTeam.Items.AddRange(szaListTeamName)

    Dim ic_Photo As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Photo.MappingName = "ID Photo"
    gridStyle.GridColumnStyles.Add(ic_Photo)
    iPhoto = 5

    Dim ic_Birth_Day As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Birth_Day.MappingName = "ID Birth Day"
    gridStyle.GridColumnStyles.Add(ic_Birth_Day)
    iBirth_Day = 6

    Dim ic_Birth_Month As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Birth_Month.MappingName = "ID Birth Month"
    gridStyle.GridColumnStyles.Add(ic_Birth_Month)
    iBirth_Month = 7

    Dim ic_Birth_Year As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Birth_Year.MappingName = "ID Birth Year"
    gridStyle.GridColumnStyles.Add(ic_Birth_Year)
    iBirth_Year = 8

    Dim ic_Age_Decline As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Age_Decline.MappingName = "ID Age Decline"
    gridStyle.GridColumnStyles.Add(ic_Age_Decline)
    iAge_Decline = 9

    Dim ic_Size As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Size.MappingName = "ID Size"
    gridStyle.GridColumnStyles.Add(ic_Size)
    iSize = 10

    Dim ic_Plain As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Plain.MappingName = "ID Plain"
    gridStyle.GridColumnStyles.Add(ic_Plain)
    iPlain = 11

    Dim ic_Mountain As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Mountain.MappingName = "ID Mountain"
    gridStyle.GridColumnStyles.Add(ic_Mountain)
    iMountain = 12

    Dim ic_Hill As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Hill.MappingName = "ID Hill"
    gridStyle.GridColumnStyles.Add(ic_Hill)
    iHill = 13

    Dim ic_Cobble As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Cobble.MappingName = "ID Cobble"
    gridStyle.GridColumnStyles.Add(ic_Cobble)
    iCobble = 14

    Dim ic_Time_Trial As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Time_Trial.MappingName = "ID Time Trial"
    gridStyle.GridColumnStyles.Add(ic_Time_Trial)
    iTime_Trial = 15

    Dim ic_Sprint As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Sprint.MappingName = "ID Sprint"
    gridStyle.GridColumnStyles.Add(ic_Sprint)
    iSprint = 16

    Dim ic_Acceleration As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Acceleration.MappingName = "ID Acceleration"
    gridStyle.GridColumnStyles.Add(ic_Acceleration)
    iAcceleration = 17

    Dim ic_Endurance As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Endurance.MappingName = "ID Endurance"
    gridStyle.GridColumnStyles.Add(ic_Endurance)
    iEndurance = 18

    Dim ic_Resistance As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Resistance.MappingName = "ID Resistance"
    gridStyle.GridColumnStyles.Add(ic_Resistance)
    iResistance = 19

    Dim ic_Recuperation As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Recuperation.MappingName = "ID Recuperation"
    gridStyle.GridColumnStyles.Add(ic_Recuperation)
    iRecuperation = 20

    Dim ic_Baroudeur As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Baroudeur.MappingName = "ID Baroudeur"
    gridStyle.GridColumnStyles.Add(ic_Baroudeur)
    iBaroudeur = 21

    Dim ic_Downhilling As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Downhilling.MappingName = "ID Downhilling"
    gridStyle.GridColumnStyles.Add(ic_Downhilling)
    iDownhilling = 22

    Dim ic_Potentiel As DataGridControlColumn = New DataGridControlColumn(GetType(ComboBox), "Text", "", 60, 22, 22)
    ic_Potentiel.MappingName = "ID Potentiel"
    gridStyle.GridColumnStyles.Add(ic_Potentiel)
    iPotentiel = 23
    cbPotentiel = DirectCast(ic_Potentiel.InnerControl, ComboBox)
    cbPotentiel.Items.AddRange(szaListPotentiel)

    Dim ic_Level As DataGridControlColumn = New DataGridControlColumn(GetType(ComboBox), "Text", "", 60, 22, 22)
    ic_Level.MappingName = "ID Level"
    gridStyle.GridColumnStyles.Add(ic_Level)
    iLevel = 24
    cbLevel = DirectCast(ic_Level.InnerControl, ComboBox)
    cbLevel.Items.AddRange(szaListLevel)

    Dim ic_Level_Points As DataGridTextBoxColumn = New DataGridTextBoxColumn()
    ic_Level_Points.MappingName = "ID Level Points"
    gridStyle.GridColumnStyles.Add(ic_Level_Points)
    iLevel_Points = 25

    Dim ic_Exploded As DataGridControlColumn = New DataGridControlColumn(GetType(ComboBox), "Text", "", 60, 22, 22)
    ic_Exploded.MappingName = "ID Exploded"
    gridStyle.GridColumnStyles.Add(ic_Exploded)
    iExploded = 26
    ' The Yes and No items come from szTradYes and szTradNo as they stand when the style is built.
    ' RenameColumn later clears and refills these same items.
    cbYesNo = DirectCast(ic_Exploded.InnerControl, ComboBox)
    Dim aszaYesNo() As String = {szTradYes, szTradNo}
    cbYesNo.Items.AddRange(aszaYesNo)

    Dim ic_National_Champion As DataGridBoolColumn = New DataGridBoolColumn()
    ic_National_Champion.MappingName = "ID National Champion"
    gridStyle.GridColumnStyles.Add(ic_National_Champion)
    iNational_Champion = 27

    Dim ic_National_ITT_Champion As DataGridBoolColumn = New DataGridBoolColumn()
    ic_National_ITT_Champion.MappingName = "ID National ITT Champion"
    gridStyle.GridColumnStyles.Add(ic_National_ITT_Champion)
    iNational_ITT_Champion = 28

    Dim ic_Is_World_Champion As DataGridBoolColumn = New DataGridBoolColumn()
    ic_Is_World_Champion.MappingName = "ID Is World Champion"
    gridStyle.GridColumnStyles.Add(ic_Is_World_Champion)
    iIs_World_Champion = 29

    Dim ic_Is_World_ITT_Champion As DataGridBoolColumn = New DataGridBoolColumn()
    ic_Is_World_ITT_Champion.MappingName = "ID Is World ITT Champion"
    gridStyle.GridColumnStyles.Add(ic_Is_World_ITT_Champion)
    iIs_World_ITT_Champion = 30

    Dim ic_Was_World_Champion As DataGridBoolColumn = New DataGridBoolColumn()
    ic_Was_World_Champion.MappingName = "ID Was World Champion"
    gridStyle.GridColumnStyles.Add(ic_Was_World_Champion)
    iWas_World_Champion = 31

    Dim ic_Was_National_Champion As DataGridBoolColumn = New DataGridBoolColumn()
    ic_Was_National_Champion.MappingName = "ID Was National Champion"
    gridStyle.GridColumnStyles.Add(ic_Was_National_Champion)
    iWas_National_Champion = 32

    ' The four text-box columns share one ToolTip object. At this point szListTemperatures and
    ' szListWeather are still Nothing unless set earlier, so the tooltips show text only after
    ' RenameTemperatures or RenameWeather has run.
    Dim ic_Temp_Favo As DataGridControlColumn = New DataGridControlColumn(GetType(TextBox), "Text", "", 60, 22, 22)
    ic_Temp_Favo.MappingName = "ID Temp Favo"
    gridStyle.GridColumnStyles.Add(ic_Temp_Favo)
    iTemp_Favo = 33
    tbTempFavo = DirectCast(ic_Temp_Favo.InnerControl, TextBox)
    toolTip.SetToolTip(tbTempFavo, szListTemperatures)


    Dim ic_Temp_Deteste As DataGridControlColumn = New DataGridControlColumn(GetType(TextBox), "Text", "", 60, 22, 22)
    ic_Temp_Deteste.MappingName = "ID Temp Deteste"
    gridStyle.GridColumnStyles.Add(ic_Temp_Deteste)
    iTemp_Deteste = 34
    tbTempDeteste = DirectCast(ic_Temp_Deteste.InnerControl, TextBox)
    toolTip.SetToolTip(tbTempDeteste, szListTemperatures)

    Dim ic_Meteo_Favo As DataGridControlColumn = New DataGridControlColumn(GetType(TextBox), "Text", "", 60, 22, 22)
    ic_Meteo_Favo.MappingName = "ID Weather Favo"
    gridStyle.GridColumnStyles.Add(ic_Meteo_Favo)
    iMeteo_Favo = 35
    tbMeteoFavo = DirectCast(ic_Meteo_Favo.InnerControl, TextBox)
    toolTip.SetToolTip(tbMeteoFavo, szListWeather)

    Dim ic_Meteo_Deteste As DataGridControlColumn = New DataGridControlColumn(GetType(TextBox), "Text", "", 60, 22, 22)
    ic_Meteo_Deteste.MappingName = "ID Weather Deteste"
    gridStyle.GridColumnStyles.Add(ic_Meteo_Deteste)
    iMeteo_Deteste = 36
    tbMeteoDeteste = DirectCast(ic_Meteo_Deteste.InnerControl, TextBox)
    toolTip.SetToolTip(tbMeteoDeteste, szListWeather)

    ' Added last, once all column styles exist, so the style the grid receives is complete.
    dgCyclist.TableStyles.Add(gridStyle)


End Sub

''' <summary>
''' Rebuilds dtCyclistData from CSV\Cyclist.csv under the current directory. The first line is a
''' header and is skipped. Every other line must split on ';' into at least 37 fields, in the same
''' order as the table's columns. Country and team keys become names, the Exploded value "1" becomes
''' szTradYes, and the six flags become Booleans. The table is replaced on every call, so rows from
''' an earlier load are gone.
''' </summary>
Public Sub LoadTable()
    Dim Fentree As Integer, szLigne, tabEntree() As String
    Dim bFirstLine As Boolean
    Dim xcl As DataColumn
    Dim row As DataRow

    dtCyclistData = New DataTable("Cyclist")

    xcl = New DataColumn()
    ' The ID column is the primary key: unique, read-only and auto-incrementing. LoadTable still
    ' copies the ID from the file into each row, so loaded rows keep their file IDs.
    xcl.DataType = Type.GetType("System.Int32")
    xcl.ColumnName = "ID Cyclist"
    xcl.ReadOnly = True
    xcl.Unique = True
    xcl.AutoIncrement = True
    dtCyclistData.Columns.Add(xcl)

    dtCyclistData.Columns.Add(New DataColumn("ID LastName", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID FirstName", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Country", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Team", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Photo", Type.GetType("System.Int32")))
    dtCyclistData.Columns.Add(New DataColumn("ID Birth Day", Type.GetType("System.Int32")))
    dtCyclistData.Columns.Add(New DataColumn("ID Birth Month", Type.GetType("System.Int32")))
    dtCyclistData.Columns.Add(New DataColumn("ID Birth Year", Type.GetType("System.Int32")))
    dtCyclistData.Columns.Add(New DataColumn("ID Age Decline", Type.GetType("System.Int32")))
    dtCyclistData.Columns.Add(New DataColumn("ID Size", Type.GetType("System.Int32")))
    dtCyclistData.Columns.Add(New DataColumn("ID Plain", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Mountain", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Hill", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Cobble", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Time Trial", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Sprint", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Acceleration", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Endurance", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Resistance", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Recuperation", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Baroudeur", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Downhilling", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Potentiel", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Level", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Level Points", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Exploded", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID National Champion", Type.GetType("System.Boolean")))
    dtCyclistData.Columns.Add(New DataColumn("ID National ITT Champion", Type.GetType("System.Boolean")))
    dtCyclistData.Columns.Add(New DataColumn("ID Is World Champion", Type.GetType("System.Boolean")))
    dtCyclistData.Columns.Add(New DataColumn("ID Is World ITT Champion", Type.GetType("System.Boolean")))
    dtCyclistData.Columns.Add(New DataColumn("ID Was World Champion", Type.GetType("System.Boolean")))
    dtCyclistData.Columns.Add(New DataColumn("ID Was National Champion", Type.GetType("System.Boolean")))
    dtCyclistData.Columns.Add(New DataColumn("ID Temp Favo", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Temp Deteste", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Weather Favo", Type.GetType("System.String")))
    dtCyclistData.Columns.Add(New DataColumn("ID Weather Deteste", Type.GetType("System.String")))

    ' The primary key lets CyclistToBind_RowDeleting find a row by ID with Rows.Find instead of
    ' scanning the table.
    Dim pks(0) As DataColumn
    pks(0) = dtCyclistData.Columns("ID Cyclist")
    dtCyclistData.PrimaryKey = pks

    myDataSet = New DataSet()
    myDataSet.Tables.Add(dtCyclistData)

    bFirstLine = True
    iNumRowData = 0
    Fentree = FreeFile()

    ' Every failure, from a missing file to a bad line, ends in the catch, which closes the file
    ' and reports it. Rows read before the failure stay in the table.
    Try
        ' Record length -1 keeps the default. The path is fixed and does not depend on any
        ' argument; if the file is missing, FileOpen throws and the Catch below reports it.
        FileOpen(Fentree, System.Environment.CurrentDirectory & "\CSV\Cyclist.csv", OpenMode.Input, OpenAccess.Read, OpenShare.Default, -1)
        Do While Not EOF(Fentree)
            szLigne = LineInput(Fentree)
            ' The first line read is taken as the column header and is never parsed.
            If bFirstLine Then
                bFirstLine = False
            Else

                ' Split gives one entry per ';', so a line with fewer than 36 separators makes a
                ' later tabEntree(n) throw, and loading stops in the Catch. Extra fields beyond
                ' index 36 are ignored.
                tabEntree = szLigne.Split(";"c)
                row = dtCyclistData.NewRow()


                row("ID Cyclist") = tabEntree(0)
                row("ID LastName") = tabEntree(1)
                row("ID FirstName") = tabEntree(2)
                ' The key from the file is turned into a name through its position in the key
                ' list. A key that is not in the list gives index 0, because the lookup function
                ' returns its default value, so the row silently gets the first country or team
                ' name.
                row("ID Country") = szaListCountryName(FindIndexInListCountryKey(tabEntree(3)))
                row("ID Team") = szaListTeamName(FindIndexInListTeamKey(tabEntree(4)))
                row("ID Photo") = tabEntree(5)
                row("ID Birth Day") = tabEntree(6)
                row("ID Birth Month") = tabEntree(7)
                row("ID Birth Year") = tabEntree(8)
                row("ID Age Decline") = tabEntree(9)
                row("ID Size") = tabEntree(10)
                row("ID Plain") = tabEntree(11)
                row("ID Mountain") = tabEntree(12)
                row("ID Hill") = tabEntree(13)
                row("ID Cobble") = tabEntree(14)
                row("ID Time Trial") = tabEntree(15)
                row("ID Sprint") = tabEntree(16)
                row("ID Acceleration") = tabEntree(17)
                row("ID Endurance") = tabEntree(18)
                row("ID Resistance") = tabEntree(19)
                row("ID Recuperation") = tabEntree(20)
                row("ID Baroudeur") = tabEntree(21)
                row("ID Downhilling") = tabEntree(22)
                row("ID Potentiel") = tabEntree(23)
                row("ID Level") = tabEntree(24)
                row("ID Level Points") = tabEntree(25)
                ' Only the exact text "1" counts as set. Any other text, including "0", " 1" or an
                ' empty field, gives szTradNo or False. For example, "1;0;1" in fields 26 to 28
                ' gives Yes, False, True.
                If tabEntree(26) = "1" Then
                    row("ID Exploded") = szTradYes
                Else
                    row("ID Exploded") = szTradNo
                End If
                If tabEntree(27) = "1" Then
                    row("ID National Champion") = True
                Else
                    row("ID National Champion") = False
                End If
                If tabEntree(28) = "1" Then
                    row("ID National ITT Champion") = True
                Else
                    row("ID National ITT Champion") = False
                End If
                If tabEntree(29) = "1" Then
                    row("ID Is World Champion") = True
                Else
                    row("ID Is World Champion") = False
                End If
                If tabEntree(30) = "1" Then
                    row("ID Is World ITT Champion") = True
                Else
                    row("ID Is World ITT Champion") = False
                End If
                If tabEntree(31) = "1" Then
                    row("ID Was World Champion") = True
                Else
                    row("ID Was World Champion") = False
                End If
                If tabEntree(32) = "1" Then
                    row("ID Was National Champion") = True
                Else
                    row("ID Was National Champion") = False
                End If

                row("ID Temp Favo") = tabEntree(33)
                row("ID Temp Deteste") = tabEntree(34)
                row("ID Weather Favo") = tabEntree(35)
                row("ID Weather Deteste") = tabEntree(36)

                dtCyclistData.Rows.Add(row)
                iNumRowData = iNumRowData + 1
                ' Overwritten on each data line, so after the loop it holds the ID on the last
                ' line, whatever its size. CInt throws on a non-numeric ID, but by then the row
                ' has already been added.
                iLastIdLoad = CInt(tabEntree(0))
            End If
        Loop
        FileClose(Fentree)
    Catch ex As System.Exception
        FileClose(Fentree)
        MsgBox("Pb pour charger la table Cyclist : " & ex.ToString)
    End Try
End Sub

''' <summary>
''' Writes the whole of dtCyclistData, not just the filtered rows, to CSV\Cyclist.csv under the
''' current directory, in the format LoadTable reads. Names become keys again, Booleans become 1 or
''' 0, and an Exploded value equal to the current szTradYes becomes 1. Columns are read by position
''' through the i… index fields, so CreateCyclistStyle must have run.
''' </summary>
Public Sub SaveTable(ByVal path As String)
    Dim tgtFile As Int32
    Dim row As DataRow, Nat_Champ, Nat_ITT_Champ, World_Champ, World_ITT_Champ, Was_World_Champ, Was_Nat_Champ, Exploded As Integer

    tgtFile = FreeFile()

    Try
        ' Output mode truncates the file as soon as it opens, so if the writes below stop early,
        ' only part of the table is left in the file. If the open itself fails, nothing is written
        ' and the method returns.
        FileOpen(tgtFile, System.Environment.CurrentDirectory & "\CSV\Cyclist.csv", OpenMode.Output, OpenAccess.Write, OpenShare.Default, -1)
    Catch ex As System.Exception
        MsgBox("Pb pour sauver la table Cyclist : " & ex.ToString)
        Exit Sub
    End Try

    ' Header line, which LoadTable skips. Its text does not have to match the column names.
    PrintLine(tgtFile, "Cyclist ID;Lastname;Firstname;ID Country;ID Team;ID Photo;Birth Day;Birth Month;Birth Year;Age Decline;Size;Plain;Mountain;Hill;Cobble;Time Trial;Sprint;Acceleration;Endurance;Resistance;Recuperation;Baroudeur;Downhilling;Potentiel;Level;Level Points;Charac Exploded;National Champion;National ITT Champion;Is World Champion;Is World ITT Champion;Was World Champion;Was National Champion;ID Temp Favorite;ID Temp Detestee;ID Weather Favorit;ID Weather Deteste")
    For Each row In dtCyclistData.Rows
        ' Compares the text of the value, so only a True Boolean writes 1. False and DBNull, for
        ' example in a row added in the grid with the box untouched, both write 0.
        If row(iNational_Champion).ToString = "True" Then
            Nat_Champ = 1
        Else
            Nat_Champ = 0
        End If
        If row(iNational_ITT_Champion).ToString = "True" Then
            Nat_ITT_Champ = 1
        Else
            Nat_ITT_Champ = 0
        End If
        If row(iIs_World_Champion).ToString = "True" Then
            World_Champ = 1
        Else
            World_Champ = 0
        End If
        If row(iIs_World_ITT_Champion).ToString = "True" Then
            World_ITT_Champ = 1
        Else
            World_ITT_Champ = 0
        End If
        If row(iWas_World_Champion).ToString = "True" Then
            Was_World_Champ = 1
        Else
            Was_World_Champ = 0
        End If
        If row(iWas_National_Champion).ToString = "True" Then
            Was_Nat_Champ = 1
        Else
            Was_Nat_Champ = 0
        End If
        ' Compares against the word in use now. After RenameColumn, a cell keeps the old word
        ' unless it was translated too, and then it would write 0 here.
        If row(iExploded).ToString = szTradYes Then
            Exploded = 1
        Else
            Exploded = 0
        End If
        Try
            ' Names go back to keys through the parallel lists; a name not found gives the first
            ' key. An exception while building or writing one line skips that row only, and the
            ' loop goes on to the next row.
            PrintLine(tgtFile, row(iIdentifiant) & ";" & row(iLastName) & ";" & row(iFirstName) & ";" & szaListCountryKey(FindIndexInListCountryName(CStr(row(iCountry)))) & ";" & szaListTeamKey(FindIndexInListTeamName(CStr(row(iTeam)))) & ";" & row(iPhoto) & ";" & row(iBirth_Day) & ";" & row(iBirth_Month) & ";" & row(iBirth_Year) & ";" & row(iAge_Decline) & ";" & row(iSize) & ";" & row(iPlain) & ";" & row(iMountain) & ";" & row(iHill) & ";" & row(iCobble) & ";" & row(iTime_Trial) & ";" & row(iSprint) & ";" & row(iAcceleration) & ";" & row(iEndurance) & ";" & row(iResistance) & ";" & row(iRecuperation) & ";" & row(iBaroudeur) & ";" & row(iDownhilling) & ";" & row(iPotentiel) & ";" & row(iLevel) & ";" & row(iLevel_Points) & ";" & Exploded & ";" & Nat_Champ & ";" & Nat_ITT_Champ & ";" & World_Champ & ";" & World_ITT_Champ & ";" & Was_World_Champ & ";" & Was_Nat_Champ & ";" & row(iTemp_Favo) & ";" & row(iTemp_Deteste) & ";" & row(iMeteo_Favo) & ";" & row(iMeteo_Deteste))
        Catch ex As System.Exception

        End Try
    Next
    FileClose(tgtFile)


End Sub

''' <summary>
''' Builds dtCyclistToBind from the rows of dtCyclistData whose chosen text field contains the given
''' text, then binds the grid to it. The third argument is not read. Rows are copied in the same
''' order as in dtCyclistData, which SaveModif's forward search depends on. An error in one row
''' shows a message and the loop goes on with the next row.
''' </summary>
Public Sub FiltreTable(ByVal cbChampsCyclistIndex As Integer, ByVal tbValeurCyclistText As String, ByVal cbComparateurIndex As Integer)
    Dim xcl As DataColumn

    dtCyclistToBind = New DataTable("Cyclist")

    bCyclistFiltreExisting = True
    xcl = New DataColumn()
    xcl.DataType = Type.GetType("System.Int32")
    xcl.ColumnName = "ID Cyclist"
    xcl.ReadOnly = True
    xcl.Unique = True
    xcl.AutoIncrement = True
    dtCyclistToBind.Columns.Add(xcl)

    dtCyclistToBind.Columns.Add(New DataColumn("ID LastName", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID FirstName", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Country", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Team", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Photo", Type.GetType("System.Int32")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Birth Day", Type.GetType("System.Int32")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Birth Month", Type.GetType("System.Int32")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Birth Year", Type.GetType("System.Int32")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Age Decline", Type.GetType("System.Int32")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Size", Type.GetType("System.Int32")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Plain", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Mountain", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Hill", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Cobble", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Time Trial", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Sprint", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Acceleration", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Endurance", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Resistance", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Recuperation", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Baroudeur", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Downhilling", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Potentiel", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Level", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Level Points", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Exploded", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID National Champion", Type.GetType("System.Boolean")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID National ITT Champion", Type.GetType("System.Boolean")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Is World Champion", Type.GetType("System.Boolean")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Is World ITT Champion", Type.GetType("System.Boolean")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Was World Champion", Type.GetType("System.Boolean")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Was National Champion", Type.GetType("System.Boolean")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Temp Favo", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Temp Deteste", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Weather Favo", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Weather Deteste", Type.GetType("System.String")))


    Dim pks(0) As DataColumn
    pks(0) = dtCyclistToBind.Columns("ID Cyclist")
    dtCyclistToBind.PrimaryKey = pks
    ' Each new bound table gets its own handler. Deleting a row in the grid therefore deletes the
    ' matching row in dtCyclistData too, through its primary key.
    AddHandler dtCyclistToBind.RowDeleting, AddressOf CyclistToBind_RowDeleting

    ' A new DataSet is needed because dtCyclistData already belongs to the one LoadTable made, and
    ' a table can belong to only one DataSet at a time.
    myDataSet = New DataSet()
    myDataSet.Tables.Add(dtCyclistToBind)
    Dim row As DataRow
    iNumRowBinded = 0

    For Each row In dtCyclistData.Rows
        Try
            ' A new row is made for every source row, but it is added only on a match. Rows that
            ' fail the check are never attached and are dropped.
            Dim rowToModify As DataRow = dtCyclistToBind.NewRow()
            If CheckCyclistRow(cbChampsCyclistIndex, row, tbValeurCyclistText) Then

                rowToModify("ID Cyclist") = row(iIdentifiant)
                rowToModify("ID LastName") = row(iLastName)
                rowToModify("ID FirstName") = row(iFirstName)
                rowToModify("ID Country") = row(iCountry)
                rowToModify("ID Team") = row(iTeam)
                rowToModify("ID Photo") = row(iPhoto)
                rowToModify("ID Birth Day") = row(iBirth_Day)
                rowToModify("ID Birth Month") = row(iBirth_Month)
                rowToModify("ID Birth Year") = row(iBirth_Year)
                rowToModify("ID Age Decline") = row(iAge_Decline)
                rowToModify("ID Size") = row(iSize)
                rowToModify("ID Plain") = row(iPlain)
                rowToModify("ID Mountain") = row(iMountain)
                rowToModify("ID Hill") = row(iHill)
                rowToModify("ID Cobble") = row(iCobble)
                rowToModify("ID Time Trial") = row(iTime_Trial)
                rowToModify("ID Sprint") = row(iSprint)
                rowToModify("ID Acceleration") = row(iAcceleration)
                rowToModify("ID Endurance") = row(iEndurance)
                rowToModify("ID Resistance") = row(iResistance)
                rowToModify("ID Recuperation") = row(iRecuperation)
                rowToModify("ID Baroudeur") = row(iBaroudeur)
                rowToModify("ID Downhilling") = row(iDownhilling)
                rowToModify("ID Potentiel") = row(iPotentiel)
                rowToModify("ID Level") = row(iLevel)
                rowToModify("ID Level Points") = row(iLevel_Points)
                rowToModify("ID Exploded") = row(iExploded)
                rowToModify("ID National Champion") = row(iNational_Champion)
                rowToModify("ID National ITT Champion") = row(iNational_ITT_Champion)
                rowToModify("ID Is World Champion") = row(iIs_World_Champion)
                rowToModify("ID Is World ITT Champion") = row(iIs_World_ITT_Champion)
                rowToModify("ID Was World Champion") = row(iWas_World_Champion)
                rowToModify("ID Was National Champion") = row(iWas_National_Champion)
                rowToModify("ID Temp Favo") = row(iTemp_Favo)
                rowToModify("ID Temp Deteste") = row(iTemp_Deteste)
                rowToModify("ID Weather Favo") = row(iMeteo_Favo)
                rowToModify("ID Weather Deteste") = row(iMeteo_Deteste)

                dtCyclistToBind.Rows.Add(rowToModify)
                iNumRowBinded = iNumRowBinded + 1

            End If
        Catch ex As System.Exception
            MsgBox("Pb pour Filtrer la table Cyclist : " & ex.ToString)

        End Try
    Next

    ' Asks the ID column to number grid-added rows from iLastIdLoad + 1 in steps of 10. For
    ' example, with last loaded ID 250, the seed is 251 and the following values go 261, 271.
    dtCyclistToBind.Columns("ID Cyclist").AutoIncrementSeed = iLastIdLoad + 1
    dtCyclistToBind.Columns("ID Cyclist").AutoIncrementStep = 10
    ' The data member "Cyclist" names the only table in myDataSet, which also matches the table
    ' style's MappingName.
    dgCyclist.SetDataBinding(myDataSet, "Cyclist")

    ' An empty result leaves the grid read-only and disabled, so no rows can be added to an empty
    ' filter. Any match makes it editable again.
    If iNumRowBinded <> 0 Then
        dgCyclist.ReadOnly = False
    Else
        dgCyclist.ReadOnly = True
    End If
    dgCyclist.Enabled = iNumRowBinded <> 0

End Sub

''' <summary>
''' Case-insensitive substring test on one field of a dtCyclistData row, picked by the field
''' selector's index. An empty search text matches every row, since IndexOf of an empty string
''' returns 0. A DBNull field becomes an empty string in LCase and matches only an empty search.
''' </summary>
Private Function CheckCyclistRow(ByVal cbChampsCyclistIndex As Integer, ByVal row As DataRow, ByVal tbValeurCyclistText As String)
    ' Selector indices 0 to 24 map to columns 1 to 25, LastName through Level Points, by adding 1.
    ' Indices from 25 map by adding 8, which skips the Exploded column and the six flag columns
    ' (26 to 32). For example, index 0 searches column 1, LastName; index 25 searches column 33,
    ' Temp Favo; index 28 searches column 36, Weather Deteste.
    If cbChampsCyclistIndex <= 24 Then
        If LCase(row(cbChampsCyclistIndex + 1)).IndexOf(LCase(tbValeurCyclistText)) >= 0 Then
            Return True
        Else
            Return False
        End If
    Else
        If LCase(row(cbChampsCyclistIndex + 8)).IndexOf(LCase(tbValeurCyclistText)) >= 0 Then
            Return True
        Else
            Return False
        End If
    End If
End Function

''' <summary>
''' Same table rebuild, binding, count and read-only handling as FiltreTable, but rows are chosen by
''' a numeric comparison on one field through CheckCyclistCaracRow. The selector index maps to
''' column index + 1 only, with no jump past the flag columns.
''' </summary>
Public Sub FiltreTableCarac(ByVal cbChampsCyclistIndex As Integer, ByVal NumericCaracValue As Integer, ByVal cbComparateurIndex As Integer)
    Dim xcl As DataColumn

    dtCyclistToBind = New DataTable("Cyclist")

    bCyclistFiltreExisting = True
    xcl = New DataColumn()
    xcl.DataType = Type.GetType("System.Int32")
    xcl.ColumnName = "ID Cyclist"
    xcl.ReadOnly = True
    xcl.Unique = True
    xcl.AutoIncrement = True
    dtCyclistToBind.Columns.Add(xcl)

    dtCyclistToBind.Columns.Add(New DataColumn("ID LastName", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID FirstName", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Country", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Team", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Photo", Type.GetType("System.Int32")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Birth Day", Type.GetType("System.Int32")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Birth Month", Type.GetType("System.Int32")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Birth Year", Type.GetType("System.Int32")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Age Decline", Type.GetType("System.Int32")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Size", Type.GetType("System.Int32")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Plain", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Mountain", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Hill", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Cobble", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Time Trial", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Sprint", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Acceleration", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Endurance", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Resistance", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Recuperation", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Baroudeur", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Downhilling", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Potentiel", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Level", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Level Points", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Exploded", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID National Champion", Type.GetType("System.Boolean")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID National ITT Champion", Type.GetType("System.Boolean")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Is World Champion", Type.GetType("System.Boolean")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Is World ITT Champion", Type.GetType("System.Boolean")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Was World Champion", Type.GetType("System.Boolean")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Was National Champion", Type.GetType("System.Boolean")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Temp Favo", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Temp Deteste", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Weather Favo", Type.GetType("System.String")))
    dtCyclistToBind.Columns.Add(New DataColumn("ID Weather Deteste", Type.GetType("System.String")))


    Dim pks(0) As DataColumn
    pks(0) = dtCyclistToBind.Columns("ID Cyclist")
    dtCyclistToBind.PrimaryKey = pks
    AddHandler dtCyclistToBind.RowDeleting, AddressOf CyclistToBind_RowDeleting

    myDataSet = New DataSet()
    myDataSet.Tables.Add(dtCyclistToBind)
    Dim row As DataRow
    iNumRowBinded = 0

    For Each row In dtCyclistData.Rows
        Try
            Dim rowToModify As DataRow = dtCyclistToBind.NewRow()
            ' A row whose field cannot be compared as a number throws here, and the Catch below
            ' reports it; that row is left out, and the loop goes on with the next row.
            If CheckCyclistCaracRow(cbChampsCyclistIndex, row, NumericCaracValue, cbComparateurIndex) Then

                rowToModify("ID Cyclist") = row(iIdentifiant)
                rowToModify("ID LastName") = row(iLastName)
                rowToModify("ID FirstName") = row(iFirstName)
                rowToModify("ID Country") = row(iCountry)
                rowToModify("ID Team") = row(iTeam)
                rowToModify("ID Photo") = row(iPhoto)
                rowToModify("ID Birth Day") = row(iBirth_Day)
                rowToModify("ID Birth Month") = row(iBirth_Month)
                rowToModify("ID Birth Year") = row(iBirth_Year)
                rowToModify("ID Age Decline") = row(iAge_Decline)
                rowToModify("ID Size") = row(iSize)
                rowToModify("ID Plain") = row(iPlain)
                rowToModify("ID Mountain") = row(iMountain)
                rowToModify("ID Hill") = row(iHill)
                rowToModify("ID Cobble") = row(iCobble)
                rowToModify("ID Time Trial") = row(iTime_Trial)
                rowToModify("ID Sprint") = row(iSprint)
                rowToModify("ID Acceleration") = row(iAcceleration)
                rowToModify("ID Endurance") = row(iEndurance)
                rowToModify("ID Resistance") = row(iResistance)
                rowToModify("ID Recuperation") = row(iRecuperation)
                rowToModify("ID Baroudeur") = row(iBaroudeur)
                rowToModify("ID Downhilling") = row(iDownhilling)
                rowToModify("ID Potentiel") = row(iPotentiel)
                rowToModify("ID Level") = row(iLevel)
                rowToModify("ID Level Points") = row(iLevel_Points)
                rowToModify("ID Exploded") = row(iExploded)
                rowToModify("ID National Champion") = row(iNational_Champion)
                rowToModify("ID National ITT Champion") = row(iNational_ITT_Champion)
                rowToModify("ID Is World Champion") = row(iIs_World_Champion)
                rowToModify("ID Is World ITT Champion") = row(iIs_World_ITT_Champion)
                rowToModify("ID Was World Champion") = row(iWas_World_Champion)
                rowToModify("ID Was National Champion") = row(iWas_National_Champion)
                rowToModify("ID Temp Favo") = row(iTemp_Favo)
                rowToModify("ID Temp Deteste") = row(iTemp_Deteste)
                rowToModify("ID Weather Favo") = row(iMeteo_Favo)
                rowToModify("ID Weather Deteste") = row(iMeteo_Deteste)

                dtCyclistToBind.Rows.Add(rowToModify)
                iNumRowBinded = iNumRowBinded + 1

            End If
        Catch ex As System.Exception
            MsgBox("Pb pour Filtrer la table Cyclist : " & ex.ToString)

        End Try
    Next

    dtCyclistToBind.Columns("ID Cyclist").AutoIncrementSeed = iLastIdLoad + 1
    dtCyclistToBind.Columns("ID Cyclist").AutoIncrementStep = 10
    dgCyclist.SetDataBinding(myDataSet, "Cyclist")

    If iNumRowBinded <> 0 Then
        dgCyclist.ReadOnly = False
    Else
        dgCyclist.ReadOnly = True
    End If
    dgCyclist.Enabled = iNumRowBinded <> 0

End Sub

''' <summary>
''' Compares the chosen field, column cbChampsCyclistIndex + 1, with the number. Comparator 0 tests
''' less than or equal, 1 tests equality, and 2 tests greater than or equal. For example, selector
''' 10 picks column 11, Plain; a stored "72" passes comparator 2 with value 70. Any other comparator
''' index reaches the empty branch and returns without a value.
''' </summary>
Private Function CheckCyclistCaracRow(ByVal cbChampsCyclistIndex As Integer, ByVal row As DataRow, ByVal NumericCaracValue As Integer, ByVal cbComparateurIndex As Integer)
    If cbComparateurIndex = 0 Then
        ' The field is an Object, so the comparison is late-bound: a numeric string such as "65"
        ' is converted and compared as a number, and a non-numeric one throws.
        If row(cbChampsCyclistIndex + 1) <= NumericCaracValue Then
            Return True
        Else
            Return False
        End If
    Else
        If cbComparateurIndex = 1 Then
            If row(cbChampsCyclistIndex + 1) = NumericCaracValue Then
                Return True
            Else
                Return False
            End If
        Else
            If cbComparateurIndex = 2 Then
                ' This branch converts the field explicitly with CDbl before comparing. The two
                ' branches above leave the conversion to the late-bound operators.
                If CDbl(row(cbChampsCyclistIndex + 1)) >= NumericCaracValue Then
                    Return True
                Else
                    Return False
                End If
            Else
                'Intervalle

            End If
        End If
    End If
End Function

''' <summary>
''' A row deleted in the grid leaves dtCyclistData as well, and the bound count follows, so
''' SaveModif and SaveTable see the deletion.
''' </summary>
Private Sub CyclistToBind_RowDeleting(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
    ' Looks the row up by primary key in the full table and deletes it there. The event fires
    ' before the bound row is deleted, so e.Row still gives its ID. If no row has that ID, as with
    ' a row added in the grid, Find returns Nothing and the call throws.
    dtCyclistData.Rows.Find(e.Row("ID Cyclist")).Delete()
    iNumRowBinded = iNumRowBinded - 1
End Sub

''' <summary>
''' Copies every editable field of the first iNumRowBinded bound rows back onto the row with the
''' same ID in dtCyclistData. The ID itself is only matched, never written. Call it before SaveTable
''' so that edits made in the grid reach the file.
''' </summary>
Public Sub SaveModif()
    Dim i, j As Integer
    For i = 0 To iNumRowBinded - 1
        'Recherche du ligne à modifier dans dtCyclistData
        Do While dtCyclistData.Rows(j)("ID Cyclist") <> dtCyclistToBind.Rows(i)("ID Cyclist")
            j = j + 1
        Loop

        dtCyclistData.Rows(j)("ID LastName") = dtCyclistToBind.Rows(i)("ID LastName")
        dtCyclistData.Rows(j)("ID FirstName") = dtCyclistToBind.Rows(i)("ID FirstName")
        dtCyclistData.Rows(j)("ID Country") = dtCyclistToBind.Rows(i)("ID Country")
        dtCyclistData.Rows(j)("ID Team") = dtCyclistToBind.Rows(i)("ID Team")
        dtCyclistData.Rows(j)("ID Photo") = dtCyclistToBind.Rows(i)("ID Photo")
        dtCyclistData.Rows(j)("ID Birth Day") = dtCyclistToBind.Rows(i)("ID Birth Day")
        dtCyclistData.Rows(j)("ID Birth Month") = dtCyclistToBind.Rows(i)("ID Birth Month")
        dtCyclistData.Rows(j)("ID Birth Year") = dtCyclistToBind.Rows(i)("ID Birth Year")
        dtCyclistData.Rows(j)("ID Age Decline") = dtCyclistToBind.Rows(i)("ID Age Decline")
        dtCyclistData.Rows(j)("ID Size") = dtCyclistToBind.Rows(i)("ID Size")
        dtCyclistData.Rows(j)("ID Plain") = dtCyclistToBind.Rows(i)("ID Plain")
        dtCyclistData.Rows(j)("ID Mountain") = dtCyclistToBind.Rows(i)("ID Mountain")
        dtCyclistData.Rows(j)("ID Hill") = dtCyclistToBind.Rows(i)("ID Hill")
        dtCyclistData.Rows(j)("ID Cobble") = dtCyclistToBind.Rows(i)("ID Cobble")
        dtCyclistData.Rows(j)("ID Time Trial") = dtCyclistToBind.Rows(i)("ID Time Trial")
        dtCyclistData.Rows(j)("ID Sprint") = dtCyclistToBind.Rows(i)("ID Sprint")
        dtCyclistData.Rows(j)("ID Acceleration") = dtCyclistToBind.Rows(i)("ID Acceleration")
        dtCyclistData.Rows(j)("ID Endurance") = dtCyclistToBind.Rows(i)("ID Endurance")
        dtCyclistData.Rows(j)("ID Resistance") = dtCyclistToBind.Rows(i)("ID Resistance")
        dtCyclistData.Rows(j)("ID Recuperation") = dtCyclistToBind.Rows(i)("ID Recuperation")
        dtCyclistData.Rows(j)("ID Baroudeur") = dtCyclistToBind.Rows(i)("ID Baroudeur")
        dtCyclistData.Rows(j)("ID Downhilling") = dtCyclistToBind.Rows(i)("ID Downhilling")
        dtCyclistData.Rows(j)("ID Potentiel") = dtCyclistToBind.Rows(i)("ID Potentiel")
        dtCyclistData.Rows(j)("ID Level") = dtCyclistToBind.Rows(i)("ID Level")
        dtCyclistData.Rows(j)("ID Level Points") = dtCyclistToBind.Rows(i)("ID Level Points")
        dtCyclistData.Rows(j)("ID Exploded") = dtCyclistToBind.Rows(i)("ID Exploded")
        dtCyclistData.Rows(j)("ID National Champion") = dtCyclistToBind.Rows(i)("ID National Champion")
        dtCyclistData.Rows(j)("ID National ITT Champion") = dtCyclistToBind.Rows(i)("ID National ITT Champion")
        dtCyclistData.Rows(j)("ID Is World Champion") = dtCyclistToBind.Rows(i)("ID Is World Champion")
        dtCyclistData.Rows(j)("ID Is World ITT Champion") = dtCyclistToBind.Rows(i)("ID Is World ITT Champion")
        dtCyclistData.Rows(j)("ID Was World Champion") = dtCyclistToBind.Rows(i)("ID Was World Champion")
        dtCyclistData.Rows(j)("ID Was National Champion") = dtCyclistToBind.Rows(i)("ID Was National Champion")
        dtCyclistData.Rows(j)("ID Temp Favo") = dtCyclistToBind.Rows(i)("ID Temp Favo")
        dtCyclistData.Rows(j)("ID Temp Deteste") = dtCyclistToBind.Rows(i)("ID Temp Deteste")
        dtCyclistData.Rows(j)("ID Weather Favo") = dtCyclistToBind.Rows(i)("ID Weather Favo")
        dtCyclistData.Rows(j)("ID Weather Deteste") = dtCyclistToBind.Rows(i)("ID Weather Deteste")
    Next

End Sub

''' <summary>
''' Clears the grid's data member while keeping the last DataSet as its source, so the grid no
''' longer shows a table.
''' </summary>
Public Sub UnbindDataToDataGrid()
    dgCyclist.SetDataBinding(myDataSet, "")
End Sub

Public Function IsCreated() As Boolean
    Return bCreated
End Function
''' <summary>
''' Row under the grid's cursor. RenameColumn treats -1 as having no current row.
''' </summary>
Public Function GetCurrentLigne() As Integer
    Return dgCyclist.CurrentRowIndex
End Function

''' <summary>
''' Serialises grid row `row` into 37 ';'-separated fields in column order, the same order
''' SetRowData reads. Numbers and Booleans go through ToString, so flags come out as "True" or
''' "False". Text cells are joined with +, so a DBNull in such a cell fails, unlike the &amp; lines.
''' A field that contains ';' would shift every later field.
''' </summary>
Public Function GetRowData(ByVal row As Integer) As String
    Dim szString As String = ""

    szString = szString & dgCyclist.Item(row, iIdentifiant).ToString & ";"
    szString = szString + dgCyclist.Item(row, iLastName) + ";"
    szString = szString + dgCyclist.Item(row, iFirstName) + ";"
    szString = szString + dgCyclist.Item(row, iCountry) + ";"
    szString = szString + dgCyclist.Item(row, iTeam) + ";"
    szString = szString & dgCyclist.Item(row, iPhoto).ToString & ";"
    szString = szString & dgCyclist.Item(row, iBirth_Day).ToString & ";"
    szString = szString & dgCyclist.Item(row, iBirth_Month).ToString & ";"
    szString = szString & dgCyclist.Item(row, iBirth_Year).ToString & ";"
    szString = szString & dgCyclist.Item(row, iAge_Decline).ToString & ";"
    szString = szString & dgCyclist.Item(row, iSize).ToString & ";"
    szString = szString + dgCyclist.Item(row, iPlain) + ";"
    szString = szString + dgCyclist.Item(row, iMountain) + ";"
    szString = szString + dgCyclist.Item(row, iHill) + ";"
    szString = szString + dgCyclist.Item(row, iCobble) + ";"
    szString = szString + dgCyclist.Item(row, iTime_Trial) + ";"
    szString = szString + dgCyclist.Item(row, iSprint) + ";"
    szString = szString + dgCyclist.Item(row, iAcceleration) + ";"
    szString = szString + dgCyclist.Item(row, iEndurance) + ";"
    szString = szString + dgCyclist.Item(row, iResistance) + ";"
    szString = szString + dgCyclist.Item(row, iRecuperation) + ";"
    szString = szString + dgCyclist.Item(row, iBaroudeur) + ";"
    szString = szString + dgCyclist.Item(row, iDownhilling) + ";"
    szString = szString + dgCyclist.Item(row, iPotentiel) + ";"
    szString = szString + dgCyclist.Item(row, iLevel) + ";"
    szString = szString + dgCyclist.Item(row, iLevel_Points) + ";"
    szString = szString + dgCyclist.Item(row, iExploded) + ";"
    szString = szString & dgCyclist.Item(row, iNational_Champion).ToString & ";"
    szString = szString & dgCyclist.Item(row, iNational_ITT_Champion).ToString & ";"
    szString = szString & dgCyclist.Item(row, iIs_World_Champion).ToString & ";"
    szString = szString & dgCyclist.Item(row, iIs_World_ITT_Champion).ToString & ";"
    szString = szString & dgCyclist.Item(row, iWas_World_Champion).ToString & ";"
    szString = szString & dgCyclist.Item(row, iWas_National_Champion).ToString & ";"
    szString = szString + dgCyclist.Item(row, iTemp_Favo) + ";"
    szString = szString + dgCyclist.Item(row, iTemp_Deteste) + ";"
    szString = szString + dgCyclist.Item(row, iMeteo_Favo) + ";"
    szString = szString + dgCyclist.Item(row, iMeteo_Deteste)

    Return szString
End Function

''' <summary>
''' Writes a string in GetRowData's format into grid row `row`, which is given as text and converted
''' with CInt. The string must split into exactly 37 parts; otherwise only a message is shown and
''' nothing changes. Field 0, the ID, is skipped, because that column is read-only and the ID of the
''' target row stays as it is.
''' </summary>
Public Function SetRowData(ByVal row As String, ByVal szString As String)
    Dim szTabString() As String = szString.Split(";"c)
    If szTabString.Length = iNbChamp Then
        dgCyclist.Item(CInt(row), iLastName) = szTabString(1)
        dgCyclist.Item(CInt(row), iFirstName) = szTabString(2)
        dgCyclist.Item(CInt(row), iCountry) = szTabString(3)
        dgCyclist.Item(CInt(row), iTeam) = szTabString(4)
        dgCyclist.Item(CInt(row), iPhoto) = szTabString(5)
        dgCyclist.Item(CInt(row), iBirth_Day) = szTabString(6)
        dgCyclist.Item(CInt(row), iBirth_Month) = szTabString(7)
        dgCyclist.Item(CInt(row), iBirth_Year) = szTabString(8)
        dgCyclist.Item(CInt(row), iAge_Decline) = szTabString(9)
        dgCyclist.Item(CInt(row), iSize) = szTabString(10)
        dgCyclist.Item(CInt(row), iPlain) = szTabString(11)
        dgCyclist.Item(CInt(row), iMountain) = szTabString(12)
        dgCyclist.Item(CInt(row), iHill) = szTabString(13)
        dgCyclist.Item(CInt(row), iCobble) = szTabString(14)
        dgCyclist.Item(CInt(row), iTime_Trial) = szTabString(15)
        dgCyclist.Item(CInt(row), iSprint) = szTabString(16)
        dgCyclist.Item(CInt(row), iAcceleration) = szTabString(17)
        dgCyclist.Item(CInt(row), iEndurance) = szTabString(18)
        dgCyclist.Item(CInt(row), iResistance) = szTabString(19)
        dgCyclist.Item(CInt(row), iRecuperation) = szTabString(20)
        dgCyclist.Item(CInt(row), iBaroudeur) = szTabString(21)
        dgCyclist.Item(CInt(row), iDownhilling) = szTabString(22)
        dgCyclist.Item(CInt(row), iPotentiel) = szTabString(23)
        dgCyclist.Item(CInt(row), iLevel) = szTabString(24)
        dgCyclist.Item(CInt(row), iLevel_Points) = szTabString(25)
        dgCyclist.Item(CInt(row), iExploded) = szTabString(26)
        ' Only the exact text "True" sets a flag; "False", "1" or anything else clears it. This
        ' matches the Boolean ToString output that GetRowData produces.
        If szTabString(27) = "True" Then
            dgCyclist.Item(CInt(row), iNational_Champion) = True
        Else
            dgCyclist.Item(CInt(row), iNational_Champion) = False
        End If
        If szTabString(28) = "True" Then
            dgCyclist.Item(CInt(row), iNational_ITT_Champion) = True
        Else
            dgCyclist.Item(CInt(row), iNational_ITT_Champion) = False
        End If
        If szTabString(29) = "True" Then
            dgCyclist.Item(CInt(row), iIs_World_Champion) = True
        Else
            dgCyclist.Item(CInt(row), iIs_World_Champion) = False
        End If
        If szTabString(30) = "True" Then
            dgCyclist.Item(CInt(row), iIs_World_ITT_Champion) = True
        Else
            dgCyclist.Item(CInt(row), iIs_World_ITT_Champion) = False
        End If
        If szTabString(31) = "True" Then
            dgCyclist.Item(CInt(row), iWas_World_Champion) = True
        Else
            dgCyclist.Item(CInt(row), iWas_World_Champion) = False
        End If
        If szTabString(32) = "True" Then
            dgCyclist.Item(CInt(row), iWas_National_Champion) = True
        Else
            dgCyclist.Item(CInt(row), iWas_National_Champion) = False
        End If
        dgCyclist.Item(CInt(row), iTemp_Favo) = szTabString(33)
        dgCyclist.Item(CInt(row), iTemp_Deteste) = szTabString(34)
        dgCyclist.Item(CInt(row), iMeteo_Favo) = szTabString(35)
        dgCyclist.Item(CInt(row), iMeteo_Deteste) = szTabString(36)
    Else
        MsgBox("Le nb de champs n'est pas compatibles pour SetRowData")
    End If
End Function

''' <summary>
''' Returns the 37 column widths in column order, joined with ';', in the format SetColumnWidth
''' reads back.
''' </summary>
Public Function GetColumnWidth()
    Dim szString As String = ""

    szString = szString & gridStyle.GridColumnStyles("ID Cyclist").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID LastName").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID FirstName").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Country").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Team").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Photo").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Birth Day").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Birth Month").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Birth Year").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Age Decline").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Size").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Plain").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Mountain").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Hill").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Cobble").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Time Trial").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Sprint").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Acceleration").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Endurance").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Resistance").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Recuperation").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Baroudeur").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Downhilling").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Potentiel").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Level").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Level Points").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Exploded").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID National Champion").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID National ITT Champion").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Is World Champion").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Is World ITT Champion").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Was World Champion").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Was National Champion").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Temp Favo").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Temp Deteste").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Weather Favo").Width.ToString & ";"
    szString = szString & gridStyle.GridColumnStyles("ID Weather Deteste").Width.ToString

    Return szString
End Function

''' <summary>
''' Applies 37 ';'-separated widths, such as a string returned by GetColumnWidth, in column order. A
''' wrong count only shows a message. A part that is not an integer makes Integer.Parse throw out of
''' this method, with the widths before it already applied.
''' </summary>
Public Sub SetColumnWidth(ByVal szString As String)
    Dim szTabString() As String = szString.Split(";"c)
    If szTabString.Length = iNbChamp Then
        gridStyle.GridColumnStyles("ID Cyclist").Width = (Integer.Parse(szTabString(0)))
        gridStyle.GridColumnStyles("ID LastName").Width = (Integer.Parse(szTabString(1)))
        gridStyle.GridColumnStyles("ID FirstName").Width = (Integer.Parse(szTabString(2)))
        gridStyle.GridColumnStyles("ID Country").Width = (Integer.Parse(szTabString(3)))
        gridStyle.GridColumnStyles("ID Team").Width = (Integer.Parse(szTabString(4)))
        gridStyle.GridColumnStyles("ID Photo").Width = (Integer.Parse(szTabString(5)))
        gridStyle.GridColumnStyles("ID Birth Day").Width = (Integer.Parse(szTabString(6)))
        gridStyle.GridColumnStyles("ID Birth Month").Width = (Integer.Parse(szTabString(7)))
        gridStyle.GridColumnStyles("ID Birth Year").Width = (Integer.Parse(szTabString(8)))
        gridStyle.GridColumnStyles("ID Age Decline").Width = (Integer.Parse(szTabString(9)))
        gridStyle.GridColumnStyles("ID Size").Width = (Integer.Parse(szTabString(10)))
        gridStyle.GridColumnStyles("ID Plain").Width = (Integer.Parse(szTabString(11)))
        gridStyle.GridColumnStyles("ID Mountain").Width = (Integer.Parse(szTabString(12)))
        gridStyle.GridColumnStyles("ID Hill").Width = (Integer.Parse(szTabString(13)))
        gridStyle.GridColumnStyles("ID Cobble").Width = (Integer.Parse(szTabString(14)))
        gridStyle.GridColumnStyles("ID Time Trial").Width = (Integer.Parse(szTabString(15)))
        gridStyle.GridColumnStyles("ID Sprint").Width = (Integer.Parse(szTabString(16)))
        gridStyle.GridColumnStyles("ID Acceleration").Width = (Integer.Parse(szTabString(17)))
        gridStyle.GridColumnStyles("ID Endurance").Width = (Integer.Parse(szTabString(18)))
        gridStyle.GridColumnStyles("ID Resistance").Width = (Integer.Parse(szTabString(19)))
        gridStyle.GridColumnStyles("ID Recuperation").Width = (Integer.Parse(szTabString(20)))
        gridStyle.GridColumnStyles("ID Baroudeur").Width = (Integer.Parse(szTabString(21)))
        gridStyle.GridColumnStyles("ID Downhilling").Width = (Integer.Parse(szTabString(22)))
        gridStyle.GridColumnStyles("ID Potentiel").Width = (Integer.Parse(szTabString(23)))
        gridStyle.GridColumnStyles("ID Level").Width = (Integer.Parse(szTabString(24)))
        gridStyle.GridColumnStyles("ID Level Points").Width = (Integer.Parse(szTabString(25)))
        gridStyle.GridColumnStyles("ID Exploded").Width = (Integer.Parse(szTabString(26)))
        gridStyle.GridColumnStyles("ID National Champion").Width = (Integer.Parse(szTabString(27)))
        gridStyle.GridColumnStyles("ID National ITT Champion").Width = (Integer.Parse(szTabString(28)))
        gridStyle.GridColumnStyles("ID Is World Champion").Width = (Integer.Parse(szTabString(29)))
        gridStyle.GridColumnStyles("ID Is World ITT Champion").Width = (Integer.Parse(szTabString(30)))
        gridStyle.GridColumnStyles("ID Was World Champion").Width = (Integer.Parse(szTabString(31)))
        gridStyle.GridColumnStyles("ID Was National Champion").Width = (Integer.Parse(szTabString(32)))
        gridStyle.GridColumnStyles("ID Temp Favo").Width = (Integer.Parse(szTabString(33)))
        gridStyle.GridColumnStyles("ID Temp Deteste").Width = (Integer.Parse(szTabString(34)))
        gridStyle.GridColumnStyles("ID Weather Favo").Width = (Integer.Parse(szTabString(35)))
        gridStyle.GridColumnStyles("ID Weather Deteste").Width = (Integer.Parse(szTabString(36)))
    Else
        MsgBox("Le nb de champs n'est pas compatibles pour redimentionner les colonnes de DataGridCyclist")
    End If
End Sub

''' <summary>
''' Writes a value into the given column of the current grid row. Any failure, such as a bad column
''' index, no current row, or a value the column cannot take, is swallowed and the cell is left
''' unchanged.
''' </summary>
Public Sub ModifyDataWithPanel(ByVal column As Integer, ByVal val As String)
    Try
        dgCyclist.Item(dgCyclist.CurrentRowIndex, column) = val
    Catch ex As System.Exception

    End Try
End Sub

''' <summary>
''' Takes 39 ';'-separated texts: 37 column headers in column order, then the words for Yes and No.
''' It renames the headers, replaces the Exploded combo items, and translates the Exploded cells of
''' the grid rows from the old words to the new ones.
''' </summary>
Public Sub RenameColumn(ByVal szString As String)
    Dim szTabString() As String = szString.Split(";"c)
    ' 37 header texts plus parts 37 and 38 for the new Yes and No words, which makes iNbChamp + 2
    ' parts.
    If szTabString.Length = iNbChamp + 2 Then
        gridStyle.GridColumnStyles("ID Cyclist").HeaderText = szTabString(0)
        gridStyle.GridColumnStyles("ID LastName").HeaderText = szTabString(1)
        gridStyle.GridColumnStyles("ID FirstName").HeaderText = szTabString(2)
        gridStyle.GridColumnStyles("ID Country").HeaderText = szTabString(3)
        gridStyle.GridColumnStyles("ID Team").HeaderText = szTabString(4)
        gridStyle.GridColumnStyles("ID Photo").HeaderText = szTabString(5)
        gridStyle.GridColumnStyles("ID Birth Day").HeaderText = szTabString(6)
        gridStyle.GridColumnStyles("ID Birth Month").HeaderText = szTabString(7)
        gridStyle.GridColumnStyles("ID Birth Year").HeaderText = szTabString(8)
        gridStyle.GridColumnStyles("ID Age Decline").HeaderText = szTabString(9)
        gridStyle.GridColumnStyles("ID Size").HeaderText = szTabString(10)
        gridStyle.GridColumnStyles("ID Plain").HeaderText = szTabString(11)
        gridStyle.GridColumnStyles("ID Mountain").HeaderText = szTabString(12)
        gridStyle.GridColumnStyles("ID Hill").HeaderText = szTabString(13)
        gridStyle.GridColumnStyles("ID Cobble").HeaderText = szTabString(14)
        gridStyle.GridColumnStyles("ID Time Trial").HeaderText = szTabString(15)
        gridStyle.GridColumnStyles("ID Sprint").HeaderText = szTabString(16)
        gridStyle.GridColumnStyles("ID Acceleration").HeaderText = szTabString(17)
        gridStyle.GridColumnStyles("ID Endurance").HeaderText = szTabString(18)
        gridStyle.GridColumnStyles("ID Resistance").HeaderText = szTabString(19)
        gridStyle.GridColumnStyles("ID Recuperation").HeaderText = szTabString(20)
        gridStyle.GridColumnStyles("ID Baroudeur").HeaderText = szTabString(21)
        gridStyle.GridColumnStyles("ID Downhilling").HeaderText = szTabString(22)
        gridStyle.GridColumnStyles("ID Potentiel").HeaderText = szTabString(23)
        gridStyle.GridColumnStyles("ID Level").HeaderText = szTabString(24)
        gridStyle.GridColumnStyles("ID Level Points").HeaderText = szTabString(25)
        gridStyle.GridColumnStyles("ID Exploded").HeaderText = szTabString(26)
        gridStyle.GridColumnStyles("ID National Champion").HeaderText = szTabString(27)
        gridStyle.GridColumnStyles("ID National ITT Champion").HeaderText = szTabString(28)
        gridStyle.GridColumnStyles("ID Is World Champion").HeaderText = szTabString(29)
        gridStyle.GridColumnStyles("ID Is World ITT Champion").HeaderText = szTabString(30)
        gridStyle.GridColumnStyles("ID Was World Champion").HeaderText = szTabString(31)
        gridStyle.GridColumnStyles("ID Was National Champion").HeaderText = szTabString(32)
        gridStyle.GridColumnStyles("ID Temp Favo").HeaderText = szTabString(33)
        gridStyle.GridColumnStyles("ID Temp Deteste").HeaderText = szTabString(34)
        gridStyle.GridColumnStyles("ID Weather Favo").HeaderText = szTabString(35)
        gridStyle.GridColumnStyles("ID Weather Deteste").HeaderText = szTabString(36)

        ' Hides and then shows the headers again so the grid lays out the new header texts.
        gridStyle.ColumnHeadersVisible = False
        gridStyle.ColumnHeadersVisible = True

        Dim rowYesNo As Integer
        Dim SwitchWriteOrNot As Boolean
        Dim beginLigne As Integer
        Dim szTabCbYesNo As String() = New String() {szTabString(37), szTabString(38)}
        cbYesNo.Items.Clear()
        cbYesNo.Items.AddRange(szTabCbYesNo)

        dgCyclist.GridLineColor = Color.Black
        rowYesNo = 0
        SwitchWriteOrNot = True

        ' The translation loop below runs only when the grid has a current row, and the current
        ' row is restored afterwards, since setting cells through Item can move it.
        beginLigne = dgCyclist.CurrentRowIndex
        If beginLigne > -1 Then

            ' Goes through the grid rows from 0 until Item throws past the last row, which ends
            ' the loop. A cell equal to the old szTradYes gets the new Yes word, and any other
            ' value gets the new No word. For example, old Yes/No and new Oui/Non turn "Yes" into
            ' "Oui" and "No" into "Non".
            Do While SwitchWriteOrNot

                Try
                    If dgCyclist.Item(rowYesNo, iExploded) = szTradYes Then
                        dgCyclist.Item(rowYesNo, iExploded) = szTabString(37)
                    Else
                        dgCyclist.Item(rowYesNo, iExploded) = szTabString(38)
                    End If
                    rowYesNo = rowYesNo + 1
                Catch ex As System.Exception
                    SwitchWriteOrNot = False
                End Try
            Loop

            dgCyclist.CurrentRowIndex = beginLigne
        End If
        ' Stored only after the loop, because the loop has to compare cells against the old Yes
        ' word. Rows of dtCyclistData that were not in the grid keep the old words.
        szTradYes = szTabString(37)
        szTradNo = szTabString(38)
    Else
        MsgBox("Le nb de champs n'est pas compatibles pour renomer les colonnes de DataGridCyclist")
    End If
End Sub

''' <summary>
''' Replaces the tooltip text of the two temperature text-box columns. This needs
''' CreateDataGridStyle to have made those controls first.
''' </summary>
Public Sub RenameTemperatures(ByVal szString As String)
    szListTemperatures = szString
    toolTip.SetToolTip(tbTempFavo, szListTemperatures)
    toolTip.SetToolTip(tbTempDeteste, szListTemperatures)
End Sub
''' <summary>
''' Same as RenameTemperatures for the two weather columns.
''' </summary>
Public Sub RenameWeather(ByVal szString As String)
    szListWeather = szString
    toolTip.SetToolTip(tbMeteoFavo, szListWeather)
    toolTip.SetToolTip(tbMeteoDeteste, szListWeather)
End Sub

'Fonctions Privés
'Conversion ID Team ID Country
Private Function FindIndexInListTeamKey(ByVal Id As String) As Integer
    ' Returns the index of the first key equal to Id, compared case-sensitively by String.Compare.
    ' If no key matches, or the list is empty, the function returns its default value 0, the same
    ' as a match on the first entry.
    Dim i As Integer
    For i = 0 To UBound(szaListTeamKey)
        If String.Compare(szaListTeamKey(i), Id) = 0 Then
            FindIndexInListTeamKey = i
            Exit For
        End If
    Next i
End Function
''' <summary>
''' Reverse lookup used by SaveTable: position of a team name, so the key at that position can be
''' written. An unknown name gives 0, the same as the first team.
''' </summary>
Private Function FindIndexInListTeamName(ByVal Id As String) As Integer
    Dim i As Integer
    For i = 0 To UBound(szaListTeamName)
        If String.Compare(szaListTeamName(i), Id) = 0 Then
            FindIndexInListTeamName = i
            Exit For
        End If
    Next i
End Function

''' <summary>
''' Same scan over the country keys, used by LoadTable. A key that is not in the list gives 0, and
''' so the first country name.
''' </summary>
Private Function FindIndexInListCountryKey(ByVal Id As String) As Integer
    Dim i As Integer
    For i = 0 To UBound(szaListCountryKey)
        If String.Compare(szaListCountryKey(i), Id) = 0 Then
            FindIndexInListCountryKey = i
            Exit For
        End If
    Next i
End Function
''' <summary>
''' Position of a country name, used by SaveTable to write the key at that position. An unknown name
''' gives 0, the same as the first country.
''' </summary>
Private Function FindIndexInListCountryName(ByVal Id As String) As Integer
    Dim i As Integer
    For i = 0 To UBound(szaListCountryName)
        If String.Compare(szaListCountryName(i), Id) = 0 Then
            FindIndexInListCountryName = i
            Exit For
        End If
    Next i
End Function
End Class
