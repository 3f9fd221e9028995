''' <summary>
''' Loads staff records from a semicolon-separated CSV into a DataTable, shows a filtered copy of
''' them in a WinForms DataGrid with text, combo-box and check-box columns, and writes them back.
''' The expected order of calls is CreateStaffStyle (lists and column style), then LoadTable (fills
''' dtStaffData), then FiltreTable, which copies the matching rows into dtStaffToBind and binds the
''' grid to them. SaveModif copies grid edits back into dtStaffData, and SaveTable then writes the
''' file. Country, role and fame are stored in the file as keys and shown as names, translated
''' through parallel name/key arrays by the FindIndexIn functions. The speciality field never enters
''' a table: it lives in szaSpecialityValue and is found through the staff id in szaSpecialityKey.
''' </summary>
Public Class DataGridStaff

#Region " Déclaration des champs et attributs "

    ''' <summary>
    ''' Set by CreateStaffStyle and reported by IsCreated.
    ''' </summary>
    Private bCreated As Boolean = False
    Private bStaffFiltreExisting As Boolean = False
    ''' <summary>
    ''' Count of data lines LoadTable added to dtStaffData; reset to 0 at the start of each load.
    ''' </summary>
    Public iNumRowData As Integer = 0
    ''' <summary>
    ''' Number of rows copied into the filtered table, less those deleted in the grid. SaveModif
    ''' loops over only this many rows.
    ''' </summary>
    Public iNumRowBinded As Integer = 0
    ''' <summary>
    ''' Id of the last data line read by LoadTable, which is not necessarily the largest id;
    ''' FiltreTable seeds new grid ids from it.
    ''' </summary>
    Private iLastIdLoad As Integer = 0

    ''' <summary>
    ''' Country names and keys are parallel, so entry i of one goes with entry i of the other. The
    ''' (-1) bound makes them empty arrays until CreateStaffStyle replaces them.
    ''' </summary>
    Private szaListCountryName(-1) As String
    Private szaListCountryKey(-1) As String
    ''' <summary>
    ''' Role and fame lists follow the same parallel name/key rule, and RenameColumn rewrites their
    ''' entries in place.
    ''' </summary>
    Private szaListRoleName() As String
    Private szaListRoleKey() As String
    Private szaListFameName() As String
    Private szaListFameKey() As String
    ''' <summary>
    ''' Parallel arrays built by LoadTable: szaSpecialityValue(i) is the ninth CSV field of the
    ''' staff whose id string is szaSpecialityKey(i).
    ''' </summary>
    Private szaSpecialityValue() As String
    Private szaSpecialityKey() As String

    Private dgStaff As DataGrid
    ''' <summary>
    ''' Full table loaded from the CSV and written back by SaveTable; the grid never binds to it
    ''' directly.
    ''' </summary>
    Private dtStaffData As DataTable
    ''' <summary>
    ''' Filtered copy built by FiltreTable and bound to the grid. Edits land here first and reach
    ''' dtStaffData only through SaveModif.
    ''' </summary>
    Private dtStaffToBind As DataTable
    ''' <summary>
    ''' Replaced by each LoadTable and FiltreTable; after FiltreTable it holds only dtStaffToBind.
    ''' </summary>
    Private myDataSet As DataSet
    ''' <summary>
    ''' Kept after CreateDataGridStyle so that widths and header texts can be read and changed by
    ''' column name.
    ''' </summary>
    Private gridStyle As DataGridTableStyle
    'Enumération des Champs
    Private iIdentifiant As Integer
    ''' <summary>
    ''' These column ordinals, like iIdentifiant, are set by CreateDataGridStyle from 0 to 7. They
    ''' index grid columns and DataRow items alike, so the column order in CreateDataGridStyle,
    ''' LoadTable and FiltreTable must stay the same.
    ''' </summary>
    Private iNom As Integer
    Private iPrenom As Integer
    Private iPays As Integer
    Private iMetier As Integer
    Private iRenomee As Integer
    Private iCapacite As Integer
    Private iSpecialite As Integer
    Private iValeursRecalculees As Integer

    'Comboboxes
    Private cbMetier As ComboBox
    ''' <summary>
    ''' The role and fame combo boxes are kept in fields (the country one is not) so that
    ''' RenameColumn can refill their items.
    ''' </summary>
    Private cbRenomee As ComboBox

    'Conts
    Private iNbChamp As Integer = 8

#End Region

#Region " Création du style et chargement de la table "

    'créer le style avec comboBox et checkbox
    Public Sub CreateStaffStyle(ByVal _dgStaff As DataGrid, ByVal _ListCountryName() As String, ByVal _ListCountryKey() As String, ByVal _ListRoleName() As String, ByVal _ListRoleKey() As String, ByVal _ListFameName() As String, ByVal _ListFameKey() As String)
        'Préparation
        bCreated = True
        ' The list arrays are stored by reference, not copied, so RenameColumn's in-place changes
        ' also show in the caller's arrays.
        dgStaff = _dgStaff
        szaListCountryName = _ListCountryName
        szaListCountryKey = _ListCountryKey
        szaListRoleName = _ListRoleName
        szaListRoleKey = _ListRoleKey
        szaListFameName = _ListFameName
        szaListFameKey = _ListFameKey

        'Création du style
        CreateDataGridStyle()
    End Sub

    ''' <summary>
    ''' Builds one column style per table column, in table order, and records each one's position in
    ''' the i* fields. The style applies only to a table whose name equals MappingName "Staff",
    ''' which is the name both LoadTable and FiltreTable give their tables.
    ''' </summary>
    Private Sub CreateDataGridStyle()
        Dim position As Integer = 0
        Dim TextBoxColumn As DataGridTextBoxColumn
        Dim cbTempo As ComboBox
        Dim ComboBoxColumn As DataGridControlColumn
        Dim BoolColumn As DataGridBoolColumn

        gridStyle = New DataGridTableStyle
        gridStyle.MappingName = "Staff"

        ' Création et ajout au style des colonnes
        Try
            ' Drops a style left by an earlier call; on the first call there is none, and the
            ' exception is ignored.
            dgStaff.TableStyles.RemoveAt(0)
        Catch ex As Exception
        End Try


        ' - ID Staff
        TextBoxColumn = New DataGridTextBoxColumn
        TextBoxColumn.MappingName = "ID Staff"
        gridStyle.GridColumnStyles.Add(TextBoxColumn)
        iIdentifiant = position
        position = position + 1

        ' - ID LastName
        TextBoxColumn = New DataGridTextBoxColumn
        TextBoxColumn.MappingName = "ID LastName"
        gridStyle.GridColumnStyles.Add(TextBoxColumn)
        iNom = position
        position = position + 1

        ' - ID FirstName
        TextBoxColumn = New DataGridTextBoxColumn
        TextBoxColumn.MappingName = "ID FirstName"
        gridStyle.GridColumnStyles.Add(TextBoxColumn)
        iPrenom = position
        position = position + 1

        ' - ID Country
        ComboBoxColumn = New DataGridControlColumn(GetType(ComboBox), "Text", "", 120, 22, 22)
        ComboBoxColumn.MappingName = "ID Country"
        gridStyle.GridColumnStyles.Add(ComboBoxColumn)
        iPays = position
        position = position + 1

        ' The country combo box lists display names, so the grid cell holds a name, and SaveTable
        ' maps it back to a key.
        cbTempo = CType(ComboBoxColumn.InnerControl, ComboBox)
        cbTempo.Items.AddRange(szaListCountryName)

        ' - ID Role
        ComboBoxColumn = New DataGridControlColumn(GetType(ComboBox), "Text", "", 120, 22, 22)
        ComboBoxColumn.MappingName = "ID Role"
        gridStyle.GridColumnStyles.Add(ComboBoxColumn)
        iMetier = position
        position = position + 1

        cbMetier = CType(ComboBoxColumn.InnerControl, ComboBox)
        cbMetier.Items.AddRange(szaListRoleName)

        ' - ID Fame
        ComboBoxColumn = New DataGridControlColumn(GetType(ComboBox), "Text", "", 120, 22, 22)
        ComboBoxColumn.MappingName = "ID Fame"
        gridStyle.GridColumnStyles.Add(ComboBoxColumn)
        iRenomee = position
        position = position + 1

        cbRenomee = CType(ComboBoxColumn.InnerControl, ComboBox)
        cbRenomee.Items.AddRange(szaListFameName)

        ' - ID Capability
        TextBoxColumn = New DataGridTextBoxColumn
        TextBoxColumn.MappingName = "ID Capability"
        gridStyle.GridColumnStyles.Add(TextBoxColumn)
        iCapacite = position
        position = position + 1

        ' - ID Random
        BoolColumn = New DataGridBoolColumn
        BoolColumn.MappingName = "ID Random"
        gridStyle.GridColumnStyles.Add(BoolColumn)
        ' Position is not incremented after the last column, so 7 is the highest ordinal, and
        ' ModifyDataWithPanel's column 7 is this check box.
        iValeursRecalculees = position

        ' On ajoute le style à la grille
        dgStaff.TableStyles.Add(gridStyle)
    End Sub

    'Remplie la table avec data du CSV
    Public Sub LoadTable()
        ' Used to skip the CSV header line.
        Dim bFirstLine As Boolean = True

        ' Each call builds a new table and DataSet, dropping any rows from an earlier load.
        dtStaffData = New DataTable("Staff")
        iNumRowData = 0

        'Définition de chaque colonne

        ' - ID Staff
        Dim colIdentifiant As New DataColumn
        colIdentifiant.DataType = System.Type.GetType("System.Int32")
        colIdentifiant.ColumnName = "ID Staff"
        colIdentifiant.ReadOnly = True
        colIdentifiant.Unique = True
        colIdentifiant.AutoIncrement = True
        dtStaffData.Columns.Add(colIdentifiant)

        ' - ID LastName
        Dim colNom As New DataColumn
        colNom.DataType = System.Type.GetType("System.String")
        colNom.ColumnName = "ID LastName"
        dtStaffData.Columns.Add(colNom)

        ' - ID FirstName
        Dim colPrenom As New DataColumn
        colPrenom.DataType = System.Type.GetType("System.String")
        colPrenom.ColumnName = "ID FirstName"
        dtStaffData.Columns.Add(colPrenom)

        ' - ID Country
        Dim colPays As New DataColumn
        colPays.DataType = System.Type.GetType("System.String")
        colPays.ColumnName = "ID Country"
        dtStaffData.Columns.Add(colPays)

        'ID Role 
        Dim colMetier As New DataColumn
        colMetier.DataType = System.Type.GetType("System.String")
        colMetier.ColumnName = "ID Role"
        dtStaffData.Columns.Add(colMetier)

        'ID Fame
        Dim colRenomee As New DataColumn
        colRenomee.DataType = System.Type.GetType("System.String")
        colRenomee.ColumnName = "ID Fame"
        dtStaffData.Columns.Add(colRenomee)

        'ID Capability
        Dim colCapacite As New DataColumn
        colCapacite.DataType = System.Type.GetType("System.String")
        colCapacite.ColumnName = "ID Capability"
        dtStaffData.Columns.Add(colCapacite)

        'ID Random
        Dim colJeuRecalc As New DataColumn
        colJeuRecalc.DataType = System.Type.GetType("System.Boolean")
        colJeuRecalc.ColumnName = "ID Random"
        dtStaffData.Columns.Add(colJeuRecalc)

        'Déclaration d'un objet DataRow contenant les caractéristiques d'une seule ligne 
        Dim drStaffDataRow As DataRow

        'Définition de la clef primaire
        Dim cols(0) As DataColumn
        cols(0) = dtStaffData.Columns("ID Staff")
        ' The primary key on ID Staff lets StaffToBind_RowDeleting find the matching row with
        ' Rows.Find. A duplicate id in the file makes Rows.Add throw, and the outer Catch then
        ' ends the load.
        dtStaffData.PrimaryKey = cols

        ' ! Important : la dtStaffData doit ensuite être ajoutée au dataSet mydataset avant d'être lié au Datagrid
        myDataSet = New DataSet()
        myDataSet.Tables.Add(dtStaffData)

        'Déclaration des données d'un unique employé
        Dim iFileNumber As Integer
        Dim sLine As String
        Dim sLineValues() As String

        'Ouverture du fichier
        iFileNumber = FreeFile()
        Try
            ' Reads from the CSV folder under the current working directory, whereas SaveTable
            ' takes the base folder as a parameter.
            FileOpen(iFileNumber, System.Environment.CurrentDirectory & "\CSV\Staff.csv", OpenMode.Input, OpenAccess.Read, OpenShare.Default)

            'Déclaration des données de toutes les lignes
            ReDim szaSpecialityValue(-1)
            ' Both speciality arrays restart empty, so their entries stay in step with the lines
            ' of this load.
            ReDim szaSpecialityKey(-1)

            While Not EOF(iFileNumber)
                sLine = LineInput(iFileNumber)
                If bFirstLine Then
                    bFirstLine = False
                Else
                    ' Fields by index: 0 id, 1 last name, 2 first name, 3 country key, 4 role key,
                    ' 5 fame key, 6 capability, 7 random flag, 8 speciality. A line with fewer
                    ' than nine fields throws, the row is not added, and the outer Catch ends the
                    ' whole load.
                    sLineValues = sLine.Split(";")

                    'Création d'un nouvel employé avec tous ses attributs
                    drStaffDataRow = dtStaffData.NewRow

                    drStaffDataRow("ID Staff") = sLineValues(0)

                    drStaffDataRow("ID LastName") = sLineValues(1)
                    drStaffDataRow("ID FirstName") = sLineValues(2)
                    ' Keys become display names. A key that is not in the list leaves the search
                    ' at its default of 0, so the first name is used.
                    drStaffDataRow("ID Country") = szaListCountryName(FindIndexInListCountryKey(sLineValues(3)))
                    drStaffDataRow("ID Role") = szaListRoleName(FindIndexInListRoleKey(sLineValues(4)))
                    drStaffDataRow("ID Fame") = szaListFameName(FindIndexInListFameKey(sLineValues(5)))
                    drStaffDataRow("ID Capability") = sLineValues(6)

                    ' Only the exact text "1" gives True; anything else, including "true", gives
                    ' False.
                    If sLineValues(7) = "1" Then
                        drStaffDataRow("ID Random") = True
                    Else
                        drStaffDataRow("ID Random") = False
                    End If


                    ' Each data line grows both arrays by one, so index i of the arrays matches
                    ' the i-th data line.
                    ReDim Preserve szaSpecialityValue(UBound(szaSpecialityValue) + 1)
                    szaSpecialityValue(UBound(szaSpecialityValue)) = sLineValues(8)

                    ReDim Preserve szaSpecialityKey(UBound(szaSpecialityKey) + 1)
                    szaSpecialityKey(UBound(szaSpecialityKey)) = sLineValues(0)

                    'Ajout de l'employé à la table de données
                    dtStaffData.Rows.Add(drStaffDataRow)
                    iNumRowData = iNumRowData + 1
                    ' The string id is converted implicitly to Integer, and the id of the last
                    ' line read wins.
                    iLastIdLoad = sLineValues(0)
                End If

            End While
            FileClose(iFileNumber)
        Catch ex As Exception
            ' Rows read before the failure stay in dtStaffData.
            FileClose(iFileNumber)
            MsgBox("Pb pour charger la table Staff : " & ex.ToString)
        End Try

    End Sub

    'Sauvegarde la table dans le CSV
    Public Sub SaveTable(ByVal path As String)
        Dim iFileNumber As Integer
        Dim iColonneRandomLoad As Integer
        Dim datarow As DataRow

        Try
            'Ouverture du fichier
            iFileNumber = FreeFile()
            ' OpenMode.Output replaces the file's previous contents.
            FileOpen(iFileNumber, path & "\CSV\Staff.csv", OpenMode.Output, OpenAccess.Write, OpenShare.Default)

            ' The header is written first because LoadTable skips the first line unread.
            PrintLine(iFileNumber, "Identifiant;Nom;Prénom;Pays;Métier;Renomée;Capacité entraînement;Valeurs recalculées aléatoirement dans le jeu")
            For Each datarow In dtStaffData.Rows
                ' The Boolean cell prints as "True" or "False", and it is written as 1 or 0, the
                ' form LoadTable reads back.
                If datarow(iValeursRecalculees).ToString = "True" Then
                    iColonneRandomLoad = 1
                Else
                    iColonneRandomLoad = 0
                End If

                ' Names go back to keys through the same parallel lists, and the speciality is
                ' looked up by the row's id. A row whose line cannot be built is left out of the
                ' file with no message.
                Try
                    PrintLine(iFileNumber, datarow(iIdentifiant) & ";" & _
                                           datarow(iNom) & ";" & _
                                           datarow(iPrenom) & ";" & _
                                           szaListCountryKey(FindIndexInListCountryName(datarow(iPays))) & ";" & _
                                           szaListRoleKey(FindIndexInListRoleName(datarow(iMetier))) & ";" & _
                                           szaListFameKey(FindIndexInListFameName(datarow(iRenomee))) & ";" & _
                                           datarow(iCapacite) & ";" & _
                                           iColonneRandomLoad & ";" & _
                                           szaSpecialityValue(FindIndexInSpecialityKey(datarow(iIdentifiant))))
                Catch ex As Exception
                End Try
            Next
            FileClose(iFileNumber)
        Catch ex As Exception
            MsgBox("Pb pour sauver la table Staff : " & ex.ToString)
        End Try
    End Sub

#End Region

#Region " Filtrer Table "
    ''' <summary>
    ''' Rebuilds dtStaffToBind with the same columns as dtStaffData, copies in the rows that pass
    ''' CheckStaffRow, and binds the grid to it. cbChampsStaffIndex picks the column to search, and
    ''' tbValeurStaffText is the text to look for.
    ''' </summary>
    Public Sub FiltreTable(ByVal cbChampsStaffIndex As Integer, ByVal tbValeurStaffText As String)
        Dim drTempo As DataRow

        dtStaffToBind = New DataTable("Staff")
        bStaffFiltreExisting = True

        'Définition de chaque colonne

        ' - ID Staff
        Dim colIdentifiant As New DataColumn
        colIdentifiant.DataType = System.Type.GetType("System.Int32")
        colIdentifiant.ColumnName = "ID Staff"
        colIdentifiant.ReadOnly = True
        colIdentifiant.Unique = True
        colIdentifiant.AutoIncrement = True
        dtStaffToBind.Columns.Add(colIdentifiant)

        ' - ID LastName
        Dim colNom As New DataColumn
        colNom.DataType = System.Type.GetType("System.String")
        colNom.ColumnName = "ID LastName"
        dtStaffToBind.Columns.Add(colNom)

        ' - ID FirstName
        Dim colPrenom As New DataColumn
        colPrenom.DataType = System.Type.GetType("System.String")
        colPrenom.ColumnName = "ID FirstName"
        dtStaffToBind.Columns.Add(colPrenom)

        ' - ID Country
        Dim colPays As New DataColumn
        colPays.DataType = System.Type.GetType("System.String")
        colPays.ColumnName = "ID Country"
        dtStaffToBind.Columns.Add(colPays)

        'ID Role 
        Dim colMetier As New DataColumn
        colMetier.DataType = System.Type.GetType("System.String")
        colMetier.ColumnName = "ID Role"
        dtStaffToBind.Columns.Add(colMetier)

        'ID Fame
        Dim colRenomee As New DataColumn
        colRenomee.DataType = System.Type.GetType("System.String")
        colRenomee.ColumnName = "ID Fame"
        dtStaffToBind.Columns.Add(colRenomee)

        'ID Capability
        Dim colCapacite As New DataColumn
        colCapacite.DataType = System.Type.GetType("System.String")
        colCapacite.ColumnName = "ID Capability"
        dtStaffToBind.Columns.Add(colCapacite)

        'ID Random
        Dim colJeuRecalc As New DataColumn
        colJeuRecalc.DataType = System.Type.GetType("System.Boolean")
        colJeuRecalc.ColumnName = "ID Random"
        dtStaffToBind.Columns.Add(colJeuRecalc)

        'Déclaration d'un objet DataRow contenant les caractéristiques d'une seule ligne 
        Dim drttStaffDataRow As DataRow

        'Définition de la clef primaire
        Dim cols(0) As DataColumn
        cols(0) = dtStaffToBind.Columns("ID Staff")
        dtStaffToBind.PrimaryKey = cols
        ' Deletions made in the grid reach dtStaffData through this handler.
        AddHandler dtStaffToBind.RowDeleting, AddressOf StaffToBind_RowDeleting

        ' ! Important : la dtStaffData doit ensuite être ajoutée au dataSet mydataset avant d'être lié au Datagrid
        myDataSet = New DataSet()
        ' A new DataSet holds only the filtered table, so SetDataBinding below finds it under the
        ' name "Staff".
        myDataSet.Tables.Add(dtStaffToBind)

        iNumRowBinded = 0

        ' Copied rows keep dtStaffData's order, which SaveModif's forward search depends on.
        For Each drTempo In dtStaffData.Rows
            Try
                drttStaffDataRow = dtStaffToBind.NewRow
                'Rajouter dans la table que si respect du filtre : 
                If CheckStaffRow(cbChampsStaffIndex, drTempo, tbValeurStaffText) Then
                    drttStaffDataRow("ID Staff") = drTempo.Item(iIdentifiant)
                    drttStaffDataRow("ID LastName") = drTempo.Item(iNom)
                    drttStaffDataRow("ID FirstName") = drTempo.Item(iPrenom)
                    drttStaffDataRow("ID Country") = drTempo.Item(iPays)
                    drttStaffDataRow("ID Role") = drTempo.Item(iMetier)
                    drttStaffDataRow("ID Fame") = drTempo.Item(iRenomee)
                    drttStaffDataRow("ID Capability") = drTempo.Item(iCapacite)
                    drttStaffDataRow("ID Random") = drTempo.Item(iValeursRecalculees)

                    dtStaffToBind.Rows.Add(drttStaffDataRow)
                    iNumRowBinded = iNumRowBinded + 1
                End If
            Catch ex As Exception
                MsgBox("Pb pour Filtrer la table Staff : " & ex.ToString)
            End Try
        Next

        ' New grid rows get ids from iLastIdLoad + 1 upward in steps of 10; with a last loaded id
        ' of 57, they are 58, 68, 78.
        dtStaffToBind.Columns("ID Staff").AutoIncrementSeed = iLastIdLoad + 1
        dtStaffToBind.Columns("ID Staff").AutoIncrementStep = 10

        dgStaff.SetDataBinding(myDataSet, "Staff")
        ' An empty result leaves the grid read-only and disabled, so no row can be added while the
        ' filter matches nothing.
        If iNumRowBinded <> 0 Then
            dgStaff.ReadOnly = False
        Else
            dgStaff.ReadOnly = True
        End If
        dgStaff.Enabled = iNumRowBinded <> 0
    End Sub

    ''' <summary>
    ''' Case-insensitive substring test on column cbChampsStaffIndex + 1, so index 0 tests the last
    ''' name and the ID column cannot be searched. For example, index 2 with the text "fr" matches
    ''' any country name containing "Fr". An empty text matches every row, since IndexOf of an empty
    ''' string is 0.
    ''' </summary>
    Private Function CheckStaffRow(ByVal cbChampsStaffIndex As Integer, ByVal row As DataRow, ByVal tbValeurStaffText As String)
        If LCase(row.Item(cbChampsStaffIndex + 1)).IndexOf(LCase(tbValeurStaffText)) >= 0 Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region " Modification de la table "
    ''' <summary>
    ''' A row deleted in the grid leaves dtStaffData as well, and the bound count follows, so
    ''' SaveModif and SaveTable see the deletion.
    ''' </summary>
    Private Sub StaffToBind_RowDeleting(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        ' The rows of dtStaffData were added and never accepted, so Delete removes the row from
        ' the collection outright instead of only marking it.
        dtStaffData.Rows.Find(e.Row("ID Staff")).Delete()
        iNumRowBinded = iNumRowBinded - 1
    End Sub

    'Sauvegarde des données du DataGrid dans la DataTable
    Public Sub SaveModif()
        ' j is never reset, so the search for each bound row starts where the previous one
        ' stopped. This relies on dtStaffToBind listing ids in dtStaffData's order, as FiltreTable
        ' copies them. Example: bound ids 20 and 40 against data ids 10, 20, 30, 40 find j = 1,
        ' then j = 3.
        Dim i As Integer
        Dim j As Integer

        'Il faut id dans dtStaffData pour mettre à jour
        For i = 0 To iNumRowBinded - 1
            'on récupère l'id de dtStaffToBind
            While dtStaffData.Rows(j).Item("ID Staff") <> dtStaffToBind.Rows(i).Item("ID Staff")
                j = j + 1
            End While
            'on modif les attributs dans dtStaffData
            dtStaffData.Rows(j).Item("ID LastName") = dtStaffToBind.Rows(i).Item("ID LastName")
            ' Every field except the id is copied over, whether it changed or not.
            dtStaffData.Rows(j).Item("ID FirstName") = dtStaffToBind.Rows(i).Item("ID FirstName")
            dtStaffData.Rows(j).Item("ID Country") = dtStaffToBind.Rows(i).Item("ID Country")
            dtStaffData.Rows(j).Item("ID Role") = dtStaffToBind.Rows(i).Item("ID Role")
            dtStaffData.Rows(j).Item("ID Fame") = dtStaffToBind.Rows(i).Item("ID Fame")
            dtStaffData.Rows(j).Item("ID Capability") = dtStaffToBind.Rows(i).Item("ID Capability")
            dtStaffData.Rows(j).Item("ID Random") = dtStaffToBind.Rows(i).Item("ID Random")
        Next i
    End Sub
#End Region

#Region " Divers "

    'Permer de remettre à null la datasource pour autoriser une nouvelle table
    Public Sub UnbindDataToDataGrid()
        ' Rebinding with an empty data member detaches the grid from the "Staff" table while
        ' keeping the same DataSet.
        dgStaff.SetDataBinding(myDataSet, "")
    End Sub

    Public Function IsCreated() As Boolean
        Return bCreated
    End Function

    Public Function GetCurrentLigne() As Integer
        Return dgStaff.CurrentRowIndex
    End Function

    'Retourne les données d'une ligne sous forme de string
    Public Function GetRowData(ByVal row As Integer) As String
        ' Builds the nine-field line that SetRowData accepts. It holds grid values with display
        ' names rather than keys, the check box as "True" or "False", and the speciality looked up
        ' by the row's id.
        Dim Ligne As String = ""

        Ligne &= dgStaff.Item(row, iIdentifiant).ToString & ";"
        Ligne = Ligne + dgStaff.Item(row, iNom) + ";"
        Ligne = Ligne + dgStaff.Item(row, iPrenom) + ";"
        Ligne = Ligne + dgStaff.Item(row, iPays) + ";"
        Ligne = Ligne + dgStaff.Item(row, iMetier) + ";"
        Ligne = Ligne + dgStaff.Item(row, iRenomee) + ";"
        Ligne = Ligne + dgStaff.Item(row, iCapacite) + ";"
        Ligne &= dgStaff.Item(row, iValeursRecalculees).ToString & ";"
        Ligne &= szaSpecialityValue(FindIndexInSpecialityKey(CType(dgStaff.Item(row, iIdentifiant), String)))

        Return Ligne
    End Function

    'Permet de mettre à jour une ligne donnée
    Public Function SetRowData(ByVal row As String, ByVal szString As String) As Object
        Dim szaListDef() As String

        szaListDef = szString.Split(";")

        ' A UBound of 8 means nine fields, the length GetRowData produces. Field 0 (the id) and
        ' field 8 (the speciality) are not written back, so the row keeps its id.
        If UBound(szaListDef) = iNbChamp Then
            'Le reste : Le nb de champs dans Addnewtask est le nombre minimum donc on peut ajouter aià une tache
            dgStaff.Item(CType(row, Integer), iNom) = szaListDef(1)
            dgStaff.Item(CType(row, Integer), iPrenom) = szaListDef(2)
            dgStaff.Item(CType(row, Integer), iPays) = szaListDef(3)
            dgStaff.Item(CType(row, Integer), iMetier) = szaListDef(4)
            dgStaff.Item(CType(row, Integer), iRenomee) = szaListDef(5)
            dgStaff.Item(CType(row, Integer), iCapacite) = szaListDef(6)
            ' Only the exact text "True" ticks the check box.
            If szaListDef(7) = "True" Then
                dgStaff.Item(CType(row, Integer), iValeursRecalculees) = True
            Else
                dgStaff.Item(CType(row, Integer), iValeursRecalculees) = False
            End If
        Else
            MsgBox("Le nb de champs n'est pas compatibles pour setRowData dans le datagrid Staff")
        End If
    End Function

    'Retourne toutes les tailles de colonnes sous forme de string
    Public Function GetColumnWidth()
        ' Eight widths in column order, the format SetColumnWidth reads.
        Dim Ligne As String = ""

        Ligne &= gridStyle.GridColumnStyles("ID Staff").Width.ToString & ";"
        Ligne &= gridStyle.GridColumnStyles("ID LastName").Width.ToString & ";"
        Ligne &= gridStyle.GridColumnStyles("ID FirstName").Width.ToString & ";"
        Ligne &= gridStyle.GridColumnStyles("ID Country").Width.ToString & ";"
        Ligne &= gridStyle.GridColumnStyles("ID Role").Width.ToString & ";"
        Ligne &= gridStyle.GridColumnStyles("ID Fame").Width.ToString & ";"
        Ligne &= gridStyle.GridColumnStyles("ID Capability").Width.ToString & ";"
        Ligne &= gridStyle.GridColumnStyles("ID Random").Width.ToString

        Return Ligne
    End Function

    'Méthode pour redimentionner les largeurs de chaque colonnes
    Public Sub SetColumnWidth(ByVal szString As String)
        Dim szaListDef() As String

        szaListDef = szString.Split(";")

        ' This test is on Length, so exactly eight values are needed, one per column, unlike the
        ' nine fields RenameColumn and SetRowData expect. A non-numeric value makes Integer.Parse
        ' throw out of this method.
        If szaListDef.Length = iNbChamp Then
            gridStyle.GridColumnStyles("ID Staff").Width = Integer.Parse(szaListDef(0))
            gridStyle.GridColumnStyles("ID LastName").Width = Integer.Parse(szaListDef(1))
            gridStyle.GridColumnStyles("ID FirstName").Width = Integer.Parse(szaListDef(2))
            gridStyle.GridColumnStyles("ID Country").Width = Integer.Parse(szaListDef(3))
            gridStyle.GridColumnStyles("ID Role").Width = Integer.Parse(szaListDef(4))
            gridStyle.GridColumnStyles("ID Fame").Width = Integer.Parse(szaListDef(5))
            gridStyle.GridColumnStyles("ID Capability").Width = Integer.Parse(szaListDef(6))
            gridStyle.GridColumnStyles("ID Random").Width = Integer.Parse(szaListDef(7))
        Else
            MsgBox("Le nb de champs n'est pas compatibles pour redimentionner les colonnes de DataGridStaff")
        End If
    End Sub

    Public Sub ModifyDataWithPanel(ByVal column As Integer, ByVal val As String)
        Try
            ' Column 7 is ID Random. When the value cannot be assigned directly, the catch sets
            ' its Boolean value instead.
            dgStaff.Item(dgStaff.CurrentRowIndex, column) = val
        Catch ex As Exception 'Renévoi un bug quand décoche la case (ne arrive pas à valeur boolean)
            ' Any other column that rejects val is left unchanged, with no message.
            If column = 7 Then
                If val = "True" Then
                    dgStaff.Item(dgStaff.CurrentRowIndex, column) = True
                Else
                    dgStaff.Item(dgStaff.CurrentRowIndex, column) = False
                End If
            End If
        End Try
    End Sub

    Public Sub ModifySpecialiteWithPanel(ByVal val As String)
        Dim index As Integer
        Dim id As Integer

        ' The speciality is found by the id of the current row.
        id = dgStaff.Item(dgStaff.CurrentRowIndex, iIdentifiant)
        ' The integer id is converted to its string form to match the keys stored from the CSV.
        ' With no match, FindIndexInSpecialityKey shows a message and yields 0, so the first entry
        ' is written.
        index = FindIndexInSpecialityKey(id)
        szaSpecialityValue(index) = val
    End Sub

    'Remonee les combobox
    Public Sub RenameColumn(ByVal szString As String, ByVal szListMetier As String, ByVal szListRenomee As String)
        ' szString needs nine fields (UBound 8), and the first eight become header texts.
        ' szListMetier alternates key and name, with names at odd positions:
        ' "k0;Cook;k1;Coach;k2;Scout" gives keys k0 to k2 and names Cook, Coach and Scout.
        ' szListRenomee holds fame names at positions 1, 3, 5 and 7.
        Dim szaListDef() As String
        Dim i As Integer

        szaListDef = szString.Split(";")

        If UBound(szaListDef) = iNbChamp Then
            gridStyle.GridColumnStyles("ID Staff").HeaderText = szaListDef(0)
            gridStyle.GridColumnStyles("ID LastName").HeaderText = szaListDef(1)
            gridStyle.GridColumnStyles("ID FirstName").HeaderText = szaListDef(2)
            gridStyle.GridColumnStyles("ID Country").HeaderText = szaListDef(3)
            gridStyle.GridColumnStyles("ID Role").HeaderText = szaListDef(4)
            gridStyle.GridColumnStyles("ID Fame").HeaderText = szaListDef(5)
            gridStyle.GridColumnStyles("ID Capability").HeaderText = szaListDef(6)
            gridStyle.GridColumnStyles("ID Random").HeaderText = szaListDef(7)
            gridStyle.ColumnHeadersVisible = False
            gridStyle.ColumnHeadersVisible = True

            Dim szaListMetier As String() = szListMetier.Split(";")
            Dim szaListRenomee As String() = szListRenomee.Split(";")

            dgStaff.GridLineColor = Color.Black
            Dim beginLigne As Integer
            Dim ordrepassage As Boolean = True
            i = 0
            ' The current row is saved and restored around the walk below, and the walk runs only
            ' when some row is current.
            beginLigne = dgStaff.CurrentRowIndex
            If beginLigne > -1 Then
                ' The walk has no row count: it goes from row 0 until reading row i throws, and
                ' that exception ends the loop.
                While ordrepassage = True
                    Try
                        ' Cells are compared against the old role names, which is why the grid is
                        ' rewritten before szaListRoleName changes below. A role that matches
                        ' neither of the first two old names takes the third new name.
                        If dgStaff.Item(i, iMetier) = szaListRoleName(0) Then
                            dgStaff.Item(i, iMetier) = szaListMetier(1)

                        ElseIf dgStaff.Item(i, iMetier) = szaListRoleName(1) Then
                            dgStaff.Item(i, iMetier) = szaListMetier(3)

                        Else
                            dgStaff.Item(i, iMetier) = szaListMetier(5)

                        End If
                        ' Fame follows the same scheme: anything that matches none of the first
                        ' three old names takes the fourth new name.
                        If dgStaff.Item(i, iRenomee) = szaListFameName(0) Then
                            dgStaff.Item(i, iRenomee) = szaListRenomee(1)

                        ElseIf dgStaff.Item(i, iRenomee) = szaListFameName(1) Then
                            dgStaff.Item(i, iRenomee) = szaListRenomee(3)

                        ElseIf dgStaff.Item(i, iRenomee) = szaListFameName(2) Then
                            dgStaff.Item(i, iRenomee) = szaListRenomee(5)

                        Else
                            dgStaff.Item(i, iRenomee) = szaListRenomee(7)

                        End If
                        i = i + 1
                    Catch ex As Exception
                        ordrepassage = False
                    End Try
                End While
                dgStaff.CurrentRowIndex = beginLigne
            End If
            ' The new names replace the old ones in the order of szListMetier, and so do their keys,
            ' which keeps the name-to-key mapping used by LoadTable and SaveTable.
            szaListRoleName(0) = szaListMetier(1)

            szaListRoleName(1) = szaListMetier(3)

            szaListRoleName(2) = szaListMetier(5)
            For i = 0 To 2
                szaListRoleKey(i) = szaListMetier(2 * i)
            Next


            ' The combo box holds its own list of items, so it is cleared and refilled to show the
            ' new names.
            cbMetier.Items.Clear()
            cbMetier.Items.AddRange(szaListRoleName)

            szaListFameName(0) = szaListRenomee(1)

            szaListFameName(1) = szaListRenomee(3)

            szaListFameName(2) = szaListRenomee(5)

            szaListFameName(3) = szaListRenomee(7)


            cbRenomee.Items.Clear()
            cbRenomee.Items.AddRange(szaListFameName)

        Else
            MsgBox("Le nb de champs n'est pas compatibles pour remoner les colonnes du datagrid Staff")
        End If

    End Sub

#End Region

#Region " Recherche d'index dans les DropList "
    ''' <summary>
    ''' Linear, case-sensitive exact search that returns the first match. With no match, the
    ''' function ends without a Return, so Visual Basic returns 0 and callers get the first entry.
    ''' </summary>
    Private Function FindIndexInListCountryKey(ByVal Id As String) As Integer
        Dim i As Integer

        For i = 0 To UBound(szaListCountryKey)
            If String.Compare(szaListCountryKey(i), Id) = 0 Then
                Return i
            End If
        Next i

    End Function

    ''' <summary>
    ''' Same search over display names; SaveTable uses it to turn a grid value back into a key.
    ''' </summary>
    Private Function FindIndexInListCountryName(ByVal Id As String) As Integer
        Dim i As Integer

        For i = 0 To UBound(szaListCountryName)
            If String.Compare(szaListCountryName(i), Id) = 0 Then
                Return i
            End If
        Next i

    End Function

    ''' <summary>
    ''' Same search over role keys, used by LoadTable; an unknown key gives 0.
    ''' </summary>
    Private Function FindIndexInListRoleKey(ByVal Id As String) As Integer
        Dim i As Integer

        For i = 0 To UBound(szaListRoleKey)
            If String.Compare(szaListRoleKey(i), Id) = 0 Then
                Return i
            End If
        Next i

    End Function

    ''' <summary>
    ''' Same search over role names, used by SaveTable; after RenameColumn it matches the new names.
    ''' </summary>
    Private Function FindIndexInListRoleName(ByVal Id As String) As Integer
        Dim i As Integer

        For i = 0 To UBound(szaListRoleName)
            If String.Compare(szaListRoleName(i), Id) = 0 Then
                Return i
            End If
        Next i

    End Function

    ''' <summary>
    ''' Same search over fame keys, used by LoadTable; an unknown key gives 0.
    ''' </summary>
    Private Function FindIndexInListFameKey(ByVal Id As String) As Integer
        Dim i As Integer

        For i = 0 To UBound(szaListFameKey)
            If String.Compare(szaListFameKey(i), Id) = 0 Then
                Return i
            End If
        Next i

    End Function

    ''' <summary>
    ''' Same search over fame names, used by SaveTable; a name not in the list gives 0, so the first
    ''' key is written.
    ''' </summary>
    Private Function FindIndexInListFameName(ByVal Id As String) As Integer
        Dim i As Integer

        For i = 0 To UBound(szaListFameName)
            If String.Compare(szaListFameName(i), Id) = 0 Then
                Return i
            End If
        Next i

    End Function

    ''' <summary>
    ''' Searches the speciality texts themselves; on no match, it shows a message and returns 0.
    ''' </summary>
    Private Function FindIndexInSpecialityValue(ByVal Id As String) As Integer
        Dim i As Integer

        For i = 0 To UBound(szaSpecialityValue)
            If String.Compare(szaSpecialityValue(i), Id) = 0 Then
                Return i
            End If
        Next i
        MsgBox("La valeur " & Id & " n'a pas été trouvée dans szaSpecialityValue.")

    End Function

    ''' <summary>
    ''' Keys are the id strings of the CSV lines. On no match, a message names the missing id, and
    ''' the function still returns 0.
    ''' </summary>
    Private Function FindIndexInSpecialityKey(ByVal Id As String) As Integer
        Dim i As Integer

        For i = 0 To UBound(szaSpecialityKey)
            If String.Compare(szaSpecialityKey(i), Id) = 0 Then
                Return i
            End If
        Next i
        MsgBox("La clé " & Id & " n'a pas été trouvée dans szaSpecialityKey.")
    End Function

#End Region

End Class
