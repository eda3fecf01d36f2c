
Partial Public Class frmDataBaseOpen

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Applications and customers are kept in NewApps; the user gases and liquids in the fluid
    ''' library that the fluid lists are read from.
    ''' </summary>
    Private Function TableAdapter(ByVal dtTable As DataTable) As OleDbDataAdapter
        If dtTable Is dsOtherGas.OtherGas Or dtTable Is dsOtherLiquid.OtherLiquid Then
            Return OleDbDaFluids
        End If
        Return OleDbDaNewApps
    End Function

    Private Sub frmDataBaseOpen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller binds the grid to one of the data set tables, which has the name of its
        ' database table. The rows are listed in Index order, because the callers take
        ' CurrentRowIndex as a position in the table sorted by Index.
        Dim dtTable As DataTable = DataGrid1.DataSource
        Dim oAdapter As OleDbDataAdapter = TableAdapter(dtTable)
        ' The grid lays out its rows when it is bound (Mono's DataGrid does not follow the rows
        ' that Fill adds), so it is bound again to the filled table.
        DataGrid1.DataSource = Nothing
        GetSpecifiedTableData(oAdapter.SelectCommand.Connection, oAdapter, dtTable.TableName, "ORDER BY [Index]", dtTable.TableName, dtTable.DataSet)
        DataGrid1.DataSource = dtTable
        EnableChoice(dtTable)
    End Sub

    ' An empty grid still reports row 0 as current, so with no rows there is nothing to open or
    ' delete, and the grid takes no focus.
    Private Sub EnableChoice(ByVal dtTable As DataTable)
        btnOpen.Enabled = dtTable.Rows.Count > 0
        DataGrid1.Enabled = btnOpen.Enabled
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        If btnOpen.Text <> "Delete" Then
            ' The callers test the button's DialogResult and read the grid's current row.
            btnOpen.DialogResult = System.Windows.Forms.DialogResult.OK
            Close()
            Exit Sub
        End If

        ' Delete mode: the chosen row leaves the database and the bound table, and the dialog
        ' stays open.
        Dim dtTable As DataTable = DataGrid1.DataSource
        Dim oAdapter As OleDbDataAdapter = TableAdapter(dtTable)
        oAdapter.DeleteCommand.CommandText = "DELETE FROM " & dtTable.TableName & " WHERE ([Index] = ?)"
        dtTable.Rows(DataGrid1.CurrentRowIndex).Delete()
        oAdapter.DeleteCommand.Connection.Open()
        oAdapter.Update(dtTable)
        oAdapter.DeleteCommand.Connection.Close()
        ' Mono's DataGrid keeps its current row on a deleted last row: bound again, it starts at row 0.
        DataGrid1.DataSource = Nothing
        DataGrid1.DataSource = dtTable
        EnableChoice(dtTable)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

End Class
