''' <summary>
''' Right-click popup of the grids. Its buttons call the parent's Copy and Paste, then hide it.
''' cpResize(20, ...) shows the Copy button alone, cpResize(40, ...) Copy and Paste.
''' </summary>
Public Class FormCopyPaste
    Inherits System.Windows.Forms.Form

    Private myParent As CyclingDatabaseEditor
    Friend WithEvents bCopy As System.Windows.Forms.Button
    Friend WithEvents bPaste As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        bCopy = New System.Windows.Forms.Button()
        bPaste = New System.Windows.Forms.Button()
        bCopy.Text = "Copy"
        bCopy.SetBounds(0, 0, 90, 20)
        bPaste.Text = "Paste"
        bPaste.SetBounds(0, 20, 90, 20)
        ' A smaller font lets the buttons show their text in the 20 pixels each one has.
        Font = New Font(Font.FontFamily, 7)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        StartPosition = System.Windows.Forms.FormStartPosition.Manual
        ShowInTaskbar = False
        TopMost = True
        Controls.Add(bCopy)
        Controls.Add(bPaste)
    End Sub

    Public Sub SetMyParent(ByVal parent As CyclingDatabaseEditor)
        myParent = parent
    End Sub

    Public Sub MoveTo(ByVal x As Integer, ByVal y As Integer)
        Location = New Point(x, y)
    End Sub

    Public Sub cpResize(ByVal height As Integer, ByVal width As Integer)
        Size = New Size(width, height)
    End Sub

    Private Sub Copy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bCopy.Click
        myParent.Copy()
        Hide()
    End Sub

    Private Sub Paste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bPaste.Click
        myParent.Paste()
        Hide()
    End Sub

End Class
