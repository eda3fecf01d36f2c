Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Partial Public Class frmSpecifyMeter
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Designer code, continued: the connections and the catalogue's adapters. The meters
    ''' catalogue (feature lists, accessories, Inline) is DCsizing.mdb and the applications are
    ''' NewApps.mdb, both in the Databases folder beside the program. The catalogue is only read,
    ''' so its adapters get a select text alone; the application, pipe, process and user liquid
    ''' adapters get none, as this window hands storing and loading to the main window.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeCatalogueAdapters()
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
    End Sub
End Class
