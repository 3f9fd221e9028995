Imports System.Linq

Public Class CopyPasteTests

    ''' <summary>
    ''' Makes the given row current and then raises a right mouse-down at (300, 5) on the grid, so
    ''' the editor's popup form opens; Single fails the test if no popup is open or more than one
    ''' is.
    ''' </summary>
    Private Shared Function RightClick(ed As Editor, grid As DataGrid, row As Integer) As Global.CyclingDatabaseEditor.FormCopyPaste
        grid.CurrentRowIndex = row
        Editor.Raise(grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 300, 5, 0))
        Return Application.OpenForms.OfType(Of Global.CyclingDatabaseEditor.FormCopyPaste)().Single()
    End Function

    <Fact>
    Public Sub RightClick_OpensThePopupAtTheClick_CopyTakesTheRow_AndPasteWritesItIntoTheCurrentRowOfTheSameTab()
        Using ed As New Editor()
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            Dim f = ed.Form
            Dim popup = RightClick(ed, f.dgCyclist, 0)
            Assert.True(popup.Visible)
            ' The popup is expected 300 pixels to the right of the tab control's left edge and 20
            ' pixels below its top, measured from the form's desktop location.
            Assert.Equal(New Point(f.DesktopLocation.X + f.TabControl.Left + 300, f.DesktopLocation.Y + f.TabControl.Top + 20), popup.Location)
            ' A height of 20 means only Copy is shown, because nothing has been copied yet.
            Assert.Equal(20, popup.Height)
            popup.bCopy.PerformClick()
            Assert.False(popup.Visible)

            popup = RightClick(ed, f.dgCyclist, 2)
            ' After a copy the popup grows to 40, so Paste is shown as well.
            Assert.Equal(40, popup.Height)
            popup.bPaste.PerformClick()
            ' Row 0's values, copied above, must now be in row 2; cell 0 is compared through
            ' ToString.
            Assert.Equal({"30", "Durand", "Pierre", "France", "Equipe Azur", "Oui"},
                         {f.dgCyclist(2, 0).ToString(), f.dgCyclist(2, 1), f.dgCyclist(2, 2), f.dgCyclist(2, 3), f.dgCyclist(2, 4), f.dgCyclist(2, 26)})

            ed.ShowTab(f.Team)
            ' On the Team tab the popup is again 20 high, because the copied row came from the
            ' Cyclist tab.
            Assert.Equal(20, RightClick(ed, f.dgTeam, 1).Height)
        End Using
    End Sub

End Class
