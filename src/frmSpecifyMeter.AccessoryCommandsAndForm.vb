#Region " Option Statements "

Option Strict On
Option Explicit On

#End Region

#Region " Imports Statements "

Imports System.Data.OleDb

#End Region

#Region " frmSpecifyMeter Class "

Partial Public Class frmSpecifyMeter
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Designer code, continued: the rest of the Accessories commands, the LiquifiedGas commands,
    ''' then the form's own properties and the end of the layout.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeAccessoryCommandsAndForm()
        ' Looks up the resources embedded for frmSpecifyMeter; in this method it is read once, at
        ' the end, to supply the form's icon under the key "$this.Icon".
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSpecifyMeter))
        '
        'OleDbDeleteCommand9
        '
        OleDbDeleteCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        ' Each column gets two parameters, a plain one and one suffixed 1, both bound to the row's
        ' Original version, to fill the pair of ? marks in a clause shaped (Col = ? OR ? IS NULL
        ' AND Col IS NULL), as in OleDbUpdateCommand9 below. OLE DB binds ? marks by position, not
        ' by name, so each Add must stay in the order its mark appears in the command text.
        OleDbDeleteCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        OleDbDeleteCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MeterIndex", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeterIndex", System.Data.DataRowVersion.Original, Nothing))
        ' Integer and SmallInt parameters pass size 0 because those types have a fixed width; only
        ' the VarWChar parameters need the 50-character size.
        OleDbDeleteCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MeterIndex1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeterIndex", System.Data.DataRowVersion.Original, Nothing))
        OleDbDeleteCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OrderCode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderCode", System.Data.DataRowVersion.Original, Nothing))
        OleDbDeleteCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OrderCode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderCode", System.Data.DataRowVersion.Original, Nothing))
        ' SmallInt is a 16-bit type, so a Qty must fit in -32768 to 32767 to be sent.
        OleDbDeleteCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Qty", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty", System.Data.DataRowVersion.Original, Nothing))
        OleDbDeleteCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Qty1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand11
        '
        OleDbInsertCommand11.CommandText = "INSERT INTO Accessories" & _
    "(Description, MeterIndex, OrderCode, Qty) VALUES (?, ?, ?, ?)"
        ' The insert, select and update commands for Accessories all use OleDbConNewAppUpdate, so
        ' rows are read from and written to the same database.
        OleDbInsertCommand11.Connection = OleDbConNewAppUpdate
        ' These parameters use the short constructor, which binds to the row's Current version;
        ' their order matches the column list and the four ? marks after VALUES. AccessoryIndex is
        ' left out of the insert, so its value in the new database row is not taken from the
        ' DataRow.
        OleDbInsertCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 50, "Description"))
        OleDbInsertCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("MeterIndex", System.Data.OleDb.OleDbType.Integer, 0, "MeterIndex"))
        OleDbInsertCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("OrderCode", System.Data.OleDb.OleDbType.VarWChar, 50, "OrderCode"))
        OleDbInsertCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Qty", System.Data.OleDb.OleDbType.SmallInt, 0, "Qty"))
        '
        'OleDbSelectCommand12
        '
        OleDbSelectCommand12.CommandText = "SELECT AccessoryIndex, Description, MeterIndex, OrderCode, Qty FROM Accessories"
        ' AccessoryIndex is read here because OleDbUpdateCommand9 finds the row to change by its
        ' original AccessoryIndex.
        OleDbSelectCommand12.Connection = OleDbConNewAppUpdate
        '
        'OleDbUpdateCommand9
        '
        OleDbUpdateCommand9.CommandText = "UPDATE Accessories SET Description = ?, MeterIndex = ?, OrderCode = ?, Qty = ? W" & _
    "HERE (AccessoryIndex = ?) AND (Description = ? OR ? IS NULL AND Description IS N" & _
    "ULL) AND (MeterIndex = ? OR ? IS NULL AND MeterIndex IS NULL) AND (OrderCode = ?" & _
    " OR ? IS NULL AND OrderCode IS NULL) AND (Qty = ? OR ? IS NULL AND Qty IS NULL)"
        ' Optimistic concurrency: the row is changed only if its key and every other stored column
        ' still equal the values first read. If the row was changed in the meantime, nothing
        ' matches and zero rows are affected, which DbDataAdapter.Update reports as a
        ' DBConcurrencyException unless ContinueUpdateOnError is set.
        OleDbUpdateCommand9.Connection = OleDbConNewAppUpdate
        ' The first four parameters feed the SET list from the row's Current values, in the same
        ' order as the SET list.
        OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 50, "Description"))
        OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("MeterIndex", System.Data.OleDb.OleDbType.Integer, 0, "MeterIndex"))
        OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("OrderCode", System.Data.OleDb.OleDbType.VarWChar, 50, "OrderCode"))
        OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Qty", System.Data.OleDb.OleDbType.SmallInt, 0, "Qty"))
        ' From here the parameters fill the WHERE clause in order: one for the key, then two for
        ' each column, so 4 + 1 + 4 × 2 = 13 in all, the same as the 13 ? marks in the command
        ' text. The key needs only one because it is compared without a null test.
        OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AccessoryIndex", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccessoryIndex", System.Data.DataRowVersion.Original, Nothing))
        ' Worked case, with AND binding tighter than OR: an original Description of 'Valve' gives
        ' Description = 'Valve' OR ('Valve' IS NULL AND Description IS NULL), which is true only
        ' while the stored value is still 'Valve'. An original null makes Description = NULL
        ' unknown, so the second half decides, and it matches only a stored null.
        OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MeterIndex", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeterIndex", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MeterIndex1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeterIndex", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OrderCode", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderCode", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OrderCode1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderCode", System.Data.DataRowVersion.Original, Nothing))
        ' Qty is compared the same way, so a row whose original Qty was null matches only while
        ' the stored Qty is still null.
        OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Qty", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Qty1", System.Data.OleDb.OleDbType.SmallInt, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Qty", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbDaLiquifiedGas
        '
        OleDbDaLiquifiedGas.DeleteCommand = OleDbDeleteCommand11
        ' Wires the four LiquifiedGas commands into the adapter: Fill runs the select, and Update
        ' runs the insert, update or delete for each Added, Modified or Deleted row.
        OleDbDaLiquifiedGas.InsertCommand = OleDbInsertCommand12
        OleDbDaLiquifiedGas.SelectCommand = OleDbSelectCommand13
        ' Renames the first result set, which Fill calls Table, to a DataTable named LiquifiedGas;
        ' every column maps to the same name, so columns keep their database names in the DataSet.
        OleDbDaLiquifiedGas.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "LiquifiedGas", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AppIndex", "AppIndex"), New System.Data.Common.DataColumnMapping("Density", "Density"), New System.Data.Common.DataColumnMapping("DensityUnit", "DensityUnit"), New System.Data.Common.DataColumnMapping("Index", "Index"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("Viscosity", "Viscosity"), New System.Data.Common.DataColumnMapping("ViscosityUnit", "ViscosityUnit")})})
        OleDbDaLiquifiedGas.UpdateCommand = OleDbUpdateCommand11
        '
        'OleDbDeleteCommand11
        '
        OleDbDeleteCommand11.CommandText = "DELETE FROM LiquifiedGas WHERE ([Index] = ?) AND (AppIndex = ? OR ? IS NULL AND A" & _
    "ppIndex IS NULL) AND (Density = ? OR ? IS NULL AND Density IS NULL) AND (Density" & _
    "Unit = ? OR ? IS NULL AND DensityUnit IS NULL) AND (Name = ? OR ? IS NULL AND Na" & _
    "me IS NULL) AND (Viscosity = ? OR ? IS NULL AND Viscosity IS NULL) AND (Viscosity" & _
    "Unit = ? OR ? IS NULL AND ViscosityUnit IS NULL)"
        ' Works like the update: [Index] must equal the original key, and the six other columns
        ' must still hold their original values, or be null on both sides, or no row is deleted.
        ' The brackets make Index read as a column name rather than the SQL keyword.
        OleDbDeleteCommand11.Connection = OleDbConNewAppUpdate
        ' The key comes first, then two parameters for each of the six columns: 1 + 6 × 2 = 13, in
        ' the same order as the ? marks above.
        OleDbDeleteCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Index", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Index", System.Data.DataRowVersion.Original, Nothing))
        OleDbDeleteCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
        OleDbDeleteCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
        ' Density and Viscosity are Double, so a match needs the stored number to equal the
        ' original value exactly.
        OleDbDeleteCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Density", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Density", System.Data.DataRowVersion.Original, Nothing))
        OleDbDeleteCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Density1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Density", System.Data.DataRowVersion.Original, Nothing))
        OleDbDeleteCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DensityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DensityUnit", System.Data.DataRowVersion.Original, Nothing))
        OleDbDeleteCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DensityUnit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DensityUnit", System.Data.DataRowVersion.Original, Nothing))
        OleDbDeleteCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        OleDbDeleteCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        OleDbDeleteCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
        OleDbDeleteCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
        OleDbDeleteCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
        OleDbDeleteCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand12
        '
        OleDbInsertCommand12.CommandText = "INSERT INTO LiquifiedGas(AppIndex, Density, DensityUnit, Name, Viscosity, Viscosi" & _
    "tyUnit) VALUES (?, ?, ?, ?, ?, ?)"
        ' Six Current-version parameters, in column order, fill the six ? marks. [Index] is not
        ' inserted, so the new row's key is not taken from the DataRow.
        OleDbInsertCommand12.Connection = OleDbConNewAppUpdate
        OleDbInsertCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.Integer, 0, "AppIndex"))
        OleDbInsertCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("Density", System.Data.OleDb.OleDbType.[Double], 0, "Density"))
        OleDbInsertCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("DensityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "DensityUnit"))
        OleDbInsertCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Name"))
        OleDbInsertCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("Viscosity", System.Data.OleDb.OleDbType.[Double], 0, "Viscosity"))
        OleDbInsertCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "ViscosityUnit"))
        '
        'OleDbSelectCommand13
        '
        OleDbSelectCommand13.CommandText = "SELECT AppIndex, Density, DensityUnit, [Index], Name, Viscosity, ViscosityUnit FR" & _
    "OM LiquifiedGas"
        ' [Index] is selected so that each DataRow holds the original key that
        ' OleDbUpdateCommand11 and OleDbDeleteCommand11 need.
        OleDbSelectCommand13.Connection = OleDbConNewAppUpdate
        '
        'OleDbUpdateCommand11
        '
        OleDbUpdateCommand11.CommandText = "UPDATE LiquifiedGas SET AppIndex = ?, Density = ?, DensityUnit = ?, Name = ?, Vi" & _
    "scosity = ?, ViscosityUnit = ? WHERE ([Index] = ?) AND (AppIndex = ? OR ? IS NUL" & _
    "L AND AppIndex IS NULL) AND (Density = ? OR ? IS NULL AND Density IS NULL) AND (" & _
    "DensityUnit = ? OR ? IS NULL AND DensityUnit IS NULL) AND (Name = ? OR ? IS NULL" & _
    " AND Name IS NULL) AND (Viscosity = ? OR ? IS NULL AND Viscosity IS NULL) AND (V" & _
    "iscosityUnit = ? OR ? IS NULL AND ViscosityUnit IS NULL)"
        ' Follows the same scheme as OleDbUpdateCommand9, with six columns: 6 SET parameters, then
        ' 1 key and 12 paired Original parameters, 19 in all, matching the 19 ? marks.
        OleDbUpdateCommand11.Connection = OleDbConNewAppUpdate
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.Integer, 0, "AppIndex"))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Density", System.Data.OleDb.OleDbType.[Double], 0, "Density"))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("DensityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "DensityUnit"))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Name"))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Viscosity", System.Data.OleDb.OleDbType.[Double], 0, "Viscosity"))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "ViscosityUnit"))
        ' From here every parameter reads the row's Original version, so the WHERE clause sees the
        ' values as first loaded even after the user has edited the row.
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Index", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Index", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Density", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Density", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Density1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Density", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DensityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DensityUnit", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DensityUnit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DensityUnit", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
        OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
        '
        'frmSpecifyMeter
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        ' ClientSize is in pixels; with the fixed single border and no maximize box, the user
        ' cannot resize the form.
        Me.ClientSize = New System.Drawing.Size(656, 449)
        ' Controls added earlier sit in front in the z-order. If any of these controls is docked,
        ' the later-added ones claim their edges first, so reordering these lines can change the
        ' layout.
        Me.Controls.Add(Me.cbDoNotPrintMeter)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrintSizing)
        Me.Controls.Add(Me.btnCustomer)
        Me.Controls.Add(Me.btnDatabaseStore)
        Me.Controls.Add(Me.btnDatabaseLoad)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        ' Reads the icon through the ResourceManager created at the top of this method.
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        ' Attaches MainMenu1 as the form's menu bar.
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmSpecifyMeter"
        ' The form gets no taskbar button of its own.
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Specify PelvaFen™ MV  Vortex Meter"
        ' Each ResumeLayout(False) turns layout back on for one container without running a layout
        ' pass right away, so the form is laid out once later rather than once per container.
        Me.TabControl1.ResumeLayout(False)
        Me.tpModelCode.ResumeLayout(False)
        Me.gbModelM22.ResumeLayout(False)
        Me.gbModelM23.ResumeLayout(False)
        Me.tpAccessories.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        ' EndInit closes the batch initialization of each ISupportInitialize component, so all of
        ' its settings are applied together; each call must pair with a BeginInit on the same
        ' component.
        CType(Me.dgSelectedAccessories, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgAvailableAccessories, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpSizing.ResumeLayout(False)
        CType(Me.fgMeterSizing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbWarnings.ResumeLayout(False)
        Me.tbNotes.ResumeLayout(False)
        Me.gbNotes.ResumeLayout(False)
        ' sbpWarnings and sbpDate end their initialization the same way as the grids above.
        CType(Me.sbpWarnings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpDate, System.ComponentModel.ISupportInitialize).EndInit()
        ' The form's own layout resumes last, after every container inside it.
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class

#End Region
