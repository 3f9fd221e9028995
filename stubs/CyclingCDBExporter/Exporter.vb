''' <summary>
''' Stand-in for the game's database exporter, CyclingCDBExporter.exe, with the two commands the
''' editor runs:
'''   -load -cdbLoad -vb DATABASE -vb
'''       writes one file CSV\Table.csv per table of DATABASE under the current folder;
'''   -save -cdbLoad -vb SOURCE -vb -cdbSave -vb TARGET -vb
'''       writes TARGET: the tables of SOURCE, each one replaced by CSV\Table.csv where that file is.
''' A path stands between two -vb and may hold spaces.
''' The database format is this stand-in's own, plain text: each table starts with a line [Table],
''' followed by its CSV lines, header first, semicolon-separated; lines before the first table
''' are a free comment.
''' </summary>
Module Exporter

    Private ReadOnly Tables As String() = {"Country", "Team", "Cyclist", "Sponsor", "Race", "Staff"}

    Function Main(ByVal args As String()) As Integer
        Dim paths As New List(Of String)
        Dim current As List(Of String) = Nothing
        For Each arg In args
            If arg = "-vb" Then
                If current Is Nothing Then
                    current = New List(Of String)
                Else
                    paths.Add(String.Join(" ", current))
                    current = Nothing
                End If
            ElseIf current IsNot Nothing Then
                current.Add(arg)
            End If
        Next
        Dim database = Read(paths(0))
        If Array.IndexOf(args, "-save") >= 0 Then
            For Each table In Tables
                Dim csv = Path.Combine("CSV", table & ".csv")
                If File.Exists(csv) Then database(table) = New List(Of String)(File.ReadAllLines(csv))
            Next
            Write(paths(1), database)
        Else
            For Each table In database.Keys
                File.WriteAllLines(Path.Combine("CSV", table & ".csv"), database(table))
            Next
        End If
        Return 0
    End Function

    Private Function Read(ByVal file As String) As Dictionary(Of String, List(Of String))
        Dim database As New Dictionary(Of String, List(Of String))
        Dim lines As List(Of String) = Nothing
        For Each line In IO.File.ReadAllLines(file)
            If line.StartsWith("[") And line.EndsWith("]") Then
                lines = New List(Of String)
                database(line.Substring(1, line.Length - 2)) = lines
            ElseIf lines IsNot Nothing And line <> "" Then
                lines.Add(line)
            End If
        Next
        Return database
    End Function

    Private Sub Write(ByVal file As String, ByVal database As Dictionary(Of String, List(Of String)))
        Dim text As New List(Of String)
        For Each table In database.Keys
            text.Add("[" & table & "]")
            text.AddRange(database(table))
        Next
        IO.File.WriteAllLines(file, text)
    End Sub

End Module
