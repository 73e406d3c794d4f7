' Stand-in for the grid column-filter library, written from its callers.
Public Class DataGridViewAutoFilterColumnHeaderCell
    Inherits DataGridViewColumnHeaderCell

    Private filterPart As String = ""
    Private dropDown As ContextMenuStrip

    Public Sub New()
    End Sub

    Public Sub New(oldHeaderCell As DataGridViewColumnHeaderCell)
        Value = oldHeaderCell.Value
        If oldHeaderCell.HasStyle Then Style = oldHeaderCell.Style.Clone()
        ToolTipText = oldHeaderCell.ToolTipText
        ContextMenuStrip = oldHeaderCell.ContextMenuStrip
        Tag = oldHeaderCell.Tag
    End Sub

    Private ReadOnly Property View As DataView
        Get
            Dim bs = TryCast(DataGridView?.DataSource, BindingSource)
            Dim col = TryCast(OwningColumn, DataGridViewAutoFilterTextBoxColumn)
            If bs Is Nothing OrElse OwningColumn Is Nothing OrElse (col IsNot Nothing AndAlso Not col.FilteringEnabled) Then Return Nothing
            Dim v = TryCast(bs.List, DataView)
            If v Is Nothing OrElse Not v.Table.Columns.Contains(OwningColumn.DataPropertyName) Then Return Nothing
            Return v
        End Get
    End Property

    Private Shared Function ButtonBounds(cell As Rectangle) As Rectangle
        Dim s = Math.Max(Math.Min(16, cell.Height - 4), 0)
        Return New Rectangle(cell.Right - s - 3, cell.Top + (cell.Height - s) \ 2, s, s)
    End Function

    Protected Overrides Sub Paint(graphics As Graphics, clipBounds As Rectangle, cellBounds As Rectangle, rowIndex As Integer, dataGridViewElementState As DataGridViewElementStates, value As Object, formattedValue As Object, errorText As String, cellStyle As DataGridViewCellStyle, advancedBorderStyle As DataGridViewAdvancedBorderStyle, paintParts As DataGridViewPaintParts)
        Dim act = View IsNot Nothing
        If act Then cellStyle.Padding = New Padding(cellStyle.Padding.Left, cellStyle.Padding.Top, cellStyle.Padding.Right + 20, cellStyle.Padding.Bottom)
        MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, dataGridViewElementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
        If act Then
            RemoveHandler DataGridView.ColumnHeaderMouseClick, AddressOf HeaderClick
            AddHandler DataGridView.ColumnHeaderMouseClick, AddressOf HeaderClick
        End If
        If act Then ControlPaint.DrawComboButton(graphics, ButtonBounds(cellBounds), If(filterPart = "", ButtonState.Normal, ButtonState.Checked))
    End Sub

    Protected Overrides Function GetPreferredSize(graphics As Graphics, cellStyle As DataGridViewCellStyle, rowIndex As Integer, constraintSize As Size) As Size
        Dim s = MyBase.GetPreferredSize(graphics, cellStyle, rowIndex, constraintSize)
        Return If(View Is Nothing, s, New Size(s.Width + 20, s.Height))
    End Function

    ' Mono does not pass header mouse-downs to the cell, so the grid's header click is used.
    Private Shared Sub HeaderClick(sender As Object, e As DataGridViewCellMouseEventArgs)
        Dim grid As DataGridView = sender
        If e.ColumnIndex < 0 OrElse e.Button <> MouseButtons.Left Then Return
        Dim h = TryCast(grid.Columns(e.ColumnIndex).HeaderCell, DataGridViewAutoFilterColumnHeaderCell)
        Dim r = grid.GetCellDisplayRectangle(e.ColumnIndex, -1, False)
        If h IsNot Nothing AndAlso h.View IsNot Nothing AndAlso ButtonBounds(New Rectangle(0, 0, r.Width, r.Height)).Contains(e.X, e.Y) Then h.ShowDropDownList()
    End Sub

    Public Sub ShowDropDownList()
        Dim v = View
        If v Is Nothing Then Return
        Dim name = OwningColumn.DataPropertyName, col = "[" & name.Replace("\", "\\").Replace("]", "\]") & "]"
        Dim vals As New List(Of Object), blanks = False
        For Each r As DataRowView In New DataView(v.Table, Combined(DataGridView, Me), "", DataViewRowState.CurrentRows)
            If IsDBNull(r(name)) Then
                blanks = True
            ElseIf Not vals.Contains(r(name)) Then
                vals.Add(r(name))
            End If
        Next
        vals.Sort()
        If dropDown IsNot Nothing Then dropDown.Dispose()
        dropDown = New ContextMenuStrip()
        AddItem("(All)", "")
        For Each x In vals
            AddItem(Convert.ToString(x), col & " = " & Literal(x))
        Next
        If blanks Then AddItem("(Blanks)", col & " IS NULL")
        Dim h = DataGridView.GetCellDisplayRectangle(ColumnIndex, -1, False)
        dropDown.Show(DataGridView, New Point(h.Left, h.Bottom))
    End Sub

    Private Sub AddItem(text As String, expr As String)
        Dim it = New ToolStripMenuItem(text, Nothing, Sub() SetFilter(expr))
        it.Checked = (expr = filterPart)
        dropDown.Items.Add(it)
    End Sub

    Private Shared Function Literal(x As Object) As String
        If TypeOf x Is DateTime Then Return "#" & CDate(x).ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#"
        If TypeOf x Is String OrElse TypeOf x Is Boolean OrElse Not TypeOf x Is IFormattable Then Return "'" & x.ToString().Replace("'", "''") & "'"
        Return CType(x, IFormattable).ToString(Nothing, Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub SetFilter(expr As String)
        filterPart = expr
        CType(DataGridView.DataSource, BindingSource).Filter = Combined(DataGridView, Nothing)
        Changed(DataGridView)
    End Sub

    ' Mono raises no DataBindingComplete when the filter changes; the callers update their status there.
    Private Shared Sub Changed(grid As DataGridView)
        grid.Invalidate()
        If Type.GetType("Mono.Runtime") IsNot Nothing Then GetType(DataGridView).GetMethod("OnDataBindingComplete", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewBindingCompleteEventArgs(ComponentModel.ListChangedType.Reset)})
    End Sub

    Private Shared Function Combined(grid As DataGridView, skip As DataGridViewAutoFilterColumnHeaderCell) As String
        Dim parts As New List(Of String)
        For Each c As DataGridViewColumn In grid.Columns
            Dim h = TryCast(c.HeaderCell, DataGridViewAutoFilterColumnHeaderCell)
            If h IsNot Nothing AndAlso h IsNot skip AndAlso h.filterPart <> "" Then parts.Add("(" & h.filterPart & ")")
        Next
        Return String.Join(" AND ", parts)
    End Function

    Public Shared Function GetFilterStatus(dataGridView As DataGridView) As String
        Dim bs = TryCast(dataGridView.DataSource, BindingSource)
        If bs Is Nothing OrElse String.IsNullOrEmpty(bs.Filter) Then Return ""
        Dim v = TryCast(bs.List, DataView)
        Return String.Format("Filtered: {0} of {1}", bs.Count, If(v Is Nothing, bs.Count, v.Table.Rows.Count))
    End Function

    Public Shared Sub RemoveFilter(dataGridView As DataGridView)
        For Each c As DataGridViewColumn In dataGridView.Columns
            Dim h = TryCast(c.HeaderCell, DataGridViewAutoFilterColumnHeaderCell)
            If h IsNot Nothing Then h.filterPart = ""
        Next
        Dim bs = TryCast(dataGridView.DataSource, BindingSource)
        If bs IsNot Nothing Then bs.RemoveFilter()
        Changed(dataGridView)
    End Sub
End Class
