' Plain stand-in for Excel's application object, which the editor's CyclingExcel drives late-bound
' through CreateObject("Excel.Application"); it holds only the members CyclingExcel calls and shows
' no window. A sheet's cells are kept as its lines of semicolon-separated values.
' A workbook file is this stand-in's own plain format: each sheet, in tab order, starts with a line
' [Sheet name], followed by its lines. A sheet saved with FileFormat 6 is a semicolon CSV file.

<System.Runtime.InteropServices.ProgId("Excel.Application")>
Public Class ExcelApplication
    Private ReadOnly books As New List(Of Workbook)
    Private clipboard As List(Of String)

    ''' <summary>
    ''' Setting this shows no window in this stub, unlike Excel, which shows or hides its
    ''' application window.
    ''' </summary>
    Public Property Visible As Boolean
    Public Property DisplayAlerts As Boolean = True
    Public ReadOnly Property ActiveWindow As New Window

    Public ReadOnly Property Workbooks As Workbooks
        Get
            Return New Workbooks(Me)
        End Get
    End Property

    Public ReadOnly Property ActiveWorkbook As Workbook
        Get
            Return books(books.Count - 1)
        End Get
    End Property

    Public Sub Quit()
        books.Clear()
    End Sub

    Friend Function Open(book As Workbook) As Workbook
        books.Add(book)
        Return book
    End Function

    Friend Sub Close(book As Workbook)
        books.Remove(book)
    End Sub

    Friend Sub Copy(lines As List(Of String))
        clipboard = New List(Of String)(lines)
    End Sub

    Friend Function Paste() As List(Of String)
        Return New List(Of String)(clipboard)
    End Function
End Class

Public Class Window
    Public Property FreezePanes As Boolean
End Class

Public Class Workbooks
    Private ReadOnly app As ExcelApplication

    Friend Sub New(app As ExcelApplication)
        Me.app = app
    End Sub

    Public Function Add() As Workbook
        Dim book As New Workbook(app)
        book.Worksheets.Add().Name = "Sheet1"
        Return app.Open(book)
    End Function

    Public Function Open(path As String) As Workbook
        Dim book As New Workbook(app)
        Dim sheet As Worksheet = Nothing
        For Each line In File.ReadAllLines(path)
            If line.StartsWith("[") And line.EndsWith("]") Then
                sheet = book.Worksheets.Append(line.Substring(1, line.Length - 2))
            ElseIf sheet IsNot Nothing Then
                sheet.Lines.Add(line)
            End If
        Next
        Return app.Open(book)
    End Function

    ''' <summary>
    ''' Semicolon is ignored here and each line stays whole in the sheet, unlike Excel, which splits
    ''' each line into cells at the semicolons.
    ''' </summary>
    Public Function OpenText(Filename As String, Optional Semicolon As Boolean = False) As Workbook
        Dim book As New Workbook(app)
        Dim sheet = book.Worksheets.Append(Path.GetFileNameWithoutExtension(Filename))
        sheet.Lines.AddRange(File.ReadAllLines(Filename))
        Return app.Open(book)
    End Function
End Class

Public Class Workbook
    Friend ReadOnly App As ExcelApplication
    Public ReadOnly Property Worksheets As Worksheets

    Friend Sub New(app As ExcelApplication)
        Me.App = app
        Worksheets = New Worksheets(Me)
    End Sub

    Public Sub SaveAs(Filename As String)
        Dim text As New List(Of String)
        For Each sheet In Worksheets.All
            text.Add("[" & sheet.Name & "]")
            text.AddRange(sheet.Lines)
        Next
        File.WriteAllLines(Filename, text)
    End Sub

    Public Sub Close()
        App.Close(Me)
    End Sub
End Class

Public Class Worksheets
    Private ReadOnly book As Workbook
    Friend ReadOnly All As New List(Of Worksheet)
    Friend Active As Worksheet

    Friend Sub New(book As Workbook)
        Me.book = book
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return All.Count
        End Get
    End Property

    ''' <summary>A sheet by its 1-based position or by its name.</summary>
    Default Public ReadOnly Property Item(index As Object) As Worksheet
        Get
            ' A name that matches no sheet gives Nothing in this stub, unlike Excel, which raises
            ' an error.
            If TypeOf index Is String Then Return All.Find(Function(s) s.Name = CStr(index))
            Return All(CInt(index) - 1)
        End Get
    End Property

    ''' <summary>Puts a new sheet before the active one and makes it active.</summary>
    Public Function Add() As Worksheet
        Dim sheet As New Worksheet(book)
        All.Insert(If(Active Is Nothing, 0, All.IndexOf(Active)), sheet)
        Active = sheet
        Return sheet
    End Function

    Friend Function Append(name As String) As Worksheet
        Dim sheet As New Worksheet(book) With {.Name = name}
        All.Add(sheet)
        If Active Is Nothing Then Active = sheet
        Return sheet
    End Function
End Class

Public Class Worksheet
    Private ReadOnly book As Workbook
    Friend ReadOnly Lines As New List(Of String)
    Public Property Name As String

    Friend Sub New(book As Workbook)
        Me.book = book
    End Sub

    Public ReadOnly Property Cells As Cells
        Get
            Return New Cells(Me, book.App)
        End Get
    End Property

    Public Function Range(address As String) As Range
        Return New Range
    End Function

    Public Sub Delete()
        Dim sheets = book.Worksheets
        Dim position = sheets.All.IndexOf(Me)
        sheets.All.Remove(Me)
        If sheets.Active Is Me Then sheets.Active = If(sheets.Count = 0, Nothing, sheets.All(Math.Min(position, sheets.Count - 1)))
    End Sub

    ''' <summary>FileFormat 6 writes the sheet as a semicolon CSV file.</summary>
    Public Sub SaveAs(Filename As String, Optional FileFormat As Integer = 0)
        ' FileFormat is ignored here and the lines are written exactly as held, unlike Excel,
        ' which converts the sheet to the requested format.
        File.WriteAllLines(Filename, Lines)
    End Sub
End Class

Public Class Cells
    Private ReadOnly sheet As Worksheet
    Private ReadOnly app As ExcelApplication

    Friend Sub New(sheet As Worksheet, app As ExcelApplication)
        Me.sheet = sheet
        Me.app = app
    End Sub

    Public Sub Copy()
        ' The lines go into a list inside the application object rather than onto the Windows
        ' clipboard, as Excel's Copy does.
        app.Copy(sheet.Lines)
    End Sub

    Public Sub PasteSpecial()
        sheet.Lines.Clear()
        sheet.Lines.AddRange(app.Paste())
    End Sub
End Class

Public Class Range
    ''' <summary>
    ''' Selecting does nothing in this stub, unlike Excel, which selects the addressed range.
    ''' </summary>
    Public Sub [Select]()
    End Sub
End Class
