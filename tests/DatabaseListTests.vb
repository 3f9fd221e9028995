Imports System.Linq

''' <summary>
''' Tests of the database list box: which files it shows, how they get into it, and what rename and
''' delete do to the files, the form's title and the editing screen.
''' </summary>
Public Class DatabaseListTests

    ''' <summary>
    ''' Returns the list box's entries in sorted order, so the assertions compare names without
    ''' depending on the order in which the editor inserts them.
    ''' </summary>
    Private Shared Function Listed(ed As Editor) As String()
        Return ed.Form.lbDBList.Items.Cast(Of String)().OrderBy(Function(s) s).ToArray()
    End Function

    <Fact>
    Public Sub Refresh_Browse_AndDrop_AddDatabases_ThatStayAcrossARefresh_WithTheirPathAsTooltip()
        ' The Editor constructor writes an empty Tour.cdb next to the copied Sample.cdb, so both
        ' are listed from the start.
        Using ed As New Editor("Tour.cdb")
            Dim other = ed.PathOf("other")
            Directory.CreateDirectory(other)
            For Each name In {"Giro.cdb", "Vuelta.cdb", "notes.txt", "Local.cdb"}
                File.WriteAllText(Path.Combine(other, name), "")
            Next
            ' Late.cdb is written after the form has started, so only a Refresh that reads the
            ' folder again can list it; the files in the "other" folder are not listed by a
            ' refresh.
            File.WriteAllText(ed.PathOf("Late.cdb"), "")
            ed.Click(ed.Form.bRefresh)
            Assert.Equal({"Late.cdb", "Sample.cdb", "Tour.cdb"}, Listed(ed))

            ' Browsing to the .txt file shows MSG_NOCDB and browsing to Local.cdb shows
            ' MSG_INVALIDDB; the Editor timer records both in that order, and the final list check
            ' shows that neither name is added.
            For Each name In {"notes.txt", "Local.cdb"}
                ed.Files.Enqueue(Path.Combine(other, name))
                ed.Click(ed.Form.bExplore)
            Next
            Assert.Equal({CStr(ed.Field("MSG_NOCDB")), CStr(ed.Field("MSG_INVALIDDB"))}, ed.Messages)
            ed.Files.Enqueue(Path.Combine(other, "Giro.cdb"))
            ed.Click(ed.Form.bExplore)
            ' One drop carries a valid database and the two refused files. Raising it twice checks
            ' that a repeated drop does not list Vuelta.cdb twice and that the other two names
            ' stay out.
            Dim drop As New DataObject(DataFormats.FileDrop, {Path.Combine(other, "Vuelta.cdb"), Path.Combine(other, "notes.txt"), Path.Combine(other, "Local.cdb")})
            For i = 1 To 2
                Editor.Raise(ed.Form.lbDBList, "OnDragDrop", New DragEventArgs(drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            Next
            ' This refresh must keep Giro.cdb and Vuelta.cdb in the list, even though they live
            ' outside the folder the editor scans.
            ed.Click(ed.Form.bRefresh)
            Assert.Equal({"Giro.cdb", "Late.cdb", "Sample.cdb", "Tour.cdb", "Vuelta.cdb"}, Listed(ed))

            ' Selecting an added entry sets the list box's tooltip to that entry's full path; the
            ' tooltip component is read from its private field by reflection.
            ed.Form.lbDBList.SelectedItem = "Giro.cdb"
            Assert.Equal(other & "\Giro.cdb", DirectCast(ed.Field("toolTip"), ToolTip).GetToolTip(ed.Form.lbDBList))
        End Using
    End Sub

    ''' <summary>
    ''' The rename answers come from the Inputs queue, which the Editor timer empties one answer per
    ''' prompt.
    ''' </summary>
    <Fact>
    Public Sub Rename_AddsTheExtension_IgnoresAnEmptyName_RefusesAnExistingOne_AndTheTitleFollows()
        Using ed As New Editor("Tour.cdb")
            ' The database is opened first so that the test can see the title follow the rename.
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            ' The answer "Demo" has no extension; the assertions below show the file comes back as
            ' Demo.cdb and Sample.cdb is gone.
            ed.Inputs.Enqueue("Demo")
            ed.Click(ed.Form.bRename, "Sample.cdb")
            Assert.True(File.Exists(ed.PathOf("Demo.cdb")))
            Assert.False(File.Exists(ed.PathOf("Sample.cdb")))
            Assert.Equal({"Demo.cdb", "Tour.cdb"}, Listed(ed))
            Assert.EndsWith(" - Demo.cdb", ed.Form.Text)

            ' An empty answer changes nothing and shows no message, while the name of an existing
            ' database shows MSG_FILEEXISTS. That is why exactly one message is recorded across
            ' both attempts.
            ed.Inputs.Enqueue("")
            ed.Click(ed.Form.bRename, "Demo.cdb")
            ed.Inputs.Enqueue("Tour.cdb")
            ed.Click(ed.Form.bRename, "Demo.cdb")
            Assert.Equal({CStr(ed.Field("MSG_FILEEXISTS"))}, ed.Messages)
            Assert.Equal({"Demo.cdb", "Tour.cdb"}, Listed(ed))
            ' Demo.cdb still holds the sample's text, so the refused rename to the empty Tour.cdb
            ' did not overwrite it.
            Assert.NotEqual("", File.ReadAllText(ed.PathOf("Demo.cdb")))
        End Using
    End Sub

    <Fact>
    Public Sub Delete_AsksFirst_DeletesTheFile_AndHidesTheEditingScreenOfTheOpenDatabase_WhichNoOtherEntryTakesOver()
        Using ed As New Editor("Tour.cdb")
            ' Tour.cdb gets the sample's content so both listed entries are valid databases, and
            ' either of them can be opened.
            File.Copy(ed.PathOf("Sample.cdb"), ed.PathOf("Tour.cdb"), True)
            Dim names = ed.Form.lbDBList.Items.Cast(Of String)().ToArray()
            ed.Click(ed.Form.bEdit, names(0))
            ' Cancel in the confirmation box must leave the file in place. The box text is
            ' MSG_ASKDELETE, then a space, the name and " ?".
            ed.Answer = DialogResult.Cancel
            ed.Click(ed.Form.bSuppr, names(0))
            Assert.True(File.Exists(ed.PathOf(names(0))))
            Assert.Equal(CStr(ed.Field("MSG_ASKDELETE")) & " " & names(0) & " ?", ed.Messages.Single())

            ed.Answer = DialogResult.OK
            ed.Click(ed.Form.bSuppr, names(0))
            Assert.False(File.Exists(ed.PathOf(names(0))))
            Assert.Equal({names(1)}, Listed(ed))
            ' Deleting the open database hides the tab control and disables Save. The rename below
            ' checks that the title goes back to szApplName alone, so the remaining entry has not
            ' become the open database.
            Assert.False(ed.Form.TabControl.Visible)
            Assert.False(ed.Form.bSave.Enabled)
            ed.Inputs.Enqueue("Renamed")
            ed.Click(ed.Form.bRename, names(1))
            Assert.Equal(CStr(ed.Field("szApplName")), ed.Form.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DeletingADatabaseListedAboveTheEditedOne_LeavesSaveOnTheEditedDatabase()
        Using ed As New Editor()
            Dim sample = File.ReadAllText(ed.PathOf("Sample.cdb"))
            ' Each copy gets its own name in place of "4;Belgique", so the saved file shows which
            ' database Save wrote from.
            For Each name In {"Sample.cdb", "Giro.cdb", "Tour.cdb"}
                File.WriteAllText(ed.PathOf(name), sample.Replace("4;Belgique", "4;" & name))
            Next
            ed.Click(ed.Form.bRefresh)
            Dim listed = ed.Form.lbDBList.Items.Cast(Of String)().ToArray()
            ' The third listed entry is opened and then the first is deleted, which shifts the
            ' list positions above the edited entry.
            ed.Click(ed.Form.bEdit, listed(2))
            ed.Click(ed.Form.bSuppr, listed(0))
            ed.Files.Enqueue(ed.PathOf("new.cdb"))
            ed.Click(ed.Form.bSave)
            ' Carriage returns are removed so that the search matches whether the saved lines end
            ' with CRLF or with LF.
            Assert.Contains(vbLf & "4;" & listed(2) & vbLf, File.ReadAllText(ed.PathOf("new.cdb")).Replace(vbCr, ""))
        End Using
    End Sub

    <Fact>
    Public Sub Browse_OffersDatabasesInItsDialog()
        Using ed As New Editor()
            ed.Files.Enqueue(ed.PathOf("Sample.cdb"))
            ed.Click(ed.Form.bExplore)
            ' The browse dialog's filter must be szFilter followed by "|*.cdb". The filter is read
            ' from the dialog after the timer has answered it.
            Assert.Equal(CStr(ed.Field("szFilter")) & "|*.cdb", ed.Form.OpenFileDialog.Filter)
        End Using
    End Sub

End Class
