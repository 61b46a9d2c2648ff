Imports System.Reflection

''' <summary>
''' Small helpers the tests share: actions on a grid that have no public way to raise them, a
''' column's texts, and the first value a query gives.
''' </summary>
Public Module Grids

    ''' <summary>Ticks the row's check box as a click does: an edit of the cell that ends.</summary>
    Public Sub Tick(ByVal grid As DataGridView, ByVal row As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(0)
        grid.BeginEdit(False)
        DirectCast(grid.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = True
        grid.EndEdit()
    End Sub

    ''' <summary>A double-click on the grid's row (at cell column), which has no public way to raise it.</summary>
    Public Sub DoubleClick(ByVal grid As DataGridView, ByVal row As Integer, Optional ByVal column As Integer = 0)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {EventArgs.Empty})
    End Sub

    ''' <summary>The texts of the grid's column col, top to bottom.</summary>
    Public Function Column(ByVal grid As DataGridView, ByVal col As Integer) As List(Of String)
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(r.Cells(col).Value)).ToList()
    End Function

    ''' <summary>The first value of the first row the query gives (which must give one).</summary>
    Public Function Value(ByVal sql As String) As Object
        Return New DBClass().ExecuteSqlDt(sql).Rows(0)(0)
    End Function

End Module
