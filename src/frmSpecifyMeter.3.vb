Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Partial Public Class frmSpecifyMeter
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Designer code, continued: the connections and the adapters up to the head of
    ''' OleDbDeleteCommand10. The meters catalogue (feature lists, accessories, Inline) is
    ''' DCsizing.mdb and the applications are NewApps.mdb, both in the Databases folder beside the
    ''' program. The catalogue is only read, so its adapters get a select text alone.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        '
        'OleDbConMeters
        '
        Me.OleDbConMeters.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & AppDataPath & "DCsizing.mdb"
        '
        'OleDbConMeterAccessories
        '
        Me.OleDbConMeterAccessories.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & AppDataPath & "DCsizing.mdb"
        '
        'OleDbConNewApps
        '
        Me.OleDbConNewApps.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & AppDataPath & "NewApps.mdb"
        '
        'OleDbConNewAppUpdate
        '
        Me.OleDbConNewAppUpdate.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & AppDataPath & "NewApps.mdb"
        '
        'OleDbDaModelM22Features
        '
        Me.OleDbDaModelM22Features.DeleteCommand = Me.OleDbDeleteCommand1
        Me.OleDbDaModelM22Features.InsertCommand = Me.OleDbInsertCommand1
        Me.OleDbDaModelM22Features.SelectCommand = Me.OleDbSelectCommand1
        Me.OleDbDaModelM22Features.UpdateCommand = Me.OleDbUpdateCommand1
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConMeters
        Me.OleDbInsertCommand1.Connection = Me.OleDbConMeters
        Me.OleDbSelectCommand1.CommandText = "SELECT * FROM m22_featurelist"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConMeters
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConMeters
        '
        'OleDbDaModelM23Features
        '
        Me.OleDbDaModelM23Features.DeleteCommand = Me.OleDbDeleteCommand2
        Me.OleDbDaModelM23Features.InsertCommand = Me.OleDbInsertCommand2
        Me.OleDbDaModelM23Features.SelectCommand = Me.OleDbSelectCommand2
        Me.OleDbDaModelM23Features.UpdateCommand = Me.OleDbUpdateCommand2
        Me.OleDbDeleteCommand2.Connection = Me.OleDbConMeters
        Me.OleDbInsertCommand2.Connection = Me.OleDbConMeters
        Me.OleDbSelectCommand2.CommandText = "SELECT * FROM m23_featurelist"
        Me.OleDbSelectCommand2.Connection = Me.OleDbConMeters
        Me.OleDbUpdateCommand2.Connection = Me.OleDbConMeters
        '
        'OleDbDaInline
        '
        Me.OleDbDaInline.DeleteCommand = Me.OleDbDeleteCommand3
        Me.OleDbDaInline.InsertCommand = Me.OleDbInsertCommand3
        Me.OleDbDaInline.SelectCommand = Me.OleDbSelectCommand4
        Me.OleDbDaInline.UpdateCommand = Me.OleDbUpdateCommand3
        Me.OleDbDeleteCommand3.Connection = Me.OleDbConMeters
        Me.OleDbInsertCommand3.Connection = Me.OleDbConMeters
        Me.OleDbSelectCommand4.CommandText = "SELECT * FROM Inline"
        Me.OleDbSelectCommand4.Connection = Me.OleDbConMeters
        Me.OleDbUpdateCommand3.Connection = Me.OleDbConMeters
        '
        'OleDbDaMeterAccessories
        '
        Me.OleDbDaMeterAccessories.SelectCommand = Me.OleDbSelectCommand3
        Me.OleDbSelectCommand3.CommandText = "SELECT * FROM Accessories"
        Me.OleDbSelectCommand3.Connection = Me.OleDbConMeterAccessories
        '
        'OleDbDaApplication
        '
        Me.OleDbDaApplication.DeleteCommand = Me.OleDbDeleteCommand6
        Me.OleDbDaApplication.InsertCommand = Me.OleDbInsertCommand6
        Me.OleDbDaApplication.SelectCommand = Me.OleDbSelectCommand6
        Me.OleDbDaApplication.UpdateCommand = Me.OleDbUpdateCommand6
        '
        'OleDbDeleteCommand6
        '
        Me.OleDbDeleteCommand6.CommandText = "DELETE FROM Application WHERE ([Index] = ?)"
        Me.OleDbDeleteCommand6.Connection = Me.OleDbConNewAppUpdate
        Me.OleDbDeleteCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Index", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Index", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand6
        '
        Me.OleDbInsertCommand6.CommandText = "INSERT INTO Application(title, creationdate, fluidtype, fluid, pipetype, Customer" & _
        "Id, customername) VALUES (?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand6.Connection = Me.OleDbConNewAppUpdate
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("title", System.Data.OleDb.OleDbType.VarWChar, 50, "title"))
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("creationdate", System.Data.OleDb.OleDbType.DBDate, 0, "creationdate"))
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("fluidtype", System.Data.OleDb.OleDbType.VarWChar, 50, "fluidtype"))
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("fluid", System.Data.OleDb.OleDbType.VarWChar, 50, "fluid"))
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("pipetype", System.Data.OleDb.OleDbType.VarWChar, 50, "pipetype"))
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("CustomerId", System.Data.OleDb.OleDbType.[Integer], 0, "CustomerId"))
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("customername", System.Data.OleDb.OleDbType.VarWChar, 50, "customername"))
        '
        'OleDbSelectCommand6
        '
        Me.OleDbSelectCommand6.CommandText = "SELECT [Index], title, creationdate, fluidtype, fluid, pipetype, CustomerId, cust" & _
        "omername FROM Application"
        Me.OleDbSelectCommand6.Connection = Me.OleDbConNewAppUpdate
        '
        'OleDbUpdateCommand6
        '
        Me.OleDbUpdateCommand6.CommandText = "UPDATE Application SET title = ?, creationdate = ?, fluidtype = ?, fluid = ?, pip" & _
        "etype = ?, CustomerId = ?, customername = ? WHERE ([Index] = ?)"
        Me.OleDbUpdateCommand6.Connection = Me.OleDbConNewAppUpdate
        Me.OleDbUpdateCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("title", System.Data.OleDb.OleDbType.VarWChar, 50, "title"))
        Me.OleDbUpdateCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("creationdate", System.Data.OleDb.OleDbType.DBDate, 0, "creationdate"))
        Me.OleDbUpdateCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("fluidtype", System.Data.OleDb.OleDbType.VarWChar, 50, "fluidtype"))
        Me.OleDbUpdateCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("fluid", System.Data.OleDb.OleDbType.VarWChar, 50, "fluid"))
        Me.OleDbUpdateCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("pipetype", System.Data.OleDb.OleDbType.VarWChar, 50, "pipetype"))
        Me.OleDbUpdateCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("CustomerId", System.Data.OleDb.OleDbType.[Integer], 0, "CustomerId"))
        Me.OleDbUpdateCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("customername", System.Data.OleDb.OleDbType.VarWChar, 50, "customername"))
        Me.OleDbUpdateCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Index", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Index", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbDaNewApps
        '
        Me.OleDbDaNewApps.InsertCommand = Me.OleDbInsertCommand5
        Me.OleDbDaNewApps.SelectCommand = Me.OleDbSelectCommand5
        Me.OleDbInsertCommand5.CommandText = Me.OleDbInsertCommand6.CommandText
        Me.OleDbInsertCommand5.Connection = Me.OleDbConNewApps
        Me.OleDbSelectCommand5.CommandText = Me.OleDbSelectCommand6.CommandText
        Me.OleDbSelectCommand5.Connection = Me.OleDbConNewApps
        '
        'OleDbDaOtherLiquids
        '
        Me.OleDbDaOtherLiquids.DeleteCommand = Me.OleDbDeleteCommand8
        Me.OleDbDaOtherLiquids.InsertCommand = Me.OleDbInsertCommand8
        Me.OleDbDaOtherLiquids.SelectCommand = Me.OleDbSelectCommand8
        Me.OleDbDaOtherLiquids.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "OtherLiquid", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Density", "Density"), New System.Data.Common.DataColumnMapping("Index", "Index"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("Viscosity", "Viscosity"), New System.Data.Common.DataColumnMapping("AppIndex", "AppIndex"), New System.Data.Common.DataColumnMapping("DensityUnit", "DensityUnit"), New System.Data.Common.DataColumnMapping("ViscosityUnit", "ViscosityUnit")})})
        Me.OleDbDaOtherLiquids.UpdateCommand = Me.OleDbUpdateCommand8
        '
        'OleDbDeleteCommand8
        '
        Me.OleDbDeleteCommand8.CommandText = "DELETE FROM OtherLiquid WHERE ([Index] = ?) AND (AppIndex = ? OR ? IS NULL AND Ap" & _
        "pIndex IS NULL) AND (Density = ? OR ? IS NULL AND Density IS NULL) AND (DensityU" & _
        "nit = ? OR ? IS NULL AND DensityUnit IS NULL) AND (Name = ? OR ? IS NULL AND Nam" & _
        "e IS NULL) AND (Viscosity = ? OR ? IS NULL AND Viscosity IS NULL) AND (Viscosity" & _
        "Unit = ? OR ? IS NULL AND ViscosityUnit IS NULL)"
        Me.OleDbDeleteCommand8.Connection = Me.OleDbConNewAppUpdate
        Me.OleDbDeleteCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Index", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Index", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Density", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Density", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Density1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Density", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DensityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DensityUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DensityUnit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DensityUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand8
        '
        Me.OleDbInsertCommand8.CommandText = "INSERT INTO OtherLiquid(Density, Name, Viscosity, AppIndex, DensityUnit, Viscosity" & _
        "Unit) VALUES (?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand8.Connection = Me.OleDbConNewAppUpdate
        Me.OleDbInsertCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Density", System.Data.OleDb.OleDbType.[Double], 0, "Density"))
        Me.OleDbInsertCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Name"))
        Me.OleDbInsertCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Viscosity", System.Data.OleDb.OleDbType.[Double], 0, "Viscosity"))
        Me.OleDbInsertCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.[Integer], 0, "AppIndex"))
        Me.OleDbInsertCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("DensityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "DensityUnit"))
        Me.OleDbInsertCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "ViscosityUnit"))
        '
        'OleDbSelectCommand8
        '
        Me.OleDbSelectCommand8.CommandText = "SELECT Density, [Index], Name, Viscosity, AppIndex, DensityUnit, ViscosityUnit FR" & _
        "OM OtherLiquid"
        Me.OleDbSelectCommand8.Connection = Me.OleDbConNewAppUpdate
        '
        'OleDbUpdateCommand8
        '
        Me.OleDbUpdateCommand8.CommandText = "UPDATE OtherLiquid SET Density = ?, Name = ?, Viscosity = ?, AppIndex = ?, Densit" & _
        "yUnit = ?, ViscosityUnit = ? WHERE ([Index] = ?) AND (AppIndex = ? OR ? IS NULL " & _
        "AND AppIndex IS NULL) AND (Density = ? OR ? IS NULL AND Density IS NULL) AND (De" & _
        "nsityUnit = ? OR ? IS NULL AND DensityUnit IS NULL) AND (Name = ? OR ? IS NULL A" & _
        "ND Name IS NULL) AND (Viscosity = ? OR ? IS NULL AND Viscosity IS NULL) AND (Vis" & _
        "cosityUnit = ? OR ? IS NULL AND ViscosityUnit IS NULL)"
        Me.OleDbUpdateCommand8.Connection = Me.OleDbConNewAppUpdate
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Density", System.Data.OleDb.OleDbType.[Double], 0, "Density"))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Name"))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Viscosity", System.Data.OleDb.OleDbType.[Double], 0, "Viscosity"))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.[Integer], 0, "AppIndex"))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("DensityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "DensityUnit"))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "ViscosityUnit"))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Index", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Index", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Density", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Density", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Density1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Density", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DensityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DensityUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DensityUnit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DensityUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Viscosity1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Viscosity", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ViscosityUnit1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ViscosityUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Tag1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Tag", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbDaAppPipes
        '
        Me.OleDbDaAppPipes.DeleteCommand = Me.OleDbDeleteCommand5
        Me.OleDbDaAppPipes.InsertCommand = Me.OleDbInsertCommand9
        Me.OleDbDaAppPipes.SelectCommand = Me.OleDbSelectCommand9
        Me.OleDbDaAppPipes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Pipe", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AppIndex", "AppIndex"), New System.Data.Common.DataColumnMapping("DNNumber", "DNNumber"), New System.Data.Common.DataColumnMapping("InsideDia", "InsideDia"), New System.Data.Common.DataColumnMapping("NominalOD", "NominalOD"), New System.Data.Common.DataColumnMapping("Schedule", "Schedule"), New System.Data.Common.DataColumnMapping("Units", "Units"), New System.Data.Common.DataColumnMapping("Wall", "Wall"), New System.Data.Common.DataColumnMapping("PipeType", "PipeType")})})
        Me.OleDbDaAppPipes.UpdateCommand = Me.OleDbUpdateCommand5
        '
        'OleDbDeleteCommand5
        '
        Me.OleDbDeleteCommand5.CommandText = "DELETE FROM Pipe WHERE (AppIndex = ?) AND (DNNumber = ? OR ? IS NULL AND DNNumbe" & _
        "r IS NULL) AND (InsideDia = ? OR ? IS NULL AND InsideDia IS NULL) AND (NominalOD" & _
        " = ? OR ? IS NULL AND NominalOD IS NULL) AND (PipeType = ? OR ? IS NULL AND Pipe" & _
        "Type IS NULL) AND (Schedule = ? OR ? IS NULL AND Schedule IS NULL) AND (Units = ?" & _
        " OR ? IS NULL AND Units IS NULL) AND (Wall = ? OR ? IS NULL AND Wall IS NULL)"
        Me.OleDbDeleteCommand5.Connection = Me.OleDbConNewAppUpdate
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DNNumber", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DNNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DNNumber1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DNNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InsideDia", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InsideDia", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InsideDia1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InsideDia", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NominalOD", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NominalOD", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NominalOD1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NominalOD", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PipeType", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PipeType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PipeType1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PipeType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Schedule", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Schedule", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Schedule1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Schedule", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Units", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Units", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Units1", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Units", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Wall", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Wall", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Wall1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Wall", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand9
        '
        Me.OleDbInsertCommand9.CommandText = "INSERT INTO Pipe(AppIndex, DNNumber, InsideDia, NominalOD, Schedule, Units, Wall," & _
        " PipeType) VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand9.Connection = Me.OleDbConNewAppUpdate
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.[Integer], 0, "AppIndex"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("DNNumber", System.Data.OleDb.OleDbType.[Integer], 0, "DNNumber"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("InsideDia", System.Data.OleDb.OleDbType.[Double], 0, "InsideDia"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("NominalOD", System.Data.OleDb.OleDbType.VarWChar, 50, "NominalOD"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Schedule", System.Data.OleDb.OleDbType.VarWChar, 50, "Schedule"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Units", System.Data.OleDb.OleDbType.VarWChar, 20, "Units"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Wall", System.Data.OleDb.OleDbType.[Double], 0, "Wall"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("PipeType", System.Data.OleDb.OleDbType.VarWChar, 50, "PipeType"))
        '
        'OleDbSelectCommand9
        '
        Me.OleDbSelectCommand9.CommandText = "SELECT AppIndex, DNNumber, InsideDia, NominalOD, Schedule, Units, Wall, PipeType " & _
        "FROM Pipe"
        Me.OleDbSelectCommand9.Connection = Me.OleDbConNewAppUpdate
        '
        'OleDbUpdateCommand5
        '
        Me.OleDbUpdateCommand5.CommandText = "UPDATE Pipe SET AppIndex = ?, DNNumber = ?, InsideDia = ?, NominalOD = ?, Schedul" & _
        "e = ?, Units = ?, Wall = ?, PipeType = ? WHERE (AppIndex = ?) AND (DNNumber = ? " & _
        "OR ? IS NULL AND DNNumber IS NULL) AND (InsideDia = ? OR ? IS NULL AND InsideDia" & _
        " IS NULL) AND (NominalOD = ? OR ? IS NULL AND NominalOD IS NULL) AND (PipeType =" & _
        " ? OR ? IS NULL AND PipeType IS NULL) AND (Schedule = ? OR ? IS NULL AND Schedul" & _
        "e IS NULL) AND (Units = ? OR ? IS NULL AND Units IS NULL) AND (Wall = ? OR ? IS " & _
        "NULL AND Wall IS NULL)"
        Me.OleDbUpdateCommand5.Connection = Me.OleDbConNewAppUpdate
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("AppIndex", System.Data.OleDb.OleDbType.[Integer], 0, "AppIndex"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("DNNumber", System.Data.OleDb.OleDbType.[Integer], 0, "DNNumber"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("InsideDia", System.Data.OleDb.OleDbType.[Double], 0, "InsideDia"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("NominalOD", System.Data.OleDb.OleDbType.VarWChar, 50, "NominalOD"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Schedule", System.Data.OleDb.OleDbType.VarWChar, 50, "Schedule"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Units", System.Data.OleDb.OleDbType.VarWChar, 20, "Units"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Wall", System.Data.OleDb.OleDbType.[Double], 0, "Wall"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("PipeType", System.Data.OleDb.OleDbType.VarWChar, 50, "PipeType"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DNNumber", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DNNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DNNumber1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DNNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InsideDia", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InsideDia", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InsideDia1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InsideDia", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NominalOD", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NominalOD", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_NominalOD1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NominalOD", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PipeType", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PipeType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PipeType1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PipeType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Schedule", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Schedule", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Schedule1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Schedule", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Units", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Units", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Units1", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Units", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Wall", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Wall", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Wall1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Wall", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbDaProcessParams
        '
        Me.OleDbDaProcessParams.DeleteCommand = Me.OleDbDeleteCommand10
        Me.OleDbDaProcessParams.InsertCommand = Me.OleDbInsertCommand10
        Me.OleDbDaProcessParams.SelectCommand = Me.OleDbSelectCommand10
        Me.OleDbDaProcessParams.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ProcessParams", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AppIndex", "AppIndex"), New System.Data.Common.DataColumnMapping("Maximum", "Maximum"), New System.Data.Common.DataColumnMapping("Minimum", "Minimum"), New System.Data.Common.DataColumnMapping("Nominal", "Nominal"), New System.Data.Common.DataColumnMapping("Unit0", "Unit0"), New System.Data.Common.DataColumnMapping("Unit1", "Unit1")})})
        Me.OleDbDaProcessParams.UpdateCommand = Me.OleDbUpdateCommand10
        '
        'OleDbDeleteCommand10
        '
        Me.OleDbDeleteCommand10.CommandText = "DELETE FROM ProcessParams WHERE (AppIndex = ?) AND (Maximum = ? OR ? IS NULL AND" & _
        " Maximum IS NULL) AND (Minimum = ? OR ? IS NULL AND Minimum IS NULL) AND (Nomina" & _
        "l = ? OR ? IS NULL AND Nominal IS NULL) AND (Unit0 = ? OR ? IS NULL AND Unit0 IS" & _
        " NULL) AND (Unit1 = ? OR ? IS NULL AND Unit1 IS NULL)"
        Me.OleDbDeleteCommand10.Connection = Me.OleDbConNewApps
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppIndex", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppIndex", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Maximum", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Maximum", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Maximum1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Maximum", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Minimum", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Minimum", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Minimum1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Minimum", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Nominal", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Nominal", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Nominal1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Nominal", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Unit0", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Unit0", System.Data.DataRowVersion.Original, Nothing))
    End Sub
End Class
