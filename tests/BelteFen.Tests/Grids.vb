Imports System.Reflection

''' <summary>
''' Small helpers the tests share: actions on a grid that have no public way to raise them, a
''' column's texts, the first value a query gives, and a run with the database out of reach.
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

    ''' <summary>
    ''' Runs action (through Dialogs.Run) while the SQL Server connection string names a port where
    ''' nothing listens; the messages it showed. No wait window may stay open. The setting is
    ''' changed in Mono's loaded configuration, which builds AppSettings anew at each read.
    ''' </summary>
    Public Function Offline(ByVal action As Action) As List(Of String)
        Dim loaded As String = Configuration.ConfigurationManager.AppSettings("ConnString")
        Dim system As Object = GetType(Configuration.ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim config As Configuration.Configuration = system.GetType().GetField("cfg", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(system)
        Dim setting As Configuration.KeyValueConfigurationElement = config.AppSettings.Settings("ConnString")
        setting.Value = "Data Source=127.0.0.1,1;Initial Catalog=BelteFen;User ID=sa;Password=x;Connect Timeout=2"
        Try
            Return Dialogs.Run(action)
        Finally
            setting.Value = loaded
            Assert.Empty(Application.OpenForms.OfType(Of frmMsg)())
        End Try
    End Function

    ''' <summary>The first value of the first row the query gives (which must give one).</summary>
    Public Function Value(ByVal sql As String) As Object
        Return New DBClass().ExecuteSqlDt(sql).Rows(0)(0)
    End Function

End Module
