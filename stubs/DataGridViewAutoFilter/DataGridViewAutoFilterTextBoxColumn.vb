' Stand-in for the grid column-filter library, written from its callers.
Public Class DataGridViewAutoFilterTextBoxColumn
    Inherits DataGridViewTextBoxColumn

    Public Sub New()
        HeaderCell = New DataGridViewAutoFilterColumnHeaderCell()
    End Sub

    Public Property FilteringEnabled As Boolean = True

    Public Overrides Function Clone() As Object
        Dim c As DataGridViewAutoFilterTextBoxColumn = MyBase.Clone()
        c.FilteringEnabled = FilteringEnabled
        Return c
    End Function
End Class
