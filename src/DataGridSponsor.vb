''' <summary>
''' Loads sponsor records from a ';'-separated CSV into a DataTable, shows them in a WinForms
''' DataGrid whose country, budget and industry columns are combo boxes, and writes them back. Keys
''' read from the file are turned into display names through parallel key and name arrays, and
''' SaveTable turns names back into keys. The grid is bound only to a filtered copy built by
''' FiltreTable. Grid edits reach the full table through SaveModif, and grid deletions through a
''' RowDeleting handler. Calls need the order CreateSponsorStyle, LoadTable, FiltreTable, then
''' SaveModif before SaveTable. Helper methods move row values, column widths and header texts
''' between the grid and ';'-separated strings.
''' </summary>
Public Class DataGridSponsor

    Private bCreated As Boolean = False
    Private bSponsorFiltreExisting As Boolean = False
    ''' <summary>
    ''' Number of rows LoadTable added to dtSponsorData in its last run; it is reset to 0 at the
    ''' start of each load.
    ''' </summary>
    Public iNumRowData As Integer = 0
    ''' <summary>
    ''' Number of rows in the filtered table bound to the grid. FiltreTable counts it up, the
    ''' RowDeleting handler counts it down, and SaveModif loops over exactly this many rows.
    ''' </summary>
    Public iNumRowBinded As Integer = 0
    ''' <summary>
    ''' Id of the last CSV line read, which is not necessarily the largest id; FiltreTable seeds the
    ''' ids of new rows from it.
    ''' </summary>
    Private iLastIdLoad As Integer = 0
    Private dgSponsor As DataGrid
    ''' <summary>
    ''' Full record set read from the CSV. SaveTable writes this table, and grid edits reach it only
    ''' through SaveModif or row deletion.
    ''' </summary>
    Private dtSponsorData As DataTable
    ''' <summary>
    ''' Filtered copy that the grid is actually bound to; it is rebuilt on every FiltreTable call.
    ''' </summary>
    Private dtSponsorToBind As DataTable
    ''' <summary>
    ''' Replaced by LoadTable and again by FiltreTable, so after filtering it holds only
    ''' dtSponsorToBind.
    ''' </summary>
    Private myDataSet As DataSet
    Private gridStyle As DataGridTableStyle
    ''' <summary>
    ''' Country names and keys are parallel: entry i of the name array is the display form of entry
    ''' i of the key array. The industry and budget pairs below follow the same rule.
    ''' </summary>
    Private szaListCountryName() As String = New String() {}
    Private szaListCountryKey() As String = New String() {}
    Private szaListIndustryName() As String = New String() {}
    Private szaListIndustryKey() As String = New String() {}
    Private szaListBudgetName() As String = New String() {}
    Private szaListBudgetKey() As String = New String() {}
    ''' <summary>
    ''' Column positions shared by the grid style and both DataTables, which add their columns in
    ''' the same order. They stay 0 until CreateDataGridStyle sets them to 0 to 6.
    ''' </summary>
    Private iIdentifiant As Integer
    Private iNom As Integer
    Private iPays As Integer
    Private iAutrePays1 As Integer
    Private iAutrePays2 As Integer
    Private iBudget As Integer
    Private iBranche As Integer
    ''' <summary>
    ''' Kept as fields, unlike the three country combos, so RenameColumn can refill their item
    ''' lists.
    ''' </summary>
    Private cbBudget As ComboBox
    Private cbIndustry As ComboBox
    ''' <summary>
    ''' Field count that SetRowData, SetColumnWidth and RenameColumn require of their ';'-separated
    ''' input.
    ''' </summary>
    Private iNbChamp As Integer = 7 ' Must be equal (6 values + 1 id)


    ''' <summary>
    ''' Must run before LoadTable, FiltreTable and SaveTable. It supplies the key/name arrays used
    ''' for translation and, through CreateDataGridStyle, the column positions. Array assignment
    ''' stores references, so the caller's arrays are the ones later used and changed.
    ''' </summary>
    Public Sub CreateSponsorStyle(ByVal _dgSponsor As DataGrid, ByVal _ListCountryName() As String, ByVal _ListCountryKey() As String, _
                                ByVal _ListIndustryName() As String, ByVal _ListIndustryKey() As String, _
                                ByVal _ListBudgetName() As String, ByVal _ListBudgetKey() As String)

        ' Nothing resets this flag; IsCreated reports it.
        bCreated = True

        dgSponsor = _dgSponsor

        szaListCountryName = _ListCountryName
        szaListCountryKey = _ListCountryKey
        szaListIndustryName = _ListIndustryName
        szaListIndustryKey = _ListIndustryKey
        szaListBudgetName = _ListBudgetName
        szaListBudgetKey = _ListBudgetKey

        CreateDataGridStyle()

    End Sub


    Private Sub CreateDataGridStyle()

        gridStyle = New DataGridTableStyle()
        ' The mapping name matches the name of both DataTables, so this style applies whichever of
        ' them the grid is bound to.
        gridStyle.MappingName = "Sponsor"

        Try
            ' Removes whatever style is first in the grid, so a repeated call replaces it. When
            ' the grid has no style yet, the call throws and the empty Catch ignores it.
            dgSponsor.TableStyles.RemoveAt(0)
        Catch ex As Exception

        End Try

        'Bind the columnstyle to the properties in the DataTable.
        Dim id As New DataGridTextBoxColumn
        id.MappingName = "ID Sponsor"
        id.HeaderText = "Identifiant"
        id.Width = 60
        gridStyle.GridColumnStyles.Add(id)
        ' Each index recorded below equals the position at which its column style is added.
        ' LoadTable and FiltreTable add their DataTable columns in the same order, so one index
        ' addresses both grid cells and DataRow fields.
        iIdentifiant = 0

        Dim name As New DataGridTextBoxColumn
        name.MappingName = "ID Name"
        name.HeaderText = "Nom"
        name.Width = 240
        gridStyle.GridColumnStyles.Add(name)
        iNom = 1

        Dim pays As New DataGridControlColumn(GetType(ComboBox), "Text", "", 120, 22, 22)
        pays.MappingName = "ID Country"
        pays.HeaderText = "Pays"
        pays.Width = 100
        gridStyle.GridColumnStyles.Add(pays)
        iPays = 2
        Dim pays_cb As ComboBox = pays.InnerControl
        ' The combo offers display names, so grid cells hold names; keys appear only in the CSV
        ' file.
        pays_cb.Items.AddRange(szaListCountryName)

        Dim autrepays1 As New DataGridControlColumn(GetType(ComboBox), "Text", "", 120, 22, 22)
        autrepays1.MappingName = "ID AutrePays1"
        autrepays1.HeaderText = "Autre Pays 1"
        autrepays1.Width = 100
        gridStyle.GridColumnStyles.Add(autrepays1)
        iAutrePays1 = 3
        Dim Autrepays1_cb As ComboBox = autrepays1.InnerControl
        Autrepays1_cb.Items.AddRange(szaListCountryName)

        Dim autrepays2 As New DataGridControlColumn(GetType(ComboBox), "Text", "", 120, 22, 22)
        autrepays2.MappingName = "ID AutrePays2"
        autrepays2.HeaderText = "Autre Pays 2"
        autrepays2.Width = 100
        gridStyle.GridColumnStyles.Add(autrepays2)
        iAutrePays2 = 4
        Dim Autrepays2_cb As ComboBox = autrepays2.InnerControl
        Autrepays2_cb.Items.AddRange(szaListCountryName)

        Dim budget As New DataGridControlColumn(GetType(ComboBox), "Text", "", 120, 22, 22)
        budget.MappingName = "ID Budget"
        budget.HeaderText = "Budget"
        budget.Width = 100
        gridStyle.GridColumnStyles.Add(budget)
        iBudget = 5
        cbBudget = budget.InnerControl
        cbBudget.Items.AddRange(szaListBudgetName)

        Dim branche As New DataGridControlColumn(GetType(ComboBox), "Text", "", 120, 22, 22)
        branche.MappingName = "ID Branche"
        branche.HeaderText = "Branche"
        branche.Width = 100
        gridStyle.GridColumnStyles.Add(branche)
        iBranche = 6
        cbIndustry = branche.InnerControl
        cbIndustry.Items.AddRange(szaListIndustryName)

        dgSponsor.TableStyles.Add(gridStyle)

    End Sub


    ''' <summary>
    ''' Rebuilds dtSponsorData from CSV\Sponsor.csv under the current working directory, which may
    ''' differ from the folder SaveTable is given. Each data line needs at least seven ';'-separated
    ''' fields: id, name, three country keys, a budget key and an industry key.
    ''' </summary>
    Public Sub LoadTable()

        dtSponsorData = New DataTable("Sponsor")
        iNumRowData = 0

        Dim column As New DataColumn()
        column.DataType = Type.GetType("System.Int32")
        column.ColumnName = "ID Sponsor"
        column.ReadOnly = True
        ' Unique plus the primary key below make a repeated id throw on Rows.Add. That exception
        ' lands in the outer Catch and stops the load.
        column.Unique = True
        column.AutoIncrement = True
        dtSponsorData.Columns.Add(column)
        dtSponsorData.Columns.Add(New DataColumn("ID Name", Type.GetType("System.String")))
        dtSponsorData.Columns.Add(New DataColumn("ID Country", Type.GetType("System.String")))
        dtSponsorData.Columns.Add(New DataColumn("ID AutrePays1", Type.GetType("System.String")))
        dtSponsorData.Columns.Add(New DataColumn("ID AutrePays2", Type.GetType("System.String")))
        dtSponsorData.Columns.Add(New DataColumn("ID Budget", Type.GetType("System.String")))
        dtSponsorData.Columns.Add(New DataColumn("ID Branche", Type.GetType("System.String")))

        Dim dr As DataRow


        ' Define First Column As Primary Key
        Dim keys(0) As DataColumn
        keys(0) = dtSponsorData.Columns("ID Sponsor")
        dtSponsorData.PrimaryKey = keys

        myDataSet = New DataSet()
        myDataSet.Tables.Add(dtSponsorData)


        'Open CSV file
        Dim bFirstLine As Boolean = True
        ' FreeFile returns the next unused VB file number for FileOpen.
        Dim iFileNumber As Integer = FreeFile()
        Try

            FileOpen(iFileNumber, Environment.CurrentDirectory & "\CSV\Sponsor.csv", OpenMode.Input, OpenAccess.Read, OpenShare.Default)
            Dim strOneLine As String
            Dim szaParsedString() As String = {}
            While Not EOF(iFileNumber)
                strOneLine = LineInput(iFileNumber)
                ' The first line is a header and is skipped.
                If bFirstLine Then
                    bFirstLine = False
                Else
                    szaParsedString = strOneLine.Split(";"c)
                    dr = dtSponsorData.NewRow
                    dr("ID Sponsor") = szaParsedString(0)
                    dr("ID Name") = szaParsedString(1)
                    ' Keys become display names. With country keys {"A","B"} and names {"X","Y"},
                    ' a field "B" gives index 1 and stores "Y"; a key that is not found yields
                    ' index 0, the first name.
                    dr("ID Country") = szaListCountryName(FindIndexInListCountryKey(szaParsedString(2)))
                    dr("ID AutrePays1") = szaListCountryName(FindIndexInListCountryKey(szaParsedString(3)))
                    dr("ID AutrePays2") = szaListCountryName(FindIndexInListCountryKey(szaParsedString(4)))
                    dr("ID Budget") = szaListBudgetName(FindIndexInListBudgetKey(szaParsedString(5)))
                    dr("ID Branche") = szaListIndustryName(FindIndexInListIndustryKey(szaParsedString(6)))
                    dtSponsorData.Rows.Add(dr)
                    iNumRowData += 1
                    ' CType throws on a non-numeric id, which ends the load like any other
                    ' failure.
                    iLastIdLoad = CType(szaParsedString(0), Integer)
                End If
            End While

            FileClose(iFileNumber)
        Catch ex As Exception
            FileClose(iFileNumber)
            MsgBox("Pb pour charger la table Sponsor : " & ex.ToString)
        End Try

        Return

    End Sub


    ''' <summary>
    ''' Writes dtSponsorData, not the grid's filtered table, so grid edits must be carried over by
    ''' SaveModif first. OpenMode.Output recreates the file, replacing its previous content.
    ''' </summary>
    Public Sub SaveTable(ByVal path As String)

        Dim bFirstLine As Boolean = True

        Try
            Dim FileWriteNumber As Integer = FreeFile()
            FileOpen(FileWriteNumber, path & "\CSV\Sponsor.csv", OpenMode.Output, OpenAccess.Write, OpenShare.Default)
            PrintLine(FileWriteNumber, "Identifiant;Nom;Pays;Autre Pays 1;Autre Pays 2;Budget;Branche")

            Dim myRow As DataRow
            For Each myRow In dtSponsorData.Rows
                ' A row that cannot be read or written, such as one already deleted, is left out
                ' of the file without any message.
                Try
                    ' Names go back to keys through the parallel arrays. A name that is not found
                    ' maps to index 0, so it is written as the first key.
                    PrintLine(FileWriteNumber, myRow(iIdentifiant) & ";" _
                                               & myRow(iNom) & ";" _
                                               & szaListCountryKey(FindIndexInListCountryName(myRow(iPays))) & ";" _
                                               & szaListCountryKey(FindIndexInListCountryName(myRow(iAutrePays1))) & ";" _
                                               & szaListCountryKey(FindIndexInListCountryName(myRow(iAutrePays2))) & ";" _
                                               & szaListBudgetKey(FindIndexInListBudgetName(myRow(iBudget))) & ";" _
                                               & szaListIndustryKey(FindIndexInListIndustryName(myRow(iBranche))))
                Catch ex As Exception

                End Try
            Next
            FileClose(FileWriteNumber)
        Catch ex As Exception
            MsgBox("Pb pour sauver la table Sponsor : " & ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Replaces the grid's data with a new table holding the dtSponsorData rows whose chosen field
    ''' contains the given text, ignoring case. cbChampsSponsorIndex counts from the name column: 0
    ''' is Nom, 1 Pays, and so on up to 5 Branche, so the id cannot be filtered. An empty text
    ''' matches every row, since IndexOf of an empty string returns 0.
    ''' </summary>
    Public Sub FiltreTable(ByVal cbChampsSponsorIndex As Integer, ByVal tbValeurSponsorText As String)


        ' Rmq : cette fonction filtre la vue en réaffichant les ligne depuis la memoire (dtSponsorData et non uniquement depuis la vue,
        '       ca permet de reviser un critere de tri sans avoir recharree le fichier des sponsors et d'autre part il est donc possible
        '       de modifier les valeurs d'un champs(colonne) de toutes les lignes affiches




        dtSponsorToBind = New DataTable("Sponsor")
        bSponsorFiltreExisting = True

        Dim column As New DataColumn()
        column.DataType = Type.GetType("System.Int32")
        column.ColumnName = "ID Sponsor"
        column.ReadOnly = True
        column.Unique = True
        column.AutoIncrement = True
        dtSponsorToBind.Columns.Add(column)
        dtSponsorToBind.Columns.Add(New DataColumn("ID Name", Type.GetType("System.String")))
        dtSponsorToBind.Columns.Add(New DataColumn("ID Country", Type.GetType("System.String")))
        dtSponsorToBind.Columns.Add(New DataColumn("ID AutrePays1", Type.GetType("System.String")))
        dtSponsorToBind.Columns.Add(New DataColumn("ID AutrePays2", Type.GetType("System.String")))
        dtSponsorToBind.Columns.Add(New DataColumn("ID Budget", Type.GetType("System.String")))
        dtSponsorToBind.Columns.Add(New DataColumn("ID Branche", Type.GetType("System.String")))

        Dim dr As DataRow



        ' Define First Column As Primary Key
        Dim keys(0) As DataColumn
        keys(0) = dtSponsorToBind.Columns("ID Sponsor")
        dtSponsorToBind.PrimaryKey = keys
        ' The handler mirrors deletions into dtSponsorData. It is attached to each newly built
        ' table.
        AddHandler dtSponsorToBind.RowDeleting, AddressOf SponsorToBind_RowDeleting

        ' The grid binds to this set through the table name "Sponsor", which now resolves to
        ' dtSponsorToBind.
        myDataSet = New DataSet()
        myDataSet.Tables.Add(dtSponsorToBind)

        iNumRowBinded = 0

        ' Rows are copied in dtSponsorData order, which SaveModif relies on to match them back.
        ' Ids are copied unchanged, so both tables share key values.
        For Each dr1 As DataRow In dtSponsorData.Rows()
            Try

                dr = dtSponsorToBind.NewRow
                If (CheckSponsorRow(cbChampsSponsorIndex, dr1, tbValeurSponsorText)) Then
                    dr("ID Sponsor") = dr1(iIdentifiant)
                    dr("ID Name") = dr1(iNom)
                    dr("ID Country") = dr1(iPays)
                    dr("ID AutrePays1") = dr1(iAutrePays1)
                    dr("ID AutrePays2") = dr1(iAutrePays2)
                    dr("ID Budget") = dr1(iBudget)
                    dr("ID Branche") = dr1(iBranche)
                    dtSponsorToBind.Rows.Add(dr)
                    iNumRowBinded += 1
                End If
            Catch exp As Exception
                ' A failing row shows a message and the loop continues with the next one, so one
                ' call can show several messages.
                MsgBox("Pb pour Filtrer la table sponsor : " & exp.ToString)
            End Try
        Next

        ' The seed and step number rows added later in the grid, e.g. 41, 51, 61 when iLastIdLoad
        ' is 40.
        dtSponsorToBind.Columns("ID Sponsor").AutoIncrementSeed = iLastIdLoad + 1
        dtSponsorToBind.Columns("ID Sponsor").AutoIncrementStep = 10

        dgSponsor.SetDataBinding(myDataSet, "Sponsor")

        ' An empty result leaves the grid read-only and disabled, so nothing can be typed into an
        ' empty filtered table.
        If iNumRowBinded <> 0 Then
            dgSponsor.ReadOnly = False
        Else
            dgSponsor.ReadOnly = True
        End If
        dgSponsor.Enabled = iNumRowBinded <> 0

    End Sub


    ''' <summary>
    ''' Lowercases both sides with LCase and tests containment with IndexOf. The field is read by
    ''' position, with cbChampsSponsorIndex + 1 skipping the id at 0. Example: index 1 with text
    ''' "fr" reads field 2 and matches a country "France". The result is returned as an Object
    ''' holding a Boolean.
    ''' </summary>
    Private Function CheckSponsorRow(ByVal cbChampsSponsorIndex As Integer, _
                                     ByVal row As DataRow, _
                                     ByVal tbValeurSponsorText As String)

        Dim iStrIndex As Object = LCase(row(cbChampsSponsorIndex + 1)).IndexOf(LCase(tbValeurSponsorText))

        If iStrIndex >= 0 Then
            CheckSponsorRow = True
            Exit Function
        Else
            CheckSponsorRow = False
            Exit Function
        End If

    End Function


    ''' <summary>
    ''' A row deleted in the grid leaves dtSponsorData as well, and the bound count follows, so
    ''' SaveModif and SaveTable see the deletion.
    ''' </summary>
    Private Sub SponsorToBind_RowDeleting(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        ' Find uses the primary key. FiltreTable copied ids unchanged, so the matching
        ' dtSponsorData row is the one with the same id.
        dtSponsorData.Rows.Find(e.Row("ID Sponsor")).Delete()
        iNumRowBinded -= 1
    End Sub

    ''' <summary>
    ''' Copies the six editable fields of every bound row back onto the dtSponsorData row with the
    ''' same id. The id itself is not copied, since it is the match key.
    ''' </summary>
    Public Sub SaveModif()

        Dim iRow As Integer
        Dim iOriginalTableRow As Integer

        ' iOriginalTableRow starts at 0 and is never reset, so each search resumes where the
        ' previous one stopped. With data ids 10, 20, 30, 40 and bound ids 20, 40, the first bound
        ' row stops at index 1 and the second moves on from 1 to 3.
        For iRow = 0 To (iNumRowBinded - 1) Step 1 ' We assume the binding was done as order of the data table
            While dtSponsorData.Rows(iOriginalTableRow)("ID Sponsor") <> dtSponsorToBind.Rows(iRow)("ID Sponsor")
                iOriginalTableRow += 1
            End While

            dtSponsorData.Rows(iOriginalTableRow)("ID Name") = dtSponsorToBind.Rows(iRow)("ID Name")
            dtSponsorData.Rows(iOriginalTableRow)("ID Country") = dtSponsorToBind.Rows(iRow)("ID Country")
            dtSponsorData.Rows(iOriginalTableRow)("ID AutrePays1") = dtSponsorToBind.Rows(iRow)("ID AutrePays1")
            dtSponsorData.Rows(iOriginalTableRow)("ID AutrePays2") = dtSponsorToBind.Rows(iRow)("ID AutrePays2")
            dtSponsorData.Rows(iOriginalTableRow)("ID Budget") = dtSponsorToBind.Rows(iRow)("ID Budget")
            dtSponsorData.Rows(iOriginalTableRow)("ID Branche") = dtSponsorToBind.Rows(iRow)("ID Branche")

        Next


    End Sub


    ''' <summary>
    ''' Leaves myDataSet as the source but with no table member, so the grid stops showing the
    ''' Sponsor rows until FiltreTable binds it again.
    ''' </summary>
    Public Sub UnbindDataToDataGrid()

        dgSponsor.SetDataBinding(myDataSet, "")

    End Sub

    Public Function IsCreated() As Boolean

        Return bCreated

    End Function


    Public Function GetCurrentLigne() As Integer

        Return dgSponsor.CurrentRowIndex

    End Function


    ''' <summary>
    ''' Joins the seven visible cells of a grid row with ';' in column order, id first. The text
    ''' holds display names, not CSV keys. Its layout, e.g. "41;Name;X;Y;Z;B;I", is the one
    ''' SetRowData accepts.
    ''' </summary>
    Public Function GetRowData(ByVal row As Integer) As String

        ' GetRowData starts as Nothing, which concatenates as an empty string.
        GetRowData += dgSponsor(row, iIdentifiant).ToString & ";"
        GetRowData = GetRowData + dgSponsor(row, iNom) + ";"
        GetRowData = GetRowData + dgSponsor(row, iPays) + ";"
        GetRowData = GetRowData + dgSponsor(row, iAutrePays1) + ";"
        GetRowData = GetRowData + dgSponsor(row, iAutrePays2) + ";"
        GetRowData = GetRowData + dgSponsor(row, iBudget) + ";"
        GetRowData += dgSponsor(row, iBranche)

    End Function


    ''' <summary>
    ''' Takes a row number as text, converted with CInt, and a string in the GetRowData layout.
    ''' Field 0, the id, is ignored, so the row keeps its id. Any count other than seven fields
    ''' shows a message and changes nothing.
    ''' </summary>
    Public Function SetRowData(ByVal row As String, ByVal szString As String)

        Dim szaString() As String = szString.Split(";"c)

        If szaString.Length = iNbChamp Then
            dgSponsor(CInt(row), iNom) = szaString(1)
            dgSponsor(CInt(row), iPays) = szaString(2)
            dgSponsor(CInt(row), iAutrePays1) = szaString(3)
            dgSponsor(CInt(row), iAutrePays2) = szaString(4)
            dgSponsor(CInt(row), iBudget) = szaString(5)
            dgSponsor(CInt(row), iBranche) = szaString(6)
        Else
            MsgBox("Le nb de champs n'est pas compatibles pour setRowData dans le datagrid Sponsor")
        End If

    End Function


    ''' <summary>
    ''' Returns the widths of the seven column styles in id-to-branch order, ';'-separated. Right
    ''' after CreateDataGridStyle this is "60;240;100;100;100;100;100", and SetColumnWidth reads the
    ''' same layout.
    ''' </summary>
    Public Function GetColumnWidth()

        Dim szString As String = ""
        szString += gridStyle.GridColumnStyles("ID Sponsor").Width.ToString & ";"
        szString += gridStyle.GridColumnStyles("ID Name").Width.ToString & ";"
        szString += gridStyle.GridColumnStyles("ID Country").Width.ToString & ";"
        szString += gridStyle.GridColumnStyles("ID AutrePays1").Width.ToString & ";"
        szString += gridStyle.GridColumnStyles("ID AutrePays2").Width.ToString & ";"
        szString += gridStyle.GridColumnStyles("ID Budget").Width.ToString & ";"
        szString += gridStyle.GridColumnStyles("ID Branche").Width.ToString
        Return szString

    End Function


    Public Sub SetColumnWidth(ByVal szString As String)
        Dim szaString() As String = szString.Split(";"c)

        ' Widths are applied one by one, so a non-numeric field makes Integer.Parse throw after
        ' the preceding widths have already changed.
        If szaString.Length = iNbChamp Then
            gridStyle.GridColumnStyles("ID Sponsor").Width = Integer.Parse(szaString(0))
            gridStyle.GridColumnStyles("ID Name").Width = Integer.Parse(szaString(1))
            gridStyle.GridColumnStyles("ID Country").Width = Integer.Parse(szaString(2))
            gridStyle.GridColumnStyles("ID AutrePays1").Width = Integer.Parse(szaString(3))
            gridStyle.GridColumnStyles("ID AutrePays2").Width = Integer.Parse(szaString(4))
            gridStyle.GridColumnStyles("ID Budget").Width = Integer.Parse(szaString(5))
            gridStyle.GridColumnStyles("ID Branche").Width = Integer.Parse(szaString(6))
        Else
            MsgBox("Le nb de champs n'est pas compatibles pour redimentionner les colonnes de DataGridSponsor")
        End If
    End Sub


    ''' <summary>
    ''' Writes val into the current grid row at the given column position, using the same indices as
    ''' iNom and the others. Any failure, such as having no current row, is silently ignored.
    ''' </summary>
    Public Sub ModifyDataWithPanel(ByVal column As Integer, ByVal val As String)

        Try
            dgSponsor(dgSponsor.CurrentRowIndex(), column) = val
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' szString carries seven header texts. szListBudget and szListIndustry alternate key and name,
    ''' "key0;name0;key1;name1;...", with 5 budget pairs (10 fields) and 13 industry pairs (26
    ''' fields).
    ''' </summary>
    Public Sub RenameColumn(ByVal szString As String, ByVal szListBudget As String, ByVal szListIndustry As String)

        Dim szaString() As String = szString.Split(";"c)

        If (szaString.Length <> iNbChamp) Then
            MsgBox("Le nb de champs n'est pas compatibles pour remoner les colonnes du datagrid Sponsor")
            Exit Sub
        End If

        gridStyle.GridColumnStyles("ID Sponsor").HeaderText = szaString(0)
        gridStyle.GridColumnStyles("ID Name").HeaderText = szaString(1)
        gridStyle.GridColumnStyles("ID Country").HeaderText = szaString(2)
        gridStyle.GridColumnStyles("ID AutrePays1").HeaderText = szaString(3)
        gridStyle.GridColumnStyles("ID AutrePays2").HeaderText = szaString(4)
        gridStyle.GridColumnStyles("ID Budget").HeaderText = szaString(5)
        gridStyle.GridColumnStyles("ID Branche").HeaderText = szaString(6)


        ' Need to call headervisible to have renaming visible
        gridStyle.ColumnHeadersVisible = False
        gridStyle.ColumnHeadersVisible = True


        ' Renaming cellule pour l'index actuel
        Dim szaModeRepBudget() As String = szListBudget.Split(";"c)
        Dim szaModeTypeIndustry() As String = szListIndustry.Split(";"c)
        Dim i As Integer = 0
        Dim bvalide As Boolean = True
        Dim index As Integer = dgSponsor.CurrentRowIndex()
        Dim e As Exception

        ' Cells are rewritten while the old names are still in the arrays, because each cell is
        ' matched by its old name and given the new name at the same position. A budget cell equal
        ' to old name 2 becomes field 5, the new name 2. A budget matching none of names 0 to 3
        ' gets the last new name, field 9; industry works the same way with names 0 to 11 and
        ' field 25.
        If index > -1 Then

            ' The walk has no row count and ends when reading past the last grid row throws. Any
            ' other exception, such as a replacement list that is too short, ends it too. Only
            ' cells of the table bound to the grid are changed.
            While bvalide
                Try

                    ' Budget
                    If dgSponsor(i, iBudget) = szaListBudgetName(0) Then
                        dgSponsor(i, iBudget) = szaModeRepBudget(1)
                    ElseIf dgSponsor(i, iBudget) = szaListBudgetName(1) Then
                        dgSponsor(i, iBudget) = szaModeRepBudget(3)
                    ElseIf dgSponsor(i, iBudget) = szaListBudgetName(2) Then
                        dgSponsor(i, iBudget) = szaModeRepBudget(5)
                    ElseIf dgSponsor(i, iBudget) = szaListBudgetName(3) Then
                        dgSponsor(i, iBudget) = szaModeRepBudget(7)
                    Else
                        dgSponsor(i, iBudget) = szaModeRepBudget(9)
                    End If

                    ' Branche
                    If dgSponsor(i, iBranche) = szaListIndustryName(0) Then
                        dgSponsor(i, iBranche) = szaModeTypeIndustry(1)
                    ElseIf dgSponsor(i, iBranche) = szaListIndustryName(1) Then
                        dgSponsor(i, iBranche) = szaModeTypeIndustry(3)
                    ElseIf dgSponsor(i, iBranche) = szaListIndustryName(2) Then
                        dgSponsor(i, iBranche) = szaModeTypeIndustry(5)
                    ElseIf dgSponsor(i, iBranche) = szaListIndustryName(3) Then
                        dgSponsor(i, iBranche) = szaModeTypeIndustry(7)
                    ElseIf dgSponsor(i, iBranche) = szaListIndustryName(4) Then
                        dgSponsor(i, iBranche) = szaModeTypeIndustry(9)
                    ElseIf dgSponsor(i, iBranche) = szaListIndustryName(5) Then
                        dgSponsor(i, iBranche) = szaModeTypeIndustry(11)
                    ElseIf dgSponsor(i, iBranche) = szaListIndustryName(6) Then
                        dgSponsor(i, iBranche) = szaModeTypeIndustry(13)
                    ElseIf dgSponsor(i, iBranche) = szaListIndustryName(7) Then
                        dgSponsor(i, iBranche) = szaModeTypeIndustry(15)
                    ElseIf dgSponsor(i, iBranche) = szaListIndustryName(8) Then
                        dgSponsor(i, iBranche) = szaModeTypeIndustry(17)
                    ElseIf dgSponsor(i, iBranche) = szaListIndustryName(9) Then
                        dgSponsor(i, iBranche) = szaModeTypeIndustry(19)
                    ElseIf dgSponsor(i, iBranche) = szaListIndustryName(10) Then
                        dgSponsor(i, iBranche) = szaModeTypeIndustry(21)
                    ElseIf dgSponsor(i, iBranche) = szaListIndustryName(11) Then
                        dgSponsor(i, iBranche) = szaModeTypeIndustry(23)
                    Else
                        dgSponsor(i, iBranche) = szaModeTypeIndustry(25)
                    End If

                    i += 1

                Catch e
                    bvalide = False
                End Try
            End While

            ' Need to reset the index of current grid to avoid goring to first line

            dgSponsor.CurrentRowIndex() = index

        End If

        ' Updating list in combo
        szaListBudgetName(0) = szaModeRepBudget(1)
        ' These writes change the arrays received in CreateSponsorStyle in place, so the caller
        ' holding them sees the new names and keys. The arrays must hold at least 5 budget and 13
        ' industry entries.
        szaListBudgetName(1) = szaModeRepBudget(3)
        szaListBudgetName(2) = szaModeRepBudget(5)
        szaListBudgetName(3) = szaModeRepBudget(7)
        szaListBudgetName(4) = szaModeRepBudget(9)
        ' The names now follow the order of szListBudget, so their keys are taken from it too.
        For i = 0 To 4
            szaListBudgetKey(i) = szaModeRepBudget(2 * i)
        Next

        ' The combo items are rebuilt from the renamed array, so the offered choices match what
        ' the cells now hold.
        cbBudget.Items.Clear()
        cbBudget.Items.AddRange(szaListBudgetName)

        ' Industry uses the same layout: new name i is field 2i + 1 and key i is field 2i.
        szaListIndustryName(0) = szaModeTypeIndustry(1)
        szaListIndustryName(1) = szaModeTypeIndustry(3)
        szaListIndustryName(2) = szaModeTypeIndustry(5)
        szaListIndustryName(3) = szaModeTypeIndustry(7)
        szaListIndustryName(4) = szaModeTypeIndustry(9)
        szaListIndustryName(5) = szaModeTypeIndustry(11)
        szaListIndustryName(6) = szaModeTypeIndustry(13)
        szaListIndustryName(7) = szaModeTypeIndustry(15)
        szaListIndustryName(8) = szaModeTypeIndustry(17)
        szaListIndustryName(9) = szaModeTypeIndustry(19)
        szaListIndustryName(10) = szaModeTypeIndustry(21)
        szaListIndustryName(11) = szaModeTypeIndustry(23)
        szaListIndustryName(12) = szaModeTypeIndustry(25)
        For i = 0 To 12
            szaListIndustryKey(i) = szaModeTypeIndustry(2 * i)
        Next

        cbIndustry.Items.Clear()
        cbIndustry.Items.AddRange(szaListIndustryName)

    End Sub


    ''' <summary>
    ''' Linear search returning the first position whose key equals Id under String.Compare, which
    ''' is case-sensitive and culture-aware. When nothing matches, including on an empty array, the
    ''' return value stays at its default 0. The five functions below work the same way on their own
    ''' array.
    ''' </summary>
    Private Function FindIndexInListCountryKey(ByVal Id As String) As Integer

        Dim i As Integer
        For i = 0 To UBound(szaListCountryKey) Step 1
            If String.Compare(szaListCountryKey(i), Id) = 0 Then
                FindIndexInListCountryKey = i
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' SaveTable uses this to turn a displayed country name back into its key position.
    ''' </summary>
    Private Function FindIndexInListCountryName(ByVal Id As String) As Integer

        Dim i As Integer
        For i = 0 To UBound(szaListCountryName) Step 1
            If String.Compare(szaListCountryName(i), Id) = 0 Then
                FindIndexInListCountryName = i
                Exit For
            End If
        Next

    End Function


    ''' <summary>
    ''' LoadTable uses this to turn an industry key from the file into the position of its display
    ''' name.
    ''' </summary>
    Private Function FindIndexInListIndustryKey(ByVal Id As String) As Integer

        Dim i As Integer
        For i = 0 To UBound(szaListIndustryKey) Step 1
            If String.Compare(szaListIndustryKey(i), Id) = 0 Then
                FindIndexInListIndustryKey = i
                Exit For
            End If
        Next

    End Function

    Private Function FindIndexInListIndustryName(ByVal Id As String) As Integer

        Dim i As Integer
        For i = 0 To UBound(szaListIndustryName) Step 1
            If String.Compare(szaListIndustryName(i), Id) = 0 Then
                FindIndexInListIndustryName = i
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' LoadTable uses this to turn a budget key from the file into the position of its display
    ''' name.
    ''' </summary>
    Private Function FindIndexInListBudgetKey(ByVal Id As String) As Integer

        Dim i As Integer
        For i = 0 To UBound(szaListBudgetKey) Step 1
            If String.Compare(szaListBudgetKey(i), Id) = 0 Then
                FindIndexInListBudgetKey = i
                Exit For
            End If
        Next

    End Function


    Private Function FindIndexInListBudgetName(ByVal Id As String) As Integer

        Dim i As Integer
        For i = 0 To UBound(szaListBudgetName) Step 1
            If String.Compare(szaListBudgetName(i), Id) = 0 Then
                FindIndexInListBudgetName = i
                Exit For
            End If
        Next

    End Function

End Class
