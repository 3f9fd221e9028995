''' <summary>
''' Drives a hidden Excel instance through late-bound automation to keep six worksheets of cycling
''' data in one workbook. The constructor either builds a fresh workbook with the six named sheets
''' or opens an existing one and binds them by name. load then fills each sheet from a
''' semicolon-delimited CSV in the CSV subfolder of path and saves the workbook to savepath. save
''' writes five of the sheets back to those CSV files, and Destroy quits Excel, after which
''' isExisting reports False.
''' </summary>
Public Class CyclingExcel

#Region " Member Variables"
  Private app As Object
  Private wb As Object
  Private wsCyclist As Object
  Private wsTeam As Object
  Private wsRace As Object
  Private wsSponsor As Object
  Private wsCountry As Object
  Private wsStaff As Object
  Private path As String
  Private savepath As String
  Private bExisting As Boolean
#End Region

  ''' <summary>
  ''' _path is the folder holding the CSV subfolder, and _filename is the full workbook path used by
  ''' Open and SaveAs.
  ''' </summary>
  Public Sub New(ByVal _path As String, ByVal _filename As String, ByVal bNew As Boolean)
    path = _path
    savepath = _filename
    bExisting = True
    app = CreateObject("Excel.Application")
    If (bNew) Then
      wb = app.Workbooks.Add()
      ' Excel will not delete a workbook's only sheet, so one sheet is kept as a placeholder and
      ' removed only after the real sheets exist.
      While wb.WorkSheets.Count <> 1
        wb.WorkSheets.Item(1).Delete()
      End While
      'rename the remaining sheet so it can be deleted once the real sheets exist
      wb.WorkSheets(1).Name = "ToDelete"

      ' Worksheets.Add inserts before the active sheet and activates the new one, so Select and
      ' FreezePanes act on it; freezing at B2 keeps row 1 and column A visible, and this order
      ' leaves Cyclist first.
      wsCountry = wb.Worksheets.Add()
      wsCountry.Name = "Country (Read Only)"
      wsCountry.Range("B2:B2").Select()
      app.ActiveWindow.FreezePanes = True
      wsStaff = wb.Worksheets.Add()
      wsStaff.Name = "Staff"
      wsStaff.Range("B2:B2").Select()
      app.ActiveWindow.FreezePanes = True
      wsRace = wb.Worksheets.Add()
      wsRace.Name = "Race"
      wsRace.Range("B2:B2").Select()
      app.ActiveWindow.FreezePanes = True
      wsSponsor = wb.Worksheets.Add()
      wsSponsor.Name = "Sponsor"
      wsSponsor.Range("B2:B2").Select()
      app.ActiveWindow.FreezePanes = True
      wsTeam = wb.Worksheets.Add()
      wsTeam.Name = "Team"
      wsTeam.Range("B2:B2").Select()
      app.ActiveWindow.FreezePanes = True
      wsCyclist = wb.Worksheets.Add()
      wsCyclist.Name = "Cyclist"
      wsCyclist.Range("B2:B2").Select()
      app.ActiveWindow.FreezePanes = True
      'after all the sheets are created delete the dummy sheet
      wb.WorkSheets("ToDelete").Delete()
    Else
      ' Sheets are looked up by name, so the workbook must contain all six names.
      wb = app.Workbooks.Open(savepath)
      wsCyclist = wb.Worksheets("Cyclist")
      wsTeam = wb.Worksheets("Team")
      wsSponsor = wb.Worksheets("Sponsor")
      wsRace = wb.Worksheets("Race")
      wsStaff = wb.Worksheets("Staff")
      wsCountry = wb.Worksheets("Country (Read Only)")
    End If
  End Sub

  ''' <summary>
  ''' Callers must not use the other methods after this, since app is released.
  ''' </summary>
  Public Sub Destroy()
    bExisting = False
    app.Quit()
    app = Nothing
  End Sub

  Public Sub show()
    app.Visible = True
  End Sub

  Public Sub hide()
    app.Visible = False
  End Sub

  Public Sub load()
    ' Alerts are turned off so SaveAs can overwrite savepath without a prompt.
    app.DisplayAlerts = False

    'import the CSV files
    'country
    app.Workbooks.OpenText(Filename:=path & "\CSV\Country.csv", Semicolon:=True)
    ' Each CSV opens as a temporary workbook whose first sheet is copied whole, then closed.
    app.ActiveWorkbook.Worksheets(1).Cells.Copy()
    wsCountry.Cells.PasteSpecial()
    app.ActiveWorkbook.Close()
    wsCountry.Range("A1:A1").Select()


    'staff
    app.Workbooks.OpenText(Filename:=path & "\CSV\Staff.csv", Semicolon:=True)
    app.ActiveWorkbook.Worksheets(1).Cells.Copy()
    wsStaff.Cells.PasteSpecial()
    app.ActiveWorkbook.Close()
    wsStaff.Range("A1:A1").Select()

    'race
    app.Workbooks.OpenText(Filename:=path & "\CSV\Race.csv", Semicolon:=True)
    app.ActiveWorkbook.Worksheets(1).Cells.Copy()
    wsRace.Cells.PasteSpecial()
    app.ActiveWorkbook.Close()
    wsRace.Range("A1:A1").Select()

    'sponsor
    app.Workbooks.OpenText(Filename:=path & "\CSV\Sponsor.csv", Semicolon:=True)
    app.ActiveWorkbook.Worksheets(1).Cells.Copy()
    wsSponsor.Cells.PasteSpecial()
    app.ActiveWorkbook.Close()
    wsSponsor.Range("A1:A1").Select()

    'team
    app.Workbooks.OpenText(Filename:=path & "\CSV\Team.csv", Semicolon:=True)
    app.ActiveWorkbook.Worksheets(1).Cells.Copy()
    wsTeam.Cells.PasteSpecial()
    app.ActiveWorkbook.Close()
    wsTeam.Range("A1:A1").Select()

    'cyclist
    app.Workbooks.OpenText(Filename:=path & "\CSV\Cyclist.csv", Semicolon:=True)
    app.ActiveWorkbook.Worksheets(1).Cells.Copy()
    wsCyclist.Cells.PasteSpecial()
    app.ActiveWorkbook.Close()
    wsCyclist.Range("A1:A1").Select()


    wb.SaveAs(savepath)
  End Sub

  Public Sub save()
    ' FileFormat 6 is CSV; the Country sheet is not written back.
    app.DisplayAlerts = False

    'cyclist
    wsCyclist.SaveAs(Filename:=path & "\CSV\Cyclist.csv", FileFormat:=6)
    'team
    wsTeam.SaveAs(Filename:=path & "\CSV\Team.csv", FileFormat:=6)
    'sponsor
    wsSponsor.SaveAs(Filename:=path & "\CSV\Sponsor.csv", FileFormat:=6)
    'race
    wsRace.SaveAs(Filename:=path & "\CSV\Race.csv", FileFormat:=6)
    'staff
    wsStaff.SaveAs(Filename:=path & "\CSV\Staff.csv", FileFormat:=6)

  End Sub

  Public Function isExisting() As Boolean
    Return bExisting
  End Function

End Class
