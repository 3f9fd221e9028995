' Loads the Race table from a semicolon-separated CSV file into a DataTable, shows it in a
' WinForms DataGrid and writes it back to CSV. CreateRaceStyle must run first, because it stores
' the grid and builds the column style that every later grid, width and header method uses.
' LoadTable must run before BindDataToDataGrid or SaveTable, since it creates the table and the
' DataSet they use. Row, header and width values pass in and out as strings of iNbChamp fields
' joined by ";".
Imports System.Data
Imports System.Windows.Forms
Imports System


Public Class DataGridRace

    '***************************************************************************************
    ' REPRESENTE LA TABLE Race de la base de données
    '***************************************************************************************


    '***************************************************************************************
    ' Attributs
    '***************************************************************************************
    Private bCreated As Boolean = False 'Indique si l'array a déja était créé

    ''' <summary>
    ''' Set only by CreateRaceStyle, so the grid methods fail before that call.
    ''' </summary>
    Private dgRace As DataGrid
    Private dtRace As DataTable
    Private myDataSet As DataSet
    Private gridStyle As DataGridTableStyle

    ''' <summary>
    ''' Grid column index of the identifier, set to 0 in CreateDataGridStyle and used by GetRowData.
    ''' </summary>
    Private iIdentifiant As Integer
    Private iNom As Integer

    ''' <summary>
    ''' Count of rows read by LoadTable. SaveTable writes only this many rows.
    ''' </summary>
    Public iNumRow As Integer
    ''' <summary>
    ''' Number of fields expected in every ";"-separated string passed to RenameColumn, SetRowData
    ''' and SetColumnWidth.
    ''' </summary>
    Private iNbChamp As Integer = 2

    '***************************************************************************************
    ' Methodes
    '***************************************************************************************

    Public Sub CreateRaceStyle(ByVal _dgRace As DataGrid)

        bCreated = True
        dgRace = _dgRace

        CreateDataGridStyle()

    End Sub

    Private Sub CreateDataGridStyle()

        gridStyle = New DataGridTableStyle
        gridStyle.MappingName = "Race"


        ' The first existing style is removed so repeated calls do not stack styles. With no style
        ' present, RemoveAt throws and the error is ignored.
        Try

            dgRace.TableStyles.RemoveAt(0)

        Catch ex As Exception


        End Try


        Dim gridcolumn1 As New DataGridTextBoxColumn
        ' Mapping names must equal the column names built in LoadTable, and the style's "Race"
        ' must equal the table name, or the style is not applied.
        gridcolumn1.MappingName = "ID Race"

        gridStyle.GridColumnStyles.Add(gridcolumn1)
        iIdentifiant = 0

        Dim gridcolumn2 As New DataGridTextBoxColumn
        gridcolumn2.MappingName = "ID Name"

        gridStyle.GridColumnStyles.Add(gridcolumn2)
        iNom = 1

        dgRace.TableStyles.Add(gridStyle)

    End Sub

    Public Sub LoadTable()

        dtRace = New DataTable("Race")
        ' Changement du nom des colonnes, on a besoin do mapping des données, 
        iNumRow = 0

        ' The identifier is the primary key, so a duplicate id in the file raises an error that
        ' ends the load early.
        Dim myInColumn As New DataColumn()
        myInColumn.DataType = System.Type.GetType("System.Int32")
        myInColumn.ColumnName = "ID Race"
        myInColumn.ReadOnly = True
        myInColumn.Unique = True
        myInColumn.AutoIncrement = True
        dtRace.Columns.Add(myInColumn)

        dtRace.Columns.Add(New DataColumn("ID Name", System.Type.GetType("System.String")))

        Dim myPk(0) As DataColumn
        myPk(0) = dtRace.Columns("ID Race")
        dtRace.PrimaryKey = myPk

        Dim dr As DataRow ' Enregistrement
        ' Adds the new table to the DataSet.

        myDataSet = New DataSet()
        myDataSet.Tables.Add(dtRace)

        Dim bheader As Boolean = True

        Dim nFileNr As Integer = FreeFile() ' Get unused file number.

        Dim str() As String
        Dim strRow As String


        Try


            ' Reads from the CSV folder under the current directory, not from the path given to
            ' SaveTable.
            FileOpen(nFileNr, Environment.CurrentDirectory & "\CSV\" & "Race.csv", OpenMode.Input, OpenAccess.Read, OpenShare.Default, -1) ' Open file.

            While Not (EOF(nFileNr))

                strRow = LineInput(nFileNr) ' Read one line from file.

                ' The first line is taken as the header and skipped.
                If bheader = True Then
                    bheader = False
                Else

                    ' Only the first two fields are read. A trailing ";" as written by SaveTable
                    ' gives an extra empty field that is ignored. A line with fewer than two
                    ' fields throws and stops the load, keeping the rows already added.
                    str = strRow.Split(New Char() {";"c})

                    dr = dtRace.NewRow()
                    dr("ID Race") = str(0)
                    dr("ID Name") = str(1)

                    dtRace.Rows.Add(dr)

                    iNumRow = iNumRow + 1
                End If

            End While


            FileClose(nFileNr) ' Close file.


        Catch ex As Exception
            FileClose(nFileNr)
            MsgBox("Pb pour charger la table Race : " & ex.ToString)
        End Try


    End Sub

    Public Sub SaveTable(ByVal path As String)

        Dim iFileNum As Integer
        Dim i As Integer

        Try

            ' Open file for output.

            iFileNum = FreeFile()

            ' Output mode replaces any existing file.
            FileOpen(iFileNum, path & "\CSV\Race.csv", OpenMode.Output, OpenAccess.Write, OpenShare.Default, -1)

            ' Write the header, then one line for each row.

            PrintLine(iFileNum, "Identifiant" & ";" & "Nom")

            For i = 0 To iNumRow - 1 Step 1
                Try
                    ' Each line ends with ";", for example "3;Elf;". A row that fails is skipped
                    ' without notice.
                    PrintLine(iFileNum, dtRace.Rows(i).Item("ID Race") & ";" & dtRace.Rows(i).Item("ID Name") & ";")

                Catch ex As Exception

                End Try
            Next i

            ' Close the file.

            FileClose(iFileNum)


        Catch ex As Exception
            MsgBox("Pb pour sauver la table Race : " & ex.ToString)
        End Try

    End Sub

    Public Sub BindDataToDataGrid()
        dgRace.SetDataBinding(myDataSet, "Race")

    End Sub

    Public Sub UnbindDataToDataGrid()

        ' An empty data member detaches the grid from the Race table while keeping the DataSet.
        dgRace.SetDataBinding(myDataSet, "")
    End Sub

    Public Function IsCreated() As Boolean

        Return bCreated
    End Function

    Public Sub RenameColumn(ByVal szString As String)

        'Calcul du separateur
        Dim str() As String
        str = szString.Split(New Char() {";"c})

        If str.Length = iNbChamp Then

            gridStyle.GridColumnStyles("ID Race").HeaderText = str(0)
            gridStyle.GridColumnStyles("ID Name").HeaderText = str(1)

            ' Headers are hidden and shown again so the grid redraws them with the new text.
            gridStyle.ColumnHeadersVisible = False
            gridStyle.ColumnHeadersVisible = True

        Else
            MsgBox("Le nb de champs n'est pas compatibles pour remoner les colonnes du datagrid Race")
        End If

    End Sub

    Public Function GetCurrentLigne() As Integer

        Return dgRace.CurrentRowIndex
    End Function

    Public Function GetRowData(ByVal row As Integer) As String

        Dim sz As String

        ' sz starts as Nothing, which VB concatenates as an empty string. Row 2 holding 3 and
        ' "Elf" gives "3;Elf".
        sz = sz & dgRace.Item(row, iIdentifiant).ToString & ";"
        sz = sz + dgRace.Item(row, iNom)

        Return sz

    End Function

    Public Function SetRowData(ByVal row As String, ByVal szString As String)

        'Calcul du separateur
        Dim str() As String
        str = szString.Split(New Char() {";"c})

        If str.Length = iNbChamp Then

            ' Only the name field is written and the identifier in str(0) is ignored. For example,
            ' "3;Dwarf" sets the name to "Dwarf". A row that is not numeric makes CInt throw.
            dgRace.Item(CInt(row), iNom) = (str(1))

        Else
            MsgBox("Le nb de champs n'est pas compatibles pour setRowData dans le datagrid Race")
        End If

    End Function

    Public Function GetColumnWidth()

        Dim sz As String

        sz = ""
        ' Gives the same format SetColumnWidth reads, for example "75;120".
        sz = sz & gridStyle.GridColumnStyles("ID Race").Width.ToString & ";"
        sz = sz & gridStyle.GridColumnStyles("ID Name").Width.ToString

        Return sz

    End Function

    Public Sub SetColumnWidth(ByVal szString As String)

        Dim str() As String
        str = szString.Split(New Char() {";"c})

        If str.Length = iNbChamp Then

            ' A width that is not numeric makes Integer.Parse throw, and nothing here catches it.
            gridStyle.GridColumnStyles("ID Race").Width = Integer.Parse(str(0))
            gridStyle.GridColumnStyles("ID Name").Width = Integer.Parse(str(1))

        Else
            MsgBox("Le nb de champs n'est pas compatibles pour redimentionner les colonnes de DataGridRace")
        End If
    End Sub

End Class
