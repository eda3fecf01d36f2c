Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Partial Public Class frmSpecifyMeter
	Inherits System.Windows.Forms.Form


	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeApplicationCommands()
		'
		'OleDbDeleteCommand10
		'
		Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Unit01", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Unit0", System.Data.DataRowVersion.Original, Nothing))
		' Bound to the original Unit1 value, the same column as the next parameter. OLE DB text
		' commands fill their "?" placeholders strictly by position and ignore parameter names. In
		' a generated concurrency filter such as "(Unit1 = ? OR ? IS NULL AND Unit1 IS NULL)", one
		' value feeds the equality test and its twin feeds the null test, so both must carry the
		' same source column.
		Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Unit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Unit1", System.Data.DataRowVersion.Original, Nothing))
		' Twin of the previous parameter, read from DataRowVersion.Original of the same Unit1
		' column. Because binding is positional, inserting or removing one of these entries shifts
		' every later value onto the wrong placeholder.
		Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Unit11", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Unit1", System.Data.DataRowVersion.Original, Nothing))
		'
		'OleDbInsertCommand10
		'
		Me.OleDbInsertCommand10.CommandText = "INSERT INTO ProcessParams(AppIndex, Maximum, Minimum, Nominal, Unit0, Unit1) VALU" & _
		"ES (?, ?, ?, ?, ?, ?)"
		' The insert, select and update statements for ProcessParams share the OleDbConNewApps
		' connection object. So do all the OtherGas commands further down. Whatever opens that
		' connection, or lets an adapter open and close it, governs all of them together.
		Me.OleDbInsertCommand10.Connection = Me.OleDbConNewApps
		' Parameters must follow the column order of the INSERT list: AppIndex, Maximum, Minimum,
		' Nominal, Unit0, Unit1. Binding is by position, not name. This short constructor form
		' reads DataRowVersion.Current, so a newly added DataRow's values are sent. Size 0 is
		' normal for fixed-width numeric types such as Integer and Double.
		Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.Integer, 0, "AppIndex"))
		' Maximum, Minimum and Nominal travel as OLE DB doubles. The DataTable columns they read
		' from must therefore hold values convertible to Double, or DBNull, which is written as
		' NULL.
		Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Maximum", System.Data.OleDb.OleDbType.[Double], 0, "Maximum"))
		Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Minimum", System.Data.OleDb.OleDbType.[Double], 0, "Minimum"))
		Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Nominal", System.Data.OleDb.OleDbType.[Double], 0, "Nominal"))
		' For variable-length text the parameter Size caps what is transmitted. A Unit0 value
		' longer than 50 characters is cut to 50 when sent, rather than rejected here.
		Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Unit0", System.Data.OleDb.OleDbType.VarWChar, 50, "Unit0"))
		Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Unit1", System.Data.OleDb.OleDbType.VarWChar, 50, "Unit1"))
		'
		'OleDbSelectCommand10
		'
		Me.OleDbSelectCommand10.CommandText = "SELECT AppIndex, Maximum, Minimum, Nominal, Unit0, Unit1 FROM ProcessParams"
		' No WHERE clause, so a Fill through this command reads every ProcessParams row. The six
		' selected columns are the only ones the DataTable gets from this statement, and they
		' match the columns the insert and update write.
		Me.OleDbSelectCommand10.Connection = Me.OleDbConNewApps
		'
		'OleDbUpdateCommand10
		'
		Me.OleDbUpdateCommand10.CommandText = "UPDATE ProcessParams SET AppIndex = ?, Maximum = ?, Minimum = ?, Nominal = ?, Un" & _
		"it0 = ?, Unit1 = ? WHERE (AppIndex = ?) AND (Maximum = ? OR ? IS NULL AND Maximu" & _
		"m IS NULL) AND (Minimum = ? OR ? IS NULL AND Minimum IS NULL) AND (Nominal = ? O" & _
		"R ? IS NULL AND Nominal IS NULL) AND (Unit0 = ? OR ? IS NULL AND Unit0 IS NULL) " & _
		"AND (Unit1 = ? OR ? IS NULL AND Unit1 IS NULL)"
		' The update runs on the same connection as the select. Rows filled from one database are
		' written back to that same database.
		Me.OleDbUpdateCommand10.Connection = Me.OleDbConNewApps
		' The first six parameters feed the SET clause with the row's Current values, in the SET
		' order AppIndex, Maximum, Minimum, Nominal, Unit0, Unit1. The eleven Original_ parameters
		' that follow feed the WHERE clause. That gives 17 values for the 17 placeholders.
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.Integer, 0, "AppIndex"))
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Maximum", System.Data.OleDb.OleDbType.[Double], 0, "Maximum"))
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Minimum", System.Data.OleDb.OleDbType.[Double], 0, "Minimum"))
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Nominal", System.Data.OleDb.OleDbType.[Double], 0, "Nominal"))
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Unit0", System.Data.OleDb.OleDbType.VarWChar, 50, "Unit0"))
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Unit1", System.Data.OleDb.OleDbType.VarWChar, 50, "Unit1"))
		' Matches "(AppIndex = ?)" using the value the row had when it was filled. AppIndex can be
		' changed through SET while the row is still found by its old value. Because this test has
		' no null twin, a row whose original AppIndex is NULL is never matched.
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
		' First of a pair for "(Maximum = ? OR ? IS NULL AND Maximum IS NULL)". If the row was
		' read with Maximum 10.5 and someone else has since stored 12, the equality fails and the
		' update touches zero rows. With default adapter settings, DataAdapter.Update then raises
		' DBConcurrencyException instead of overwriting.
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Maximum", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Maximum", System.Data.DataRowVersion.Original, Nothing))
		' The null-test twin. When the original Maximum was DBNull, "Maximum = NULL" is never true
		' in SQL. The branch "NULL IS NULL AND Maximum IS NULL" lets the row match only if the
		' stored value is still NULL.
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Maximum1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Maximum", System.Data.DataRowVersion.Original, Nothing))
		' The Minimum pair repeats the Maximum pattern. Both entries read DataRowVersion.Original,
		' so edits made in the DataTable since the fill do not affect which database row is
		' targeted.
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Minimum", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Minimum", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Minimum1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Minimum", System.Data.DataRowVersion.Original, Nothing))
		' The Nominal pair; its equality and null-test values come from the same original cell.
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Nominal", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Nominal", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Nominal1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Nominal", System.Data.DataRowVersion.Original, Nothing))
		' The Unit0 pair. Text comparison here follows the database's own string rules, such as
		' case sensitivity, not .NET's.
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Unit0", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Unit0", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Unit01", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Unit0", System.Data.DataRowVersion.Original, Nothing))
		' The Unit1 pair closes the WHERE clause and must remain last, to line up with the final
		' two placeholders.
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Unit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Unit1", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Unit11", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Unit1", System.Data.DataRowVersion.Original, Nothing))
		'
		'OleDbDaFluids
		'
		Me.OleDbDaFluids.DeleteCommand = Me.OleDbCommand1
		' Added DataRows in the mapped table are written with the INSERT held in OleDbCommand2.
		Me.OleDbDaFluids.InsertCommand = Me.OleDbCommand2
		' The SELECT in OleDbCommand3 decides which columns and rows Fill loads into the mapped
		' table.
		Me.OleDbDaFluids.SelectCommand = Me.OleDbCommand3
		' Fill names an unnamed result set "Table", and this mapping redirects it into a DataTable
		' called "Real Gas". Filling a DataSet without a table name therefore lands in "Real Gas".
		' The column mappings are one-to-one, so database and DataTable column names must stay
		' identical.
		Me.OleDbDaFluids.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Real Gas", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ConstC3", "ConstC3"), New System.Data.Common.DataColumnMapping("ConstC4", "ConstC4"), New System.Data.Common.DataColumnMapping("Gs", "Gs"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("Pc", "Pc"), New System.Data.Common.DataColumnMapping("Tc", "Tc")})})
		' Modified DataRows are written with the UPDATE in OleDbCommand4. That UPDATE identifies
		' rows by their original Name.
		Me.OleDbDaFluids.UpdateCommand = Me.OleDbCommand4
		'
		'OleDbCommand1
		'
		Me.OleDbCommand1.CommandText = "DELETE FROM [Real Gas] WHERE (Name = ?) AND (ConstC3 = ? OR ? IS NULL AND ConstC3" & _
		" IS NULL) AND (ConstC4 = ? OR ? IS NULL AND ConstC4 IS NULL) AND (Gs = ? OR ? IS" & _
		" NULL AND Gs IS NULL) AND (Pc = ? OR ? IS NULL AND Pc IS NULL) AND (Tc = ? OR ? " & _
		"IS NULL AND Tc IS NULL)"
		' Matches "(Name = ?)", so Name acts as the row identity for deletes. It has no null twin,
		' so a row read with a NULL Name cannot be deleted through this command. The list holds 11
		' parameters: one for Name plus two for each of ConstC3, ConstC4, Gs, Pc and Tc, matching
		' the 11 placeholders.
		Me.OleDbCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
		' ConstC3 equality value taken from the row's original version. If the database value
		' changed since the fill, the delete affects no rows and is reported as a concurrency
		' conflict.
		Me.OleDbCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ConstC3", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ConstC3", System.Data.DataRowVersion.Original, Nothing))
		' Null-test twin for ConstC3. It lets a row whose ConstC3 was NULL when read still be
		' matched and deleted.
		Me.OleDbCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ConstC31", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ConstC3", System.Data.DataRowVersion.Original, Nothing))
		' The ConstC4 pair; it has the same shape and the same positional rule as ConstC3.
		Me.OleDbCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ConstC4", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ConstC4", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ConstC41", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ConstC4", System.Data.DataRowVersion.Original, Nothing))
		' The Gs pair, again both bound to the original value.
		Me.OleDbCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Gs", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Gs", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Gs1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Gs", System.Data.DataRowVersion.Original, Nothing))
		' The Pc pair. Double equality is exact, so any rounding difference between the stored
		' value and the value read back makes the delete miss.
		Me.OleDbCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Pc", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Pc", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Pc1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Pc", System.Data.DataRowVersion.Original, Nothing))
		' The Tc pair closes the filter; it sits last to match the last two placeholders.
		Me.OleDbCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Tc", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Tc", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Tc1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Tc", System.Data.DataRowVersion.Original, Nothing))
		'
		'OleDbCommand2
		'
		Me.OleDbCommand2.CommandText = "INSERT INTO [Real Gas] (ConstC3, ConstC4, Gs, Name, Pc, Tc) VALUES (?, ?, ?, ?, ?" & _
		", ?)"
		' Insert values follow the column list ConstC3, ConstC4, Gs, Name, Pc, Tc, which is
		' alphabetical, not the order of any other command. Reordering either the list or these
		' lines breaks the positional binding.
		Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("ConstC3", System.Data.OleDb.OleDbType.[Double], 0, "ConstC3"))
		Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("ConstC4", System.Data.OleDb.OleDbType.[Double], 0, "ConstC4"))
		Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Gs", System.Data.OleDb.OleDbType.[Double], 0, "Gs"))
		' Name is the only text column in Real Gas here. At most 50 characters are sent, and it
		' doubles as the key the delete and update commands match on.
		Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Name"))
		Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Pc", System.Data.OleDb.OleDbType.[Double], 0, "Pc"))
		' Tc closes the six insert values; the count must stay equal to the six placeholders in
		' VALUES.
		Me.OleDbCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Tc", System.Data.OleDb.OleDbType.[Double], 0, "Tc"))
		'
		'OleDbCommand3
		'
		Me.OleDbCommand3.CommandText = "SELECT ConstC3, ConstC4, Gs, Name, Pc, Tc FROM [Real Gas]"
		'
		'OleDbCommand4
		'
		Me.OleDbCommand4.CommandText = "UPDATE [Real Gas] SET ConstC3 = ?, ConstC4 = ?, Gs = ?, Name = ?, Pc = ?, Tc = ? " & _
		"WHERE (Name = ?) AND (ConstC3 = ? OR ? IS NULL AND ConstC3 IS NULL) AND (ConstC4" & _
		" = ? OR ? IS NULL AND ConstC4 IS NULL) AND (Gs = ? OR ? IS NULL AND Gs IS NULL)" & _
		" AND (Pc = ? OR ? IS NULL AND Pc IS NULL) AND (Tc = ? OR ? IS NULL AND Tc IS NUL" & _
		"L)"
		' Six Current-version SET values come first, in SET order, then eleven Original-version
		' values for the WHERE clause. That gives 17 parameters for 17 placeholders.
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ConstC3", System.Data.OleDb.OleDbType.[Double], 0, "ConstC3"))
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ConstC4", System.Data.OleDb.OleDbType.[Double], 0, "ConstC4"))
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Gs", System.Data.OleDb.OleDbType.[Double], 0, "Gs"))
		' Name is written in SET while the WHERE uses Original_Name. Renaming a gas in the
		' DataTable therefore updates the existing database row instead of missing it.
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Name"))
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Pc", System.Data.OleDb.OleDbType.[Double], 0, "Pc"))
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Tc", System.Data.OleDb.OleDbType.[Double], 0, "Tc"))
		' Original Name selects the row to update; it has no null branch, so a NULL original name
		' never matches.
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
		' From here on the ConstC3, ConstC4, Gs, Pc and Tc pairs detect concurrent edits. Any
		' column changed in the database since the fill makes the update affect zero rows.
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ConstC3", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ConstC3", System.Data.DataRowVersion.Original, Nothing))
		' The null-test twin for ConstC3. It must immediately follow the equality parameter,
		' because the WHERE text places the two placeholders side by side.
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ConstC31", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ConstC3", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ConstC4", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ConstC4", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ConstC41", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ConstC4", System.Data.DataRowVersion.Original, Nothing))
		' The Gs pair for the WHERE clause, bound to original values like the others.
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Gs", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Gs", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Gs1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Gs", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Pc", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Pc", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Pc1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Pc", System.Data.DataRowVersion.Original, Nothing))
		' The Tc pair is the last two placeholders of the UPDATE.
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Tc", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Tc", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Tc1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Tc", System.Data.DataRowVersion.Original, Nothing))
		'
		'OleDbDaOtherGas
		'
		Me.OleDbDaOtherGas.DeleteCommand = Me.OleDbDeleteCommand7
		' Added OtherGas rows go through OleDbInsertCommand7, which never writes Index.
		Me.OleDbDaOtherGas.InsertCommand = Me.OleDbInsertCommand7
		Me.OleDbDaOtherGas.SelectCommand = Me.OleDbSelectCommand7
		' Fill's default "Table" result maps to a DataTable named "OtherGas" with seven columns.
		' Index is read and used to locate rows for update and delete, but it is never written by
		' the insert or set by the update. Its value comes only from the database. The INSERT
		' returns no row, so these commands do not copy a new Index back into the DataRow.
		Me.OleDbDaOtherGas.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "OtherGas", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AppIndex", "AppIndex"), New System.Data.Common.DataColumnMapping("Gs", "Gs"), New System.Data.Common.DataColumnMapping("Index", "Index"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("Viscosity", "Viscosity"), New System.Data.Common.DataColumnMapping("ViscosityUnit", "ViscosityUnit"), New System.Data.Common.DataColumnMapping("Z", "Z")})})
		' Modified OtherGas rows are written through OleDbUpdateCommand7 and located by original
		' Index.
		Me.OleDbDaOtherGas.UpdateCommand = Me.OleDbUpdateCommand7
		'
		'OleDbDeleteCommand7
		'
		Me.OleDbDeleteCommand7.CommandText = "DELETE FROM OtherGas WHERE ([Index] = ?) AND (AppIndex = ? OR ? IS NULL AND AppI" & _
		"ndex IS NULL) AND (Gs = ? OR ? IS NULL AND Gs IS NULL) AND (Name = ? OR ? IS NUL" & _
		"L AND Name IS NULL) AND (Viscosity = ? OR ? IS NULL AND Viscosity IS NULL) AND (" & _
		"ViscosityUnit = ? OR ? IS NULL AND ViscosityUnit IS NULL) AND (Z = ? OR ? IS NUL" & _
		"L AND Z IS NULL)"
		' The delete runs on OleDbConNewApps like the other OtherGas commands.
		Me.OleDbDeleteCommand7.Connection = Me.OleDbConNewApps
		' Matches "([Index] = ?)". Index is bracketed in the SQL text because it is a reserved
		' word in the query language, while the parameter's source column is plain "Index". This
		' first entry lines up with the first placeholder. It is followed by two entries each for
		' AppIndex, Gs, Name, Viscosity, ViscosityUnit and Z, for 13 in total.
		Me.OleDbDeleteCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Index", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Index", System.Data.DataRowVersion.Original, Nothing))
		' The AppIndex equality value from the original row version. A change to AppIndex in the
		' database since the fill makes the delete miss.
		Me.OleDbDeleteCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
		' The AppIndex null-test twin. When the original AppIndex is DBNull, only rows whose
		' stored AppIndex is also NULL match.
		Me.OleDbDeleteCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
		' The Gs pair; Double comparison is exact, as in the Real Gas commands.
		Me.OleDbDeleteCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Gs", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Gs", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Gs1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Gs", System.Data.DataRowVersion.Original, Nothing))
		' The Name pair. In OtherGas, Name is an ordinary compared column, not the key, so two
		' rows may share a name and are told apart by Index.
		Me.OleDbDeleteCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
		' The Viscosity pair, compared as a double.
		Me.OleDbDeleteCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
		' The ViscosityUnit pair. It is text of up to 50 characters and must equal exactly what
		' was read.
		Me.OleDbDeleteCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
		' The Z pair closes the WHERE clause and must stay last to fill the final two
		' placeholders.
		Me.OleDbDeleteCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Z", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Z", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Z1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Z", System.Data.DataRowVersion.Original, Nothing))
		'
		'OleDbInsertCommand7
		'
		Me.OleDbInsertCommand7.CommandText = "INSERT INTO OtherGas(AppIndex, Gs, Name, Viscosity, ViscosityUnit, Z) VALUES (?, " & _
		"?, ?, ?, ?, ?)"
		' The insert shares OleDbConNewApps with the select, so new rows go to the same database
		' the table was read from.
		Me.OleDbInsertCommand7.Connection = Me.OleDbConNewApps
		' Six values, in the order AppIndex, Gs, Name, Viscosity, ViscosityUnit, Z, all from the
		' Current row version. Index is deliberately absent from both the column list and the
		' parameters.
		Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.Integer, 0, "AppIndex"))
		Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Gs", System.Data.OleDb.OleDbType.[Double], 0, "Gs"))
		Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Name"))
		' Viscosity is sent as a double. ViscosityUnit, two lines down, carries its text unit
		' separately, and no conversion between units happens in these commands.
		Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Viscosity", System.Data.OleDb.OleDbType.[Double], 0, "Viscosity"))
		Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "ViscosityUnit"))
		' Z is the sixth value and matches the sixth placeholder.
		Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Z", System.Data.OleDb.OleDbType.[Double], 0, "Z"))
		'
		'OleDbSelectCommand7
		'
		Me.OleDbSelectCommand7.CommandText = "SELECT AppIndex, Gs, [Index], Name, Viscosity, ViscosityUnit, Z FROM OtherGas"
		' A plain SELECT of all OtherGas rows. [Index] is included so every loaded DataRow carries
		' the key the update and delete commands need.
		Me.OleDbSelectCommand7.Connection = Me.OleDbConNewApps
		'
		'OleDbUpdateCommand7
		'
		Me.OleDbUpdateCommand7.CommandText = "UPDATE OtherGas SET AppIndex = ?, Gs = ?, Name = ?, Viscosity = ?, ViscosityUnit " & _
		"= ?, Z = ? WHERE ([Index] = ?) AND (AppIndex = ? OR ? IS NULL AND AppIndex IS NU" & _
		"LL) AND (Gs = ? OR ? IS NULL AND Gs IS NULL) AND (Name = ? OR ? IS NULL AND Name" & _
		" IS NULL) AND (Viscosity = ? OR ? IS NULL AND Viscosity IS NULL) AND (ViscosityUn" & _
		"it = ? OR ? IS NULL AND ViscosityUnit IS NULL) AND (Z = ? OR ? IS NULL AND Z IS " & _
		"NULL)"
		' The update uses the same connection as the fill, so the Index values it matches on come
		' from that same table.
		Me.OleDbUpdateCommand7.Connection = Me.OleDbConNewApps
		' The first six parameters are SET values from the Current version. They are followed by
		' Original_Index and six original-value pairs, for 19 parameters across 19 placeholders.
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.Integer, 0, "AppIndex"))
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Gs", System.Data.OleDb.OleDbType.[Double], 0, "Gs"))
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Name"))
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Viscosity", System.Data.OleDb.OleDbType.[Double], 0, "Viscosity"))
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "ViscosityUnit"))
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Z", System.Data.OleDb.OleDbType.[Double], 0, "Z"))
		' Original Index locates the row; Index itself is never in the SET list, so this update
		' cannot change it.
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Index", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Index", System.Data.DataRowVersion.Original, Nothing))
		' From here the AppIndex, Gs, Name, Viscosity, ViscosityUnit and Z pairs detect concurrent
		' edits. Any mismatch gives zero affected rows and a concurrency error from the adapter.
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Gs", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Gs", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Gs1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Gs", System.Data.DataRowVersion.Original, Nothing))
		' The Name pair for OtherGas. Name can be changed in SET, while this pair compares against
		' the value as it was read.
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
		' The ViscosityUnit pair, text of up to 50 characters, both entries from the original
		' version.
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
		' The Z pair supplies the last two placeholders of the UPDATE.
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Z", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Z", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Z1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Z", System.Data.DataRowVersion.Original, Nothing))
		'
		'OleDbDaSpecMeters
		'
		Me.OleDbDaSpecMeters.DeleteCommand = Me.OleDbDeleteCommand4
		Me.OleDbDaSpecMeters.InsertCommand = Me.OleDbInsertCommand4
		' Fill for SpecMeters runs OleDbSelectCommand11. That statement returns all 19 mapped
		' columns, including Index.
		Me.OleDbDaSpecMeters.SelectCommand = Me.OleDbSelectCommand11
		' The "Table" result maps to a DataTable named "SpecMeters" with 19 identically named
		' columns. Index is read here but, as in OtherGas, the insert never writes it.
		Me.OleDbDaSpecMeters.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "SpecMeters", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AppIndex", "AppIndex"), New System.Data.Common.DataColumnMapping("DiameterUnits", "DiameterUnits"), New System.Data.Common.DataColumnMapping("DisplayOptions", "DisplayOptions"), New System.Data.Common.DataColumnMapping("ElectronicsMounting", "ElectronicsMounting"), New System.Data.Common.DataColumnMapping("Index", "Index"), New System.Data.Common.DataColumnMapping("InputPower", "InputPower"), New System.Data.Common.DataColumnMapping("InsideDiameter", "InsideDiameter"), New System.Data.Common.DataColumnMapping("MeterNotes", "MeterNotes"), New System.Data.Common.DataColumnMapping("MeterSize", "MeterSize"), New System.Data.Common.DataColumnMapping("OutputSignal", "OutputSignal"), New System.Data.Common.DataColumnMapping("ParentNumber", "ParentNumber"), New System.Data.Common.DataColumnMapping("PressureTransducer", "PressureTransducer"), New System.Data.Common.DataColumnMapping("PrintFlag", "PrintFlag"), New System.Data.Common.DataColumnMapping("ProbeLen_MeterSize", "ProbeLen_MeterSize"), New System.Data.Common.DataColumnMapping("ProcessConnection", "ProcessConnection"), New System.Data.Common.DataColumnMapping("ProcessFluid", "ProcessFluid"), New System.Data.Common.DataColumnMapping("ProcessTemperature", "ProcessTemperature"), New System.Data.Common.DataColumnMapping("SerialNumber", "SerialNumber"), New System.Data.Common.DataColumnMapping("Tag", "Tag")})})
		' Modified SpecMeters rows go through OleDbUpdateCommand4 and are located by original
		' Index.
		Me.OleDbDaSpecMeters.UpdateCommand = Me.OleDbUpdateCommand4
		'
		'OleDbDeleteCommand4
		'
		Me.OleDbDeleteCommand4.CommandText = "DELETE FROM SpecMeters WHERE ([Index] = ?) AND (AppIndex = ? OR ? IS NULL AND App" & _
		"Index IS NULL) AND (DiameterUnits = ? OR ? IS NULL AND DiameterUnits IS NULL) AN" & _
		"D (DisplayOptions = ? OR ? IS NULL AND DisplayOptions IS NULL) AND (ElectronicsM" & _
		"ounting = ? OR ? IS NULL AND ElectronicsMounting IS NULL) AND (InputPower = ? OR" & _
		" ? IS NULL AND InputPower IS NULL) AND (InsideDiameter = ? OR ? IS NULL AND Insid" & _
		"eDiameter IS NULL) AND (MeterSize = ? OR ? IS NULL AND MeterSize IS NULL) AND (Ou" & _
		"tputSignal = ? OR ? IS NULL AND OutputSignal IS NULL) AND (ParentNumber = ? OR ?" & _
		" IS NULL AND ParentNumber IS NULL) AND (PressureTransducer = ? OR ? IS NULL AND P" & _
		"ressureTransducer IS NULL) AND (PrintFlag = ?) AND (ProbeLen_MeterSize = ? OR ? I" & _
		"S NULL AND ProbeLen_MeterSize IS NULL) AND (ProcessConnection = ? OR ? IS NULL AN" & _
		"D ProcessConnection IS NULL) AND (ProcessFluid = ? OR ? IS NULL AND ProcessFluid " & _
		"IS NULL) AND (ProcessTemperature = ? OR ? IS NULL AND ProcessTemperature IS NULL)" & _
		" AND (SerialNumber = ? OR ? IS NULL AND SerialNumber IS NULL) AND (Tag = ? OR ? I" & _
		"S NULL AND Tag IS NULL)"
		' The delete uses OleDbConNewAppUpdate, like the rest of the SpecMeters commands.
		Me.OleDbDeleteCommand4.Connection = Me.OleDbConNewAppUpdate
		' Matches "([Index] = ?)". There are 34 parameters in total: this one, ten pairs from
		' AppIndex through PressureTransducer, a single PrintFlag value, then six pairs from
		' ProbeLen_MeterSize through Tag. MeterNotes has no parameter, because the WHERE clause
		' does not compare it.
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Index", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Index", System.Data.DataRowVersion.Original, Nothing))
		' The AppIndex pair begins the null-aware comparisons, each taking two consecutive
		' positions.
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
		' The DiameterUnits pair. Like most SpecMeters text columns it is limited to 50 characters
		' when sent.
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DiameterUnits", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DiameterUnits", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DiameterUnits1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DiameterUnits", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DisplayOptions", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisplayOptions", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DisplayOptions1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisplayOptions", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ElectronicsMounting", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ElectronicsMounting", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ElectronicsMounting1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ElectronicsMounting", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InputPower", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InputPower", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InputPower1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InputPower", System.Data.DataRowVersion.Original, Nothing))
		' The InsideDiameter pair is the only Double comparison in this table; exact equality
		' applies.
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InsideDiameter", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InsideDiameter", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InsideDiameter1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InsideDiameter", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MeterSize", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeterSize", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MeterSize1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeterSize", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OutputSignal", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OutputSignal", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OutputSignal1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OutputSignal", System.Data.DataRowVersion.Original, Nothing))
		' ParentNumber is compared as text of up to 50 characters, not as a number.
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ParentNumber", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ParentNumber", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ParentNumber1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ParentNumber", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PressureTransducer", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PressureTransducer", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PressureTransducer1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PressureTransducer", System.Data.DataRowVersion.Original, Nothing))
		' PrintFlag fills the lone "(PrintFlag = ?)" placeholder, so it has exactly one entry and
		' no null twin. Boolean is sent with size 2. If the original PrintFlag was DBNull, the
		' equality can never be true and the delete affects no rows.
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PrintFlag", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrintFlag", System.Data.DataRowVersion.Original, Nothing))
		' After PrintFlag the pairs resume with ProbeLen_MeterSize. The switch from one entry to
		' two here is what keeps the later values on their placeholders.
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProbeLen_MeterSize", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProbeLen_MeterSize", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProbeLen_MeterSize1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProbeLen_MeterSize", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProcessConnection", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProcessConnection", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProcessConnection1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProcessConnection", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProcessFluid", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProcessFluid", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProcessFluid1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProcessFluid", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProcessTemperature", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProcessTemperature", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProcessTemperature1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProcessTemperature", System.Data.DataRowVersion.Original, Nothing))
		' The SerialNumber pair; it is compared against the value as read, so a serial number
		' edited elsewhere blocks the delete.
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_SerialNumber", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SerialNumber", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_SerialNumber1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SerialNumber", System.Data.DataRowVersion.Original, Nothing))
		' The Tag pair supplies the final two placeholders.
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Tag", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Tag", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Tag1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Tag", System.Data.DataRowVersion.Original, Nothing))
		'
		'OleDbInsertCommand4
		'
		Me.OleDbInsertCommand4.CommandText = "INSERT INTO SpecMeters(AppIndex, DiameterUnits, DisplayOptions, ElectronicsMounti" & _
		"ng, InputPower, InsideDiameter, MeterNotes, MeterSize, OutputSignal, ParentNumbe" & _
		"r, PressureTransducer, PrintFlag, ProbeLen_MeterSize, ProcessConnection, Process" & _
		"Fluid, ProcessTemperature, SerialNumber, Tag) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?," & _
		" ?, ?, ?, ?, ?, ?, ?, ?, ?)"
		' The insert shares OleDbConNewAppUpdate with the other SpecMeters commands.
		Me.OleDbInsertCommand4.Connection = Me.OleDbConNewAppUpdate
		' Eighteen values from the Current version, in the INSERT column order, which runs
		' alphabetically from AppIndex to Tag. Index is not written.
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.Integer, 0, "AppIndex"))
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("DiameterUnits", System.Data.OleDb.OleDbType.VarWChar, 50, "DiameterUnits"))
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("DisplayOptions", System.Data.OleDb.OleDbType.VarWChar, 50, "DisplayOptions"))
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ElectronicsMounting", System.Data.OleDb.OleDbType.VarWChar, 50, "ElectronicsMounting"))
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("InputPower", System.Data.OleDb.OleDbType.VarWChar, 50, "InputPower"))
		' InsideDiameter is the only Double in the insert list; the other values are text, an
		' integer AppIndex and a Boolean PrintFlag.
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("InsideDiameter", System.Data.OleDb.OleDbType.[Double], 0, "InsideDiameter"))
		' MeterNotes is given size 0 instead of 50, which sets no length cap. A note longer than
		' 50 characters is sent whole, unlike the other text columns.
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("MeterNotes", System.Data.OleDb.OleDbType.VarWChar, 0, "MeterNotes"))
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("MeterSize", System.Data.OleDb.OleDbType.VarWChar, 50, "MeterSize"))
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("OutputSignal", System.Data.OleDb.OleDbType.VarWChar, 50, "OutputSignal"))
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ParentNumber", System.Data.OleDb.OleDbType.VarWChar, 50, "ParentNumber"))
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("PressureTransducer", System.Data.OleDb.OleDbType.VarWChar, 50, "PressureTransducer"))
		' PrintFlag is sent as an OLE DB Boolean with size 2. A DBNull in the DataRow is written
		' as NULL, and the update and delete equality tests can then never match it.
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("PrintFlag", System.Data.OleDb.OleDbType.[Boolean], 2, "PrintFlag"))
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProbeLen_MeterSize", System.Data.OleDb.OleDbType.VarWChar, 50, "ProbeLen_MeterSize"))
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProcessConnection", System.Data.OleDb.OleDbType.VarWChar, 50, "ProcessConnection"))
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProcessFluid", System.Data.OleDb.OleDbType.VarWChar, 50, "ProcessFluid"))
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProcessTemperature", System.Data.OleDb.OleDbType.VarWChar, 50, "ProcessTemperature"))
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("SerialNumber", System.Data.OleDb.OleDbType.VarWChar, 50, "SerialNumber"))
		' Tag is the eighteenth value and lines up with the last "?" in VALUES.
		Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Tag", System.Data.OleDb.OleDbType.VarWChar, 50, "Tag"))
		'
		'OleDbSelectCommand11
		'
		Me.OleDbSelectCommand11.CommandText = "SELECT AppIndex, DiameterUnits, DisplayOptions, ElectronicsMounting, [Index], Inp" & _
		"utPower, InsideDiameter, MeterNotes, MeterSize, OutputSignal, ParentNumber, Pres" & _
		"sureTransducer, PrintFlag, ProbeLen_MeterSize, ProcessConnection, ProcessFluid, " & _
		"ProcessTemperature, SerialNumber, Tag FROM SpecMeters"
		' The SpecMeters select runs on OleDbConNewAppUpdate, so SpecMeters rows are read from and
		' written back through the same connection.
		Me.OleDbSelectCommand11.Connection = Me.OleDbConNewAppUpdate
		'
		'OleDbUpdateCommand4
		'
		Me.OleDbUpdateCommand4.CommandText = "UPDATE SpecMeters SET AppIndex = ?, DiameterUnits = ?, DisplayOptions = ?, Electr" & _
		"onicsMounting = ?, InputPower = ?, InsideDiameter = ?, MeterNotes = ?, MeterSize" & _
		" = ?, OutputSignal = ?, ParentNumber = ?, PressureTransducer = ?, PrintFlag = ?," & _
		" ProbeLen_MeterSize = ?, ProcessConnection = ?, ProcessFluid = ?, ProcessTempera" & _
		"ture = ?, SerialNumber = ?, Tag = ? WHERE ([Index] = ?) AND (AppIndex = ? OR ? IS" & _
		" NULL AND AppIndex IS NULL) AND (DiameterUnits = ? OR ? IS NULL AND DiameterUnit" & _
		"s IS NULL) AND (DisplayOptions = ? OR ? IS NULL AND DisplayOptions IS NULL) AND (" & _
		"ElectronicsMounting = ? OR ? IS NULL AND ElectronicsMounting IS NULL) AND (InputP" & _
		"ower = ? OR ? IS NULL AND InputPower IS NULL) AND (InsideDiameter = ? OR ? IS NUL" & _
		"L AND InsideDiameter IS NULL) AND (MeterSize = ? OR ? IS NULL AND MeterSize IS NU" & _
		"LL) AND (OutputSignal = ? OR ? IS NULL AND OutputSignal IS NULL) AND (ParentNumbe" & _
		"r = ? OR ? IS NULL AND ParentNumber IS NULL) AND (PressureTransducer = ? OR ? IS " & _
		"NULL AND PressureTransducer IS NULL) AND (PrintFlag = ?) AND (ProbeLen_MeterSize " & _
		"= ? OR ? IS NULL AND ProbeLen_MeterSize IS NULL) AND (ProcessConnection = ? OR ? " & _
		"IS NULL AND ProcessConnection IS NULL) AND (ProcessFluid = ? OR ? IS NULL AND Pro" & _
		"cessFluid IS NULL) AND (ProcessTemperature = ? OR ? IS NULL AND ProcessTemperatur" & _
		"e IS NULL) AND (SerialNumber = ? OR ? IS NULL AND SerialNumber IS NULL) AND (Tag " & _
		"= ? OR ? IS NULL AND Tag IS NULL)"
		' The update uses OleDbConNewAppUpdate like the other SpecMeters commands.
		Me.OleDbUpdateCommand4.Connection = Me.OleDbConNewAppUpdate
		' Eighteen SET values from the Current version come first. They are followed by the same
		' 34 Original-version values the delete uses, giving 52 parameters across 52 placeholders.
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.Integer, 0, "AppIndex"))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("DiameterUnits", System.Data.OleDb.OleDbType.VarWChar, 50, "DiameterUnits"))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("DisplayOptions", System.Data.OleDb.OleDbType.VarWChar, 50, "DisplayOptions"))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ElectronicsMounting", System.Data.OleDb.OleDbType.VarWChar, 50, "ElectronicsMounting"))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("InputPower", System.Data.OleDb.OleDbType.VarWChar, 50, "InputPower"))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("InsideDiameter", System.Data.OleDb.OleDbType.[Double], 0, "InsideDiameter"))
		' MeterNotes is updated without a length cap and, having no entry in the WHERE clause,
		' never causes a concurrency conflict. A note changed by someone else is silently
		' overwritten.
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("MeterNotes", System.Data.OleDb.OleDbType.VarWChar, 0, "MeterNotes"))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("MeterSize", System.Data.OleDb.OleDbType.VarWChar, 50, "MeterSize"))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("OutputSignal", System.Data.OleDb.OleDbType.VarWChar, 50, "OutputSignal"))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ParentNumber", System.Data.OleDb.OleDbType.VarWChar, 50, "ParentNumber"))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("PressureTransducer", System.Data.OleDb.OleDbType.VarWChar, 50, "PressureTransducer"))
		' PrintFlag's new value, Boolean size 2. Its original value is checked further down with a
		' single non-null-aware comparison.
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("PrintFlag", System.Data.OleDb.OleDbType.[Boolean], 2, "PrintFlag"))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProbeLen_MeterSize", System.Data.OleDb.OleDbType.VarWChar, 50, "ProbeLen_MeterSize"))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProcessConnection", System.Data.OleDb.OleDbType.VarWChar, 50, "ProcessConnection"))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProcessFluid", System.Data.OleDb.OleDbType.VarWChar, 50, "ProcessFluid"))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProcessTemperature", System.Data.OleDb.OleDbType.VarWChar, 50, "ProcessTemperature"))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("SerialNumber", System.Data.OleDb.OleDbType.VarWChar, 50, "SerialNumber"))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Tag", System.Data.OleDb.OleDbType.VarWChar, 50, "Tag"))
		' Original Index selects the row; Index is not in SET, so updates never change it.
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Index", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Index", System.Data.DataRowVersion.Original, Nothing))
		' The AppIndex pair opens the concurrency filter. It uses the same layout as
		' OleDbDeleteCommand4, so both lists must change together if the columns change.
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DiameterUnits", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DiameterUnits", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DiameterUnits1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DiameterUnits", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DisplayOptions", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisplayOptions", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DisplayOptions1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisplayOptions", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ElectronicsMounting", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ElectronicsMounting", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ElectronicsMounting1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ElectronicsMounting", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InputPower", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InputPower", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InputPower1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InputPower", System.Data.DataRowVersion.Original, Nothing))
		' The InsideDiameter pair; a floating-point value changed elsewhere, even slightly, makes
		' the update affect zero rows.
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InsideDiameter", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InsideDiameter", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InsideDiameter1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InsideDiameter", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MeterSize", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeterSize", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_MeterSize1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeterSize", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OutputSignal", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OutputSignal", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OutputSignal1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OutputSignal", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ParentNumber", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ParentNumber", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ParentNumber1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ParentNumber", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PressureTransducer", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PressureTransducer", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PressureTransducer1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PressureTransducer", System.Data.DataRowVersion.Original, Nothing))
		' PrintFlag again has one original-value entry, matching "(PrintFlag = ?)". An original
		' DBNull makes every update of that row fail the match.
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PrintFlag", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrintFlag", System.Data.DataRowVersion.Original, Nothing))
		' The pairs resume with ProbeLen_MeterSize after the single PrintFlag value.
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProbeLen_MeterSize", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProbeLen_MeterSize", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProbeLen_MeterSize1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProbeLen_MeterSize", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProcessConnection", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProcessConnection", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProcessConnection1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProcessConnection", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProcessFluid", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProcessFluid", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProcessFluid1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProcessFluid", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProcessTemperature", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProcessTemperature", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProcessTemperature1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProcessTemperature", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_SerialNumber", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SerialNumber", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_SerialNumber1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SerialNumber", System.Data.DataRowVersion.Original, Nothing))
		' The Tag pair fills the last two of the 52 placeholders.
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Tag", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Tag", System.Data.DataRowVersion.Original, Nothing))
		Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Tag1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Tag", System.Data.DataRowVersion.Original, Nothing))
		'
		'OleDbDaAccessories
		'
		Me.OleDbDaAccessories.DeleteCommand = Me.OleDbDeleteCommand9
		Me.OleDbDaAccessories.InsertCommand = Me.OleDbInsertCommand11
		Me.OleDbDaAccessories.SelectCommand = Me.OleDbSelectCommand12
		' Fill's "Table" result maps to a DataTable named "Accessories" with five identically
		' named columns. MeterIndex is one of them, a plain compared column in the delete filter.
		Me.OleDbDaAccessories.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Accessories", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AccessoryIndex", "AccessoryIndex"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("MeterIndex", "MeterIndex"), New System.Data.Common.DataColumnMapping("OrderCode", "OrderCode"), New System.Data.Common.DataColumnMapping("Qty", "Qty")})})
		' Modified Accessories rows go through OleDbUpdateCommand9.
		Me.OleDbDaAccessories.UpdateCommand = Me.OleDbUpdateCommand9
		'
		'OleDbDeleteCommand9
		'
		Me.OleDbDeleteCommand9.CommandText = "DELETE FROM Accessories WHERE (AccessoryIndex = ?) AND (Description = ? OR ? IS " & _
		"NULL AND Description IS NULL) AND (MeterIndex = ? OR ? IS NULL AND MeterIndex IS" & _
		" NULL) AND (OrderCode = ? OR ? IS NULL AND OrderCode IS NULL) AND (Qty = ? OR ? " & _
		"IS NULL AND Qty IS NULL)"
		' The Accessories delete uses OleDbConNewAppUpdate, the same connection as SpecMeters.
		Me.OleDbDeleteCommand9.Connection = Me.OleDbConNewAppUpdate
		' Matches "(AccessoryIndex = ?)", the first placeholder, from the row's original version.
		' AccessoryIndex has no null branch, so it identifies the row. The pairs for Description,
		' MeterIndex, OrderCode and Qty that the WHERE text expects follow in the same positional
		' order.
		Me.OleDbDeleteCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AccessoryIndex", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccessoryIndex", System.Data.DataRowVersion.Original, Nothing))
	End Sub

End Class
