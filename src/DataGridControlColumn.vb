''' <summary>
''' DataGrid column that hosts a control of the given type (a ComboBox or a TextBox) to edit its
''' cells. Each cell is painted as text; while a cell is edited the control lies over it with the
''' value in its property szValueProperty, and Commit writes that property back into the row.
''' </summary>
Public Class DataGridControlColumn
    Inherits DataGridColumnStyle

    ''' <summary>
    ''' One control instance is created per column and reused for every row's edit; it stays hidden
    ''' except while a cell is being edited.
    ''' </summary>
    Private ctlInner As Control
    ''' <summary>
    ''' Edit and Commit read and write this property by late binding through CallByName, so the name
    ''' must be a property of the hosted control type that can be assigned a String.
    ''' </summary>
    Private szValueProperty As String
    Private iPreferredHeight As Integer
    Private iMinimumHeight As Integer
    ''' <summary>
    ''' Set only when Edit actually shows the control, and cleared by Commit or Abort, so Commit
    ''' writes back only after a visible, editable cell was opened.
    ''' </summary>
    Private bInEdit As Boolean = False

    Public Sub New(ByVal controlType As Type, ByVal valueProperty As String, ByVal nullValue As String, _
                   ByVal columnWidth As Integer, ByVal preferredHeight As Integer, ByVal minimumHeight As Integer)
        ' The type must derive from Control and have a public parameterless constructor, or
        ' CreateInstance or CType throws here.
        ctlInner = CType(Activator.CreateInstance(controlType), Control)
        ctlInner.Visible = False
        szValueProperty = valueProperty
        NullText = nullValue
        Width = columnWidth
        iPreferredHeight = preferredHeight
        iMinimumHeight = minimumHeight
    End Sub

    Public ReadOnly Property InnerControl() As Control
        Get
            Return ctlInner
        End Get
    End Property

    ' The control lives among the grid's own controls, so it can be shown over a cell.
    Protected Overrides Sub SetDataGridInColumn(ByVal value As DataGrid)
        MyBase.SetDataGridInColumn(value)
        ' Detaching from the old parent first means that moving the column to another grid, or to
        ' no grid (Nothing), takes the control out of the previous grid's controls.
        If Not (ctlInner.Parent Is Nothing) Then
            ctlInner.Parent.Controls.Remove(ctlInner)
        End If
        If Not (value Is Nothing) Then
            value.Controls.Add(ctlInner)
        End If
    End Sub

    Private Function GetText(ByVal source As CurrencyManager, ByVal rowNum As Integer) As String
        Dim value As Object = GetColumnValueAtRow(source, rowNum)
        ' Null and DBNull both show as NullText, and Edit loads that text into the control, so a
        ' null cell that is committed without being changed compares equal and is not written.
        If value Is Nothing OrElse IsDBNull(value) Then
            Return NullText
        End If
        Return value.ToString
    End Function

    Protected Overloads Overrides Sub Edit(ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal bounds As Rectangle, _
                                           ByVal [readOnly] As Boolean, ByVal displayText As String, ByVal cellIsVisible As Boolean)
        ' The value is loaded before the read-only and visibility checks, so even a hidden control
        ' holds the current cell text.
        CallByName(ctlInner, szValueProperty, CallType.Let, GetText(source, rowNum))
        If [readOnly] Or Me.ReadOnly Or Not cellIsVisible Then
            ctlInner.Hide()
            Exit Sub
        End If
        bInEdit = True
        ' The grid is the control's parent, so the cell bounds the grid passes in are already in
        ' the control's coordinates.
        ctlInner.Bounds = bounds
        ctlInner.Show()
        ctlInner.BringToFront()
        ctlInner.Focus()
    End Sub

    Protected Overrides Function Commit(ByVal dataSource As CurrencyManager, ByVal rowNum As Integer) As Boolean
        If bInEdit Then
            bInEdit = False
            ctlInner.Hide()
            Try
                Dim value As Object = CallByName(ctlInner, szValueProperty, CallType.Get)
                ' The comparison is done on text, so an unchanged edit writes nothing: a cell
                ' holding 30 with the control still showing "30" gives equal strings.
                If CStr(value) <> GetText(dataSource, rowNum) Then
                    SetColumnValueAtRow(dataSource, rowNum, value)
                End If
            Catch ex As Exception
                ' A failed read or write, such as text that does not convert to the column's type,
                ' leaves the row unchanged and reports failure; bInEdit is already cleared, so the
                ' next Commit returns True.
                Return False
            End Try
        End If
        Return True
    End Function

    Protected Overrides Sub Abort(ByVal rowNum As Integer)
        bInEdit = False
        ctlInner.Hide()
    End Sub

    Protected Overrides Sub ConcedeFocus()
        ' Unlike Abort, this keeps bInEdit set, so a later Commit still writes back the control's
        ' value.
        ctlInner.Hide()
    End Sub

    Protected Overrides Function GetMinimumHeight() As Integer
        Return iMinimumHeight
    End Function

    Protected Overrides Function GetPreferredHeight(ByVal g As Graphics, ByVal value As Object) As Integer
        Return iPreferredHeight
    End Function

    Protected Overrides Function GetPreferredSize(ByVal g As Graphics, ByVal value As Object) As Size
        ' The preferred height is the fixed height from the constructor, whatever the value is.
        Return New Size(Width, iPreferredHeight)
    End Function

    Protected Overloads Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer)
        Paint(g, bounds, source, rowNum, Brushes.White, Brushes.Black, False)
    End Sub

    Protected Overloads Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal alignToRight As Boolean)
        Paint(g, bounds, source, rowNum, Brushes.White, Brushes.Black, alignToRight)
    End Sub

    Protected Overloads Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer, _
                                            ByVal backBrush As Brush, ByVal foreBrush As Brush, ByVal alignToRight As Boolean)
        g.FillRectangle(backBrush, bounds)
        ' The text is drawn 2 pixels in from the cell's top-left corner, in the font of the grid
        ' that owns this column's table style.
        g.DrawString(GetText(source, rowNum), DataGridTableStyle.DataGrid.Font, foreBrush, New RectangleF(bounds.X + 2, bounds.Y + 2, bounds.Width - 2, bounds.Height - 2))
    End Sub

End Class
