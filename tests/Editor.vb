Imports System.Linq
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: starts the real editor form in a new folder, the way the README starts it there,
''' and answers the modal dialogs that the editor opens while a test acts on it.
''' </summary>
Friend NotInheritable Class Editor
    Implements IDisposable

    Public ReadOnly Dir As String
    Public Form As Global.CyclingDatabaseEditor.CyclingDatabaseEditor
    ''' <summary>Texts of the message boxes answered so far.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Full paths given, in order, to the file dialogs that open.</summary>
    Public ReadOnly Files As New Queue(Of String)
    ''' <summary>Answers, in order, to the InputBox prompts that open.</summary>
    Public ReadOnly Inputs As New Queue(Of String)
    ''' <summary>How the next message boxes are answered.</summary>
    Public Answer As DialogResult = DialogResult.OK
    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    Private WithEvents answerer As New Timer With {.Interval = 50}

    Public Sub New(ParamArray files As String())
        Dir = Path.Combine(Path.GetTempPath(), "cde-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        ' The folder holds what the README's start folder holds: the stand-ins and the sample.
        Dim bin = AppDomain.CurrentDomain.BaseDirectory
        File.Copy(Path.Combine(bin, "CyclingCDBExporter.exe"), PathOf("CyclingCDBExporter.exe"))
        File.Copy(Path.Combine(bin, "explorer.exe"), PathOf("explorer"))
        File.Copy(Path.Combine(bin, "Sample.cdb"), PathOf("Sample.cdb"))
        For Each name In files
            File.WriteAllText(Path.Combine(Dir, name), "")
        Next
        Environment.CurrentDirectory = Dir
        answerer.Start()
        Start()
    End Sub

    Private Sub Start()
        Form = New Global.CyclingDatabaseEditor.CyclingDatabaseEditor()
        Form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>Closes the editor and starts it again in the same folder.</summary>
    Public Sub Restart()
        Form.Close()
        Application.DoEvents()
        Start()
    End Sub

    ''' <summary>Raises an event of a control the way its window does, through its On... method.</summary>
    Public Shared Sub Raise(control As Control, method As String, e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
        Application.DoEvents()
    End Sub

    ''' <summary>Selects a tab and raises the click that the editor handles when a user picks it.</summary>
    Public Sub ShowTab(page As TabPage)
        Form.TabControl.SelectedTab = page
        Raise(Form.TabControl, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Runs xdotool, which clicks and types on the screen as a user does, and lets the editor handle it.</summary>
    Public Shared Sub Xdotool(args As String)
        Dim run = Process.Start("xdotool", args)
        Do Until run.HasExited
            Application.DoEvents()
        Loop
        For wait = 1 To 10
            Threading.Thread.Sleep(20)
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>The number of rows a grid shows.</summary>
    Public Shared Function Rows(grid As DataGrid) As Integer
        Return grid.BindingContext(grid.DataSource, grid.DataMember).Count
    End Function

    ''' <summary>Selects a database of the list and clicks one of the editor's buttons.</summary>
    Public Sub Click(button As Button, Optional database As String = Nothing)
        If database IsNot Nothing Then Form.lbDBList.SelectedItem = database
        button.PerformClick()
        Application.DoEvents()
    End Sub

    Public Function PathOf(name As String) As String
        Return Path.Combine(Dir, name)
    End Function

    ''' <summary>Reads a private field of the form, such as the texts loaded from the language file.</summary>
    Public Function Field(name As String) As Object
        Return GetType(Global.CyclingDatabaseEditor.CyclingDatabaseEditor).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
    End Function

    Private Sub Answer_Tick(sender As Object, e As EventArgs) Handles answerer.Tick
        For Each dialog In Application.OpenForms.Cast(Of Form)().ToArray()
            Select Case dialog.GetType().Name
                Case "MessageBoxForm"
                    Messages.Add(CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)))
                    dialog.DialogResult = Answer
                Case "DialogForm"
                    Dim name = dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                    name.Text = Files.Dequeue()
                    dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" Or b.Text = "Open").PerformClick()
                Case "Form"
                    dialog.Controls.OfType(Of TextBox)().First().Text = Inputs.Dequeue()
                    dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
            End Select
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Form.IsDisposed Then Form.Close()
        Application.DoEvents()
        answerer.Stop()
        Environment.CurrentDirectory = oldDir
        Try
            Directory.Delete(Dir, True)
        Catch ex As IOException
        End Try
    End Sub

End Class
