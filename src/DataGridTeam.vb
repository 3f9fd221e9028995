''' <summary>
''' Manages a Windows Forms DataGrid of teams: it loads team lines from a semicolon-separated file
''' into a full DataTable, copies the rows that match a text filter into a second table bound to the
''' grid, and writes the full table back to the file. CreateTeamStyle must run first, because it
''' stores the grid and the paired country and division name and key lists, and builds the column
''' style whose indexes the tables and the grid share. Country, official country and division are
''' held as names in memory and as keys in the file, translated by the FindIndex lookups on load and
''' save. Edits in the bound table reach the full table through SaveModif, and deletions reach it
''' through the RowDeleting handler, before SaveTable writes it out. The other methods read and
''' write single grid rows, column widths and header texts as ten-field semicolon strings.
''' </summary>
Public Class DataGridTeam

    ''' <summary>
    ''' Set only by CreateTeamStyle and reported by IsCreated, so callers can tell whether the grid,
    ''' the lists and the style are in place.
    ''' </summary>
    Private bCreated As Boolean = False
    Private bTeamFiltreExisting As Boolean = False
    ''' <summary>
    ''' iNumRowData counts rows loaded from the file. iNumRowBinded counts rows in the filtered
    ''' table, less those deleted in the grid, and bounds the merge in SaveModif.
    ''' </summary>
    Public iNumRowData As Integer = 0
    Public iNumRowBinded As Integer = 0
    ''' <summary>
    ''' ID of the last data line LoadTable read, which is not necessarily the highest ID;
    ''' FiltreTable seeds the IDs of rows added in the grid from it.
    ''' </summary>
    Private iLastIdLoad As Integer = 0

    ''' <summary>
    ''' Empty until CreateTeamStyle supplies the lists, so UBound gives -1 and no lookup matches.
    ''' Each name array is paired with its key array by position: the name at index i goes with the
    ''' key at index i.
    ''' </summary>
    Private szaListCountryName() As String = New String(-1) {}
    Private szaListCountryKey() As String = New String(-1) {}
    Private szaListDivisionName() As String = New String(-1) {}
    Private szaListDivisionKey() As String = New String(-1) {}

    Private dgTeam As System.Windows.Forms.DataGrid  'Datagrid Team'

    ''' <summary>
    ''' dtTeamData holds every team read from the file and is what SaveTable writes; dtTeamToBind is
    ''' the filtered copy that the grid edits.
    ''' </summary>
    Private dtTeamData As DataTable     'DataTable Team'
    Private dtTeamToBind As DataTable

    ''' <summary>
    ''' Replaced by both LoadTable and FiltreTable, so it holds only the latest table; the grid
    ''' binds to its "Team" table, which matches the style's MappingName.
    ''' </summary>
    Private myDataSet As DataSet     'DataSet'
    Private gridStyle As DataGridTableStyle  'Mise en page du DataGrid'

    ''' <summary>
    ''' These indexes are used both as grid column positions and as DataRow column positions, so the
    ''' style columns must stay in the same order as the table columns built in LoadTable and
    ''' FiltreTable.
    ''' </summary>
    Private iIdentifiant As Integer  'Champs 0 colonne 0 du DataGrid'
    Private iNom As Integer        'Champs 1 colonne 1 du DataGrid' 
    Private iAbbréviation As Integer        'Champs 2 colonne 2 du DataGrid'
    Private iNomRaccourci As Integer        'Champs 3 colonne 3 du DataGrid'
    Private iPays As Integer        'Champs 4 colonne 4 du DataGrid'
    Private iPaysAdministration As Integer        'Champs 5 colonne 5 du DataGrid'
    Private iDivision As Integer        'Champs 6 colonne 6 du DataGrid'
    Private iRangAnnéePrécédente As Integer        'Champs 7 colonne 7 du DataGrid'
    Private iBudgetInitial As Integer        'Champs 8 colonne 8 du DataGrid'
    Private iMail As Integer        'Champs 9 colonne 9 du DataGrid'

    ''' <summary>
    ''' Exact field count that SetRowData, SetColumnWidth and RenameColumn require in the strings
    ''' they split.
    ''' </summary>
    Private iNbChamp As Integer = 10 ' Nombre de champs dans TeamsManager

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Must run before LoadTable, which reads the lists stored here, and before FiltreTable, which
    ''' binds the grid stored here. The arrays are kept by reference, not copied.
    ''' </summary>
    Public Sub CreateTeamStyle(ByVal _dgTeam As DataGrid, ByVal _ListCountryName() As String, ByVal _ListCountryKey() As String, ByVal _ListDivisionName() As String, ByVal _ListDivisionKey() As String)

        bCreated = True

        dgTeam = _dgTeam

        szaListCountryName = _ListCountryName
        szaListCountryKey = _ListCountryKey
        szaListDivisionName = _ListDivisionName
        szaListDivisionKey = _ListDivisionKey

        CreateDataGridStyle()

    End Sub


    Private Sub CreateDataGridStyle()

        gridStyle = New DataGridTableStyle
        ' MappingName must equal the DataTable name "Team" for the grid to apply this style to the
        ' bound table.
        gridStyle.MappingName = "Team"

        Try
            ' Drops the style left by an earlier call, because the grid rejects a second style
            ' with the same mapping name. When no style exists the exception is ignored.
            dgTeam.TableStyles.RemoveAt(0)
        Catch ex As Exception
        End Try


        '---------------------- Champ Identifiant ------------------'
        Dim columnIdentifiant As DataGridTextBoxColumn = New DataGridTextBoxColumn
        ' Each MappingName must match a column name of the DataTables, or the column shows no
        ' data.
        columnIdentifiant.MappingName = "ID Team"
        columnIdentifiant.HeaderText = "Identifiant"
        columnIdentifiant.Width = 60
        gridStyle.GridColumnStyles.Add(columnIdentifiant) ' Ajout de la colonne Identifiant au DataGridStyle
        iIdentifiant = 0

        '---------------------- Champ Nom ------------------'
        Dim columnNom As DataGridTextBoxColumn = New DataGridTextBoxColumn
        columnNom.MappingName = "ID Name"
        columnNom.HeaderText = "Nom"
        columnNom.Width = 240
        gridStyle.GridColumnStyles.Add(columnNom) ' Ajout de la colonne Nom au DataGridStyle
        iNom = 1

        '---------------------- Champ Abbreviation ------------------'
        Dim columnAbbréviation As DataGridTextBoxColumn = New DataGridTextBoxColumn
        columnAbbréviation.MappingName = "ID Abbreviation"
        columnAbbréviation.HeaderText = "Abbréviation"
        columnAbbréviation.Width = 60
        gridStyle.GridColumnStyles.Add(columnAbbréviation) ' Ajout de la colonne Abbreviation au DataGridStyle
        iAbbréviation = 2

        '---------------------- Champ NomRaccourci ------------------'
        Dim columnNomRaccourci As DataGridTextBoxColumn = New DataGridTextBoxColumn
        columnNomRaccourci.MappingName = "ID shortname"
        columnNomRaccourci.HeaderText = "Nom raccourci"
        columnNomRaccourci.Width = 100
        gridStyle.GridColumnStyles.Add(columnNomRaccourci) ' Ajout de la colonne NomRaccourci au DataGridStyle
        iNomRaccourci = 3

        '---------------------- Champ Country ------------------'
        Dim columnPays As New DataGridControlColumn(GetType(ComboBox), "Text", "", 120, 22, 22)
        columnPays.MappingName = "ID Country"
        columnPays.HeaderText = "Pays"
        columnPays.Width = 100

        gridStyle.GridColumnStyles.Add(columnPays) ' Ajout de la colonne Country au DataGridStyle

        iPays = 4
        ' The combo lists names, not keys, which is why both tables keep names and only the file
        ' keeps keys.
        Dim cbColumnPays As ComboBox = CType(columnPays.InnerControl, ComboBox)
        cbColumnPays.Items.AddRange(szaListCountryName) ' Rajout des différents éléments


        '---------------------- Champ CountryAdmin ------------------'
        Dim columnPaysAdministration As New DataGridControlColumn(GetType(ComboBox), "Text", "", 120, 22, 22)

        columnPaysAdministration.MappingName = "ID Official Country"
        columnPaysAdministration.HeaderText = "Pays (Administration)"
        columnPaysAdministration.Width = 100

        gridStyle.GridColumnStyles.Add(columnPaysAdministration) ' Ajout de la colonne Country au DataGridStyle
        iPaysAdministration = 5

        Dim cbColumnPaysAdministration As ComboBox = CType(columnPaysAdministration.InnerControl, ComboBox)
        ' The official country combo offers the same country names as the country column.
        cbColumnPaysAdministration.Items.AddRange(szaListCountryName) ' Rajout des différents éléments


        '---------------------- Champ Division ------------------'
        Dim columnDivision As New DataGridControlColumn(GetType(ComboBox), "Text", "", 120, 22, 22)

        columnDivision.MappingName = "ID Division"
        columnDivision.HeaderText = "Division"
        columnDivision.Width = 100

        gridStyle.GridColumnStyles.Add(columnDivision) ' Ajout de la colonne Division au DataGridStyle
        iDivision = 6

        Dim cbColumnDivision As ComboBox = CType(columnDivision.InnerControl, ComboBox)
        ' Division names fill this combo, so a division chosen in the grid is stored as its name.
        cbColumnDivision.Items.AddRange(szaListDivisionName) ' Rajout des différents éléments

        '---------------------- Champ RangAnnéePrécédente ------------------'
        Dim columnRangAnnéePrécédente As DataGridTextBoxColumn = New DataGridTextBoxColumn
        columnRangAnnéePrécédente.MappingName = "ID UCI Last Year"
        columnRangAnnéePrécédente.HeaderText = "Rang année précédente"
        columnRangAnnéePrécédente.Width = 100
        gridStyle.GridColumnStyles.Add(columnRangAnnéePrécédente) ' Ajout de la colonne RangAnnéePrécédente au DataGridStyle
        iRangAnnéePrécédente = 7

        '---------------------- Champ BudgetInitial ------------------'
        Dim columnBudgetInitial As DataGridTextBoxColumn = New DataGridTextBoxColumn
        columnBudgetInitial.MappingName = "ID INITIAL AMOUNT"
        columnBudgetInitial.HeaderText = "Budget initial"
        columnBudgetInitial.Width = 100
        gridStyle.GridColumnStyles.Add(columnBudgetInitial) ' Ajout de la colonne BudgetInitial au DataGridStyle
        iBudgetInitial = 8

        '---------------------- Champ Mail ------------------'
        Dim columnMail As DataGridTextBoxColumn = New DataGridTextBoxColumn
        columnMail.MappingName = "ID MAIL"
        columnMail.HeaderText = "Mail"
        columnMail.Width = 100
        gridStyle.GridColumnStyles.Add(columnMail) ' Ajout de la colonne Mail au DataGridStyle
        iMail = 9

        ' The style takes effect once FiltreTable binds the grid to a table named "Team".
        dgTeam.TableStyles.Add(gridStyle)

    End Sub


    ''' <summary>
    ''' This rebuilds dtTeamData from the CSV file in the current directory. Any error stops the
    ''' load, closes the file and is reported.
    ''' </summary>
    Public Sub LoadTable()

        Dim szTeamString As String
        Dim szTeamTable() As String
        Dim drNewrow As DataRow
        Dim bIsFirstLine As Boolean

        ' A new table on each call, so reloading discards every unsaved edit and deletion made in
        ' the previous one.
        dtTeamData = New DataTable("Team")
        iNumRowData = 0
        Dim column As New DataColumn()
        column.DataType = System.Type.GetType("System.Int32")
        column.ColumnName = "ID Team"
        column.ReadOnly = True
        ' ID Team is also the primary key: a duplicate ID in the file raises a constraint error
        ' that ends the load, and the rows read before it stay in the table.
        column.Unique = True
        column.AutoIncrement = True

        dtTeamData.Columns.Add(column)
        dtTeamData.Columns.Add(New DataColumn("ID Name", System.Type.GetType("System.String")))
        dtTeamData.Columns.Add(New DataColumn("ID Abbreviation", System.Type.GetType("System.String")))
        dtTeamData.Columns.Add(New DataColumn("ID shortname", System.Type.GetType("System.String")))
        dtTeamData.Columns.Add(New DataColumn("ID Country", System.Type.GetType("System.String")))
        dtTeamData.Columns.Add(New DataColumn("ID Official Country", System.Type.GetType("System.String")))
        dtTeamData.Columns.Add(New DataColumn("ID Division", System.Type.GetType("System.String")))
        dtTeamData.Columns.Add(New DataColumn("ID UCI Last Year", System.Type.GetType("System.Int32")))
        dtTeamData.Columns.Add(New DataColumn("ID INITIAL AMOUNT", System.Type.GetType("System.Int32")))
        dtTeamData.Columns.Add(New DataColumn("ID MAIL", System.Type.GetType("System.String")))

        ' The primary key lets TeamToBind_RowDeleting find the source row by ID with Rows.Find.
        Dim pk(0) As DataColumn
        pk(0) = dtTeamData.Columns("ID Team")
        dtTeamData.PrimaryKey = pk

        myDataSet = New DataSet
        myDataSet.Tables.Add(dtTeamData)

        bIsFirstLine = True

        ' FreeFile returns a file number not yet in use for the FileOpen calls below.
        Dim oFile As Integer = FreeFile()

        Try
            ' Reads from the process's current directory, while SaveTable writes under a path
            ' supplied by the caller.
            FileOpen(oFile, (Environment.CurrentDirectory & "\CSV\Team.csv"), OpenMode.Input, OpenAccess.Read)


            While Not EOF(oFile)

                szTeamString = LineInput(oFile)

                ' The first line is a header and is skipped.
                If bIsFirstLine = True Then
                    bIsFirstLine = False
                Else
                    ' Fields are split on ';' with no quoting, so a name containing ';' shifts
                    ' every later field. A line with fewer than ten fields throws at the missing
                    ' index and ends the load.
                    szTeamTable = szTeamString.Split(";")
                    drNewrow = dtTeamData.NewRow()

                    drNewrow("ID Team") = szTeamTable(0)
                    drNewrow("ID Name") = szTeamTable(1)
                    drNewrow("ID Abbreviation") = szTeamTable(2)
                    ' Lookup of a column by name falls back to a case-insensitive match, so "ID
                    ' Shortname" reaches the "ID shortname" column, as "ID INiTIAL AMOUNT" does
                    ' below.
                    drNewrow("ID Shortname") = szTeamTable(3)
                    ' The file stores keys; each is turned into the name at the same index. An
                    ' unknown key makes the lookup return 0, so the first name is used; with an
                    ' empty list, indexing 0 throws and ends the load.
                    drNewrow("ID Country") = szaListCountryName(FindIndexInListCountryKey(szTeamTable(4)))
                    drNewrow("ID Official Country") = szaListCountryName(FindIndexInListCountryKey(szTeamTable(5)))
                    drNewrow("ID Division") = szaListDivisionName(FindIndexInListDivisionKey(szTeamTable(6)))

                    ' This column and the amount below are Int32, so a non-numeric field throws
                    ' and ends the load.
                    drNewrow("ID UCI Last Year") = szTeamTable(7)
                    drNewrow("ID INiTIAL AMOUNT") = szTeamTable(8).ToString
                    drNewrow("ID MAIL") = szTeamTable(9)

                    dtTeamData.Rows.Add(drNewrow)
                    iNumRowData = iNumRowData + 1

                    ' Overwritten on each line, so after the loop it holds the ID of the last
                    ' line: lines with IDs 310, 340 and 320 leave 320.
                    iLastIdLoad = CInt(szTeamTable(0))
                End If
            End While

            FileClose(oFile)

        Catch ex As Exception
            ' The file is closed on the error path too, which frees the file number before the
            ' message is shown.
            FileClose(oFile)
            MsgBox("Pb pour charger la table Team : " & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Names in the grid are saved as their codes under path\CSV\Team.csv. An error on opening the
    ''' file is reported.
    ''' </summary>
    Public Sub SaveTable(ByVal path As String)

        Dim file As Integer
        Dim drTeamRow As DataRow
        Dim bIsFirstLine As Boolean

        bIsFirstLine = True

        Try
            file = FreeFile()
            ' OpenMode.Output replaces any existing file at this path.
            FileOpen(file, (path & "\CSV\Team.csv"), OpenMode.Output, OpenAccess.Write)
            PrintLine(file, "Identifiant;Nom;Abbréviation;Nom (raccourci);Pays;Pays (Administration);Division;Rang année précédente")

            ' Rows deleted through the grid are still listed here, marked Deleted; reading their
            ' fields throws, the inner Catch skips them, and that is how deletions are left out of
            ' the file.
            For Each drTeamRow In dtTeamData.Rows
                Try
                    ' Names go back to keys by position: name, then its index in the name list,
                    ' then the key at that index. An unknown name falls to index 0 and saves the
                    ' first key. Fields come out in the order LoadTable reads them.
                    PrintLine(file, drTeamRow(iIdentifiant) & ";" & drTeamRow(iNom) & ";" & drTeamRow(iAbbréviation) & ";" & drTeamRow(iNomRaccourci) & ";" & szaListCountryKey(FindIndexInListCountryName(drTeamRow(iPays))) & ";" & szaListCountryKey(FindIndexInListCountryName(drTeamRow(iPaysAdministration))) & ";" & szaListDivisionKey(FindIndexInListDivisionName(drTeamRow(iDivision))) & ";" & drTeamRow(iRangAnnéePrécédente) & ";" & drTeamRow(iBudgetInitial) & ";" & drTeamRow(iMail))
                Catch ex As Exception
                End Try
            Next
            FileClose(file)
        Catch ex As Exception
            MsgBox("Pb pour sauver la table Team : " & ex.ToString)
        End Try
    End Sub


    Public Sub FiltreTable(ByVal cbChampsTeamIndex As Integer, ByVal tbValeurTeamText As String)

        ' Built with the same ten columns as dtTeamData, so values copy across by column position.
        dtTeamToBind = New DataTable("Team")
        bTeamFiltreExisting = True

        Dim column As New DataColumn()
        column.DataType = System.Type.GetType("System.Int32")

        column.ColumnName = "ID Team"
        column.ReadOnly = True
        column.Unique = True
        column.AutoIncrement = True

        dtTeamToBind.Columns.Add(column)
        dtTeamToBind.Columns.Add(New DataColumn("ID Name", System.Type.GetType("System.String")))
        dtTeamToBind.Columns.Add(New DataColumn("ID Abbreviation", System.Type.GetType("System.String")))
        dtTeamToBind.Columns.Add(New DataColumn("ID shortname", System.Type.GetType("System.String")))
        dtTeamToBind.Columns.Add(New DataColumn("ID Country", System.Type.GetType("System.String")))
        dtTeamToBind.Columns.Add(New DataColumn("ID Official Country", System.Type.GetType("System.String")))
        dtTeamToBind.Columns.Add(New DataColumn("ID Division", System.Type.GetType("System.String")))
        dtTeamToBind.Columns.Add(New DataColumn("ID UCI Last Year", System.Type.GetType("System.Int32")))
        dtTeamToBind.Columns.Add(New DataColumn("ID INITIAL AMOUNT", System.Type.GetType("System.Int32")))
        dtTeamToBind.Columns.Add(New DataColumn("ID MAIL", System.Type.GetType("System.String")))

        Dim pk(0) As DataColumn
        pk(0) = dtTeamToBind.Columns("ID Team")
        dtTeamToBind.PrimaryKey = pk
        ' The handler is attached to each new bound table, so every deletion made in the grid
        ' reaches dtTeamData.
        AddHandler dtTeamToBind.RowDeleting, AddressOf TeamToBind_RowDeleting

        myDataSet = New DataSet
        myDataSet.Tables.Add(dtTeamToBind)

        Dim drNewrow As DataRow
        iNumRowBinded = 0

        ' A matching row is copied with its ID, so each bound row keeps the ID of its source row,
        ' which SaveModif relies on to pair them.
        For Each drTeamRow As DataRow In dtTeamData.Rows

            Try
                drNewrow = dtTeamToBind.NewRow()

                If CBool(CheckTeamRow(cbChampsTeamIndex, drTeamRow, tbValeurTeamText)) = True Then
                    drNewrow("ID Team") = drTeamRow(iIdentifiant)
                    drNewrow("ID Name") = drTeamRow(iNom)
                    drNewrow("ID Abbreviation") = drTeamRow(iAbbréviation)
                    drNewrow("ID shortname") = drTeamRow(iNomRaccourci)
                    drNewrow("ID Country") = drTeamRow(iPays)
                    drNewrow("ID Official Country") = drTeamRow(iPaysAdministration)
                    drNewrow("ID Division") = drTeamRow(iDivision)
                    drNewrow("ID UCI Last Year") = drTeamRow(iRangAnnéePrécédente)
                    drNewrow("ID INITIAL AMOUNT") = drTeamRow(iBudgetInitial)
                    drNewrow("ID MAIL") = drTeamRow(iMail)

                    dtTeamToBind.Rows.Add(drNewrow)
                    iNumRowBinded = iNumRowBinded + 1
                End If

            Catch ex As Exception
                ' An error on one row shows a message and the loop goes on with the next row.
                MsgBox("Pb pour Filtrer la table Team : " & ex.ToString)
            End Try
        Next

        ' Rows added in the grid take IDs upward from iLastIdLoad + 1 in steps of 10: with 340 as
        ' the last loaded ID, new rows get 341, 351, 361.
        dtTeamToBind.Columns("ID Team").AutoIncrementSeed = iLastIdLoad + 1
        dtTeamToBind.Columns("ID Team").AutoIncrementStep = 10

        dgTeam.SetDataBinding(myDataSet, "Team")

        ' With no matching rows the grid is read-only and disabled, so no row can be typed into an
        ' empty filter result.
        If (iNumRowBinded <> 0) Then
            dgTeam.ReadOnly = False
        Else
            dgTeam.ReadOnly = True
        End If
        dgTeam.Enabled = iNumRowBinded <> 0

    End Sub

    ''' <summary>
    ''' Declared with no return type, so it returns Object, which FiltreTable converts with CBool.
    ''' </summary>
    Private Function CheckTeamRow(ByVal cbChampsTeamIndex As Integer, ByVal row As DataRow, ByVal tbValeurTeamText As String)

        ' The index is shifted by one, so filter choice 0 searches the name column and ID Team is
        ' never searched. Both sides are lowercased, so "abc" matches "Team ABC"; an empty filter
        ' text is found at position 0, so every row passes.
        If (LCase(row(cbChampsTeamIndex + 1)).IndexOf(LCase(tbValeurTeamText))) >= 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' A row deleted in the grid leaves dtTeamData as well, and the bound count follows, so
    ''' SaveModif and SaveTable see the deletion.
    ''' </summary>
    Private Sub TeamToBind_RowDeleting(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        ' Find uses the primary key set in LoadTable; Delete marks the source row Deleted rather
        ' than removing it, which SaveTable then skips.
        dtTeamData.Rows.Find(e.Row("ID Team")).Delete()
        iNumRowBinded = iNumRowBinded - 1
    End Sub

    ''' <summary>
    ''' Copies values from the bound rows back into dtTeamData, matching them by ID. iIndex1 starts
    ''' at 0 and only moves forward, which relies on the bound rows keeping the order of their
    ''' source rows, as FiltreTable copies them. Example: source IDs 10, 20, 30 and bound IDs 10,
    ''' 30: bound row 0 stops at index 0, and bound row 1 scans on to index 2.
    ''' </summary>
    Public Sub SaveModif()

        Dim i As Integer
        Dim iIndex1 As Integer

        ' Only the first iNumRowBinded bound rows are merged, and the ID column itself is never
        ' copied.
        For i = 0 To (iNumRowBinded - 1)

            Do While (dtTeamData.Rows(iIndex1)("ID Team") <> (dtTeamToBind.Rows(i)("ID Team")))
                iIndex1 = iIndex1 + 1
            Loop

            dtTeamData.Rows(iIndex1)("ID Name") = dtTeamToBind.Rows(i)("ID Name")
            dtTeamData.Rows(iIndex1)("ID Abbreviation") = dtTeamToBind.Rows(i)("ID Abbreviation")
            dtTeamData.Rows(iIndex1)("ID shortname") = dtTeamToBind.Rows(i)("ID shortname")
            dtTeamData.Rows(iIndex1)("ID Country") = dtTeamToBind.Rows(i)("ID Country")
            dtTeamData.Rows(iIndex1)("ID Official Country") = dtTeamToBind.Rows(i)("ID Official Country")
            dtTeamData.Rows(iIndex1)("ID Division") = dtTeamToBind.Rows(i)("ID Division")
            dtTeamData.Rows(iIndex1)("ID UCI Last Year") = dtTeamToBind.Rows(i)("ID UCI Last Year")
            dtTeamData.Rows(iIndex1)("ID INITIAL AMOUNT") = dtTeamToBind.Rows(i)("ID INITIAL AMOUNT")
            dtTeamData.Rows(iIndex1)("ID MAIL") = dtTeamToBind.Rows(i)("ID MAIL")
        Next

    End Sub

    Public Sub UnbindDataToDataGrid()
        ' An empty member leaves the grid on the DataSet without the "Team" table, so its rows are
        ' no longer shown.
        dgTeam.SetDataBinding(myDataSet, "")
    End Sub

    Public Function IsCreated() As Boolean
        Return bCreated
    End Function

    Public Function GetCurrentLigne() As Integer
        ' Row index of the grid's current cell, used by callers to address GetRowData and
        ' SetRowData.
        Return dgTeam.CurrentRowIndex
    End Function


    ''' <summary>
    ''' Reads one grid row as ten semicolon-separated fields in column order, the layout SetRowData
    ''' expects.
    ''' </summary>
    Public Function GetRowData(ByVal row As Integer) As String

        Dim szRowString As String = ""


        szRowString = szRowString & dgTeam.Item(row, iIdentifiant).ToString & ";" ' On commence par récupérer l'index de rangée actuel'
        szRowString = szRowString + dgTeam.Item(row, iNom) + ";"
        szRowString = szRowString + dgTeam.Item(row, iAbbréviation) + ";"
        szRowString = szRowString + dgTeam.Item(row, iNomRaccourci) + ";"
        szRowString = szRowString + dgTeam.Item(row, iPays) + ";"
        szRowString = szRowString + dgTeam.Item(row, iPaysAdministration) + ";"
        szRowString = szRowString & dgTeam.Item(row, iDivision).ToString & ";"
        szRowString = szRowString & dgTeam.Item(row, iRangAnnéePrécédente).ToString & ";"
        szRowString = szRowString & dgTeam.Item(row, iBudgetInitial).ToString & ";"
        szRowString = szRowString + dgTeam.Item(row, iMail)


        Return szRowString

    End Function

    ''' <summary>
    ''' row arrives as a string and is converted with CInt. Field 0, the ID, is ignored, so the row
    ''' keeps its identifier. A string with any other field count than ten changes nothing and shows
    ''' a message.
    ''' </summary>
    Public Function SetRowData(ByVal row As String, ByVal szString As String)

        Dim szArrayData() As String
        szArrayData = szString.Split(";")
        If szArrayData.Length = iNbChamp Then
            dgTeam.Item(CInt(row), iNom) = szArrayData(1)
            dgTeam.Item(CInt(row), iAbbréviation) = szArrayData(2)
            dgTeam.Item(CInt(row), iNomRaccourci) = szArrayData(3)
            dgTeam.Item(CInt(row), iPays) = szArrayData(4)
            dgTeam.Item(CInt(row), iPaysAdministration) = szArrayData(5)
            dgTeam.Item(CInt(row), iDivision) = szArrayData(6)
            dgTeam.Item(CInt(row), iRangAnnéePrécédente) = szArrayData(7)
            dgTeam.Item(CInt(row), iBudgetInitial) = szArrayData(8)
            dgTeam.Item(CInt(row), iMail) = szArrayData(9)
        Else
            MsgBox("Le nb de champs n'est pas compatibles pour setRowData dans le datagrid Team")
        End If

    End Function

    ''' <summary>
    ''' Widths come out in the same ten-field order SetColumnWidth reads, so the pair can store and
    ''' restore a layout.
    ''' </summary>
    Public Function GetColumnWidth()

        Dim szWidthString As String = ""
        szWidthString = szWidthString + gridStyle.GridColumnStyles("ID Team").Width.ToString() + ";"
        szWidthString = szWidthString + gridStyle.GridColumnStyles("ID Name").Width.ToString() + ";"
        szWidthString = szWidthString + gridStyle.GridColumnStyles("ID Abbreviation").Width.ToString() + ";"
        szWidthString = szWidthString + gridStyle.GridColumnStyles("ID Shortname").Width.ToString() + ";"
        szWidthString = szWidthString + gridStyle.GridColumnStyles("ID Country").Width.ToString() + ";"
        szWidthString = szWidthString + gridStyle.GridColumnStyles("ID Official Country").Width.ToString() + ";"
        szWidthString = szWidthString + gridStyle.GridColumnStyles("ID Division").Width.ToString() + ";"
        szWidthString = szWidthString + gridStyle.GridColumnStyles("ID UCI Last Year").Width.ToString() + ";"
        szWidthString = szWidthString + gridStyle.GridColumnStyles("ID INITIAL AMOUNT").Width.ToString() + ";"
        szWidthString = szWidthString + gridStyle.GridColumnStyles("ID MAIL").Width.ToString()

        Return szWidthString

    End Function

    Public Sub SetColumnWidth(ByVal szString As String)

        Dim szArrayData() As String
        szArrayData = szString.Split(";")
        If szArrayData.Length = iNbChamp Then
            ' Int32.Parse throws on a non-numeric width; widths set before it stay changed and the
            ' exception reaches the caller.
            gridStyle.GridColumnStyles("ID Team").Width = Int32.Parse(szArrayData(0))
            gridStyle.GridColumnStyles("ID Name").Width = Int32.Parse(szArrayData(1))
            gridStyle.GridColumnStyles("ID Abbreviation").Width = Int32.Parse(szArrayData(2))
            gridStyle.GridColumnStyles("ID Shortname").Width = Int32.Parse(szArrayData(3))
            gridStyle.GridColumnStyles("ID Country").Width = Int32.Parse(szArrayData(4))
            gridStyle.GridColumnStyles("ID Official Country").Width = Int32.Parse(szArrayData(5))
            gridStyle.GridColumnStyles("ID Division").Width = Int32.Parse(szArrayData(6))
            gridStyle.GridColumnStyles("ID UCI Last Year").Width = Int32.Parse(szArrayData(7))
            gridStyle.GridColumnStyles("ID INITIAL AMOUNT").Width = Int32.Parse(szArrayData(8))
            gridStyle.GridColumnStyles("ID MAIL").Width = Int32.Parse(szArrayData(9))
        Else
            MsgBox("Le nb de champs n'est pas compatibles pour redimentionner les colonnes de DataGridTeam")
        End If

    End Sub

    Public Sub ModifyDataWithPanel(ByVal column As Integer, ByVal val As String)

        Try
            ' column uses the same 0 to 9 numbering as the index fields. Any failure, such as
            ' having no current row, is ignored and the cell keeps its old value.
            dgTeam.Item(dgTeam.CurrentRowIndex, column) = val
        Catch ex As Exception
        End Try

    End Sub

    Public Sub RenameColumn(ByVal szString As String)

        Dim szArrayData() As String
        szArrayData = szString.Split(";")
        If szArrayData.Length = iNbChamp Then
            ' Texts follow the same ten-field order as GetColumnWidth and SetColumnWidth; only the
            ' captions change, not the mapping names.
            gridStyle.GridColumnStyles("ID Team").HeaderText = szArrayData(0)
            gridStyle.GridColumnStyles("ID Name").HeaderText = szArrayData(1)
            gridStyle.GridColumnStyles("ID Abbreviation").HeaderText = szArrayData(2)
            gridStyle.GridColumnStyles("ID Shortname").HeaderText = szArrayData(3)
            gridStyle.GridColumnStyles("ID Country").HeaderText = szArrayData(4)
            gridStyle.GridColumnStyles("ID Official Country").HeaderText = szArrayData(5)
            gridStyle.GridColumnStyles("ID Division").HeaderText = szArrayData(6)
            gridStyle.GridColumnStyles("ID UCI Last Year").HeaderText = szArrayData(7)
            gridStyle.GridColumnStyles("ID INITIAL AMOUNT").HeaderText = szArrayData(8)
            gridStyle.GridColumnStyles("ID MAIL").HeaderText = szArrayData(9)

            ' Hiding and showing the headers makes the grid lay out and draw the header row again
            ' with the new texts.
            gridStyle.ColumnHeadersVisible = False
            gridStyle.ColumnHeadersVisible = True

        Else
            MsgBox("Le nb de champs n'est pas compatibles pour remoner les colonnes du datagrid Team")
        End If

    End Sub


    ''' <summary>
    ''' Linear, case-sensitive scan in which the first match wins, so a duplicate key maps to its
    ''' earliest index. Used by LoadTable to turn a file key into a country name.
    ''' </summary>
    Private Function FindIndexInListCountryKey(ByVal Id As String) As Integer

        Dim i As Integer

        For i = 0 To UBound(szaListCountryKey, 1)
            If (String.Compare(Me.szaListCountryKey(i), Id) = 0) Then
                Return i
            End If
        Next

        ' Nothing converts to 0 for an Integer, so a missing key gives the same index as the first
        ' entry.
        Return Nothing

    End Function

    ''' <summary>
    ''' Same search over the country names, used by SaveTable to turn a grid name back into its key;
    ''' a missing name also gives 0.
    ''' </summary>
    Private Function FindIndexInListCountryName(ByVal Id As String) As Integer

        Dim i As Integer

        For i = 0 To UBound(szaListCountryName, 1)
            If (String.Compare(Me.szaListCountryName(i), Id) = 0) Then
                Return i
            End If
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Same search over the division keys, used by LoadTable; a missing key also gives 0.
    ''' </summary>
    Private Function FindIndexInListDivisionKey(ByVal Id As String) As Integer

        Dim i As Integer

        For i = 0 To UBound(szaListDivisionKey, 1)
            If (String.Compare(Me.szaListDivisionKey(i), Id) = 0) Then
                Return i
            End If
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Same search over the division names, used by SaveTable to write the division key; a missing
    ''' name also gives 0.
    ''' </summary>
    Private Function FindIndexInListDivisionName(ByVal Id As String) As Integer

        Dim i As Integer

        For i = 0 To UBound(szaListDivisionName, 1)
            If (String.Compare(Me.szaListDivisionName(i), Id) = 0) Then
                Return i
            End If
        Next

        Return Nothing

    End Function

End Class
