''' <summary>
''' Tests the form's layout toggles. The commands and detail buttons hide their panels, switch their
''' captions to the matching language texts, and let the tab control grow into the freed room.
''' Showing the panels again returns the tab control to its earlier size. Picking a tab shows only
''' that tab's panel and filter, and dragging the window background moves the form under real mouse
''' input from xdotool.
''' </summary>
Public Class LayoutTests

    <Fact>
    Public Sub CommandAndDetailButtons_HideAndShowTheirPanels_TheGridsTakeTheRoom_AndEachTabShowsItsOwnPanelAndFilter()
        Using ed As New Editor()
            ed.Click(ed.Form.bEdit, "Sample.cdb")
            Dim f = ed.Form
            Dim size = f.TabControl.Size
            f.bShowHideCommandes.PerformClick()
            Assert.False(f.pCommandes.Visible)
            Assert.Equal(CStr(ed.Field("szShowCommandes")), f.bShowHideCommandes.Text)
            Assert.True(f.TabControl.Width > size.Width)
            f.bShowHideCarac.PerformClick()
            Assert.False(f.pCyclist.Visible)
            Assert.Equal(CStr(ed.Field("szShowBottomPanel")), f.bShowHideCarac.Text)
            Assert.True(f.TabControl.Height > size.Height)
            f.bShowHideCommandes.PerformClick()
            f.bShowHideCarac.PerformClick()
            Assert.True(f.pCommandes.Visible And f.pCyclist.Visible)
            Assert.Equal(size, f.TabControl.Size)
            Assert.Equal(CStr(ed.Field("szHideCommandes")), f.bShowHideCommandes.Text)

            ' Team and Staff each show their own panel and filter, Race shows neither and hides
            ' the detail button, and the cyclist panel stays hidden on all three tabs.
            For Each page In {f.Team, f.Race, f.Staff}
                ed.ShowTab(page)
                Assert.Equal({page Is f.Team, page Is f.Staff, False, page IsNot f.Race},
                             {f.pTeam.Visible And f.pFiltreTeam.Visible, f.pStaff.Visible And f.pFiltreStaff.Visible, f.pCyclist.Visible, f.bShowHideCarac.Visible})
            Next
        End Using
    End Sub

    <Fact>
    Public Sub DraggingTheWindowBackground_MovesTheWindow()
        Using ed As New Editor()
            Dim start = ed.Form.DesktopLocation
            Dim grab = ed.Form.PointToScreen(New Point(300, 300))
            ' The pauses give the form time to handle the press and the move before the release,
            ' which should move the form by the same 40 by 25 offset.
            Editor.Xdotool(String.Format("mousemove {0} {1} mousedown 1 sleep 0.3 mousemove {2} {3} sleep 0.3 mouseup 1", grab.X, grab.Y, grab.X + 40, grab.Y + 25))
            Assert.Equal(New Point(start.X + 40, start.Y + 25), ed.Form.DesktopLocation)
        End Using
    End Sub

End Class
