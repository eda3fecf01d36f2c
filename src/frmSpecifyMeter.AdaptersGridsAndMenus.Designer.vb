Option Strict Off
Option Explicit On
Partial Public Class frmSpecifyMeter
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Friend WithEvents OleDbDaNewApps As System.Data.OleDb.OleDbDataAdapter
	Friend WithEvents OleDbInsertCommand5 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbSelectCommand5 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbDaOtherLiquids As System.Data.OleDb.OleDbDataAdapter
	Friend WithEvents OleDbDeleteCommand8 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbInsertCommand8 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbSelectCommand8 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbUpdateCommand8 As System.Data.OleDb.OleDbCommand
    Friend WithEvents dgSelectedAccessories As System.Windows.Forms.DataGrid
	Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
	Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgAvailableAccessories As System.Windows.Forms.DataGrid
	Friend WithEvents DataGridTableStyle2 As System.Windows.Forms.DataGridTableStyle
	Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents OleDbDaAppPipes As System.Data.OleDb.OleDbDataAdapter
	Friend WithEvents OleDbDeleteCommand5 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbInsertCommand9 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbSelectCommand9 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbUpdateCommand5 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbDaProcessParams As System.Data.OleDb.OleDbDataAdapter
	Friend WithEvents OleDbDeleteCommand10 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbInsertCommand10 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbSelectCommand10 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbUpdateCommand10 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbDaFluids As System.Data.OleDb.OleDbDataAdapter
	Friend WithEvents OleDbCommand1 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbCommand2 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbCommand3 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbCommand4 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbDaOtherGas As System.Data.OleDb.OleDbDataAdapter
	Friend WithEvents OleDbDeleteCommand7 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbInsertCommand7 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbSelectCommand7 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbUpdateCommand7 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbDaSpecMeters As System.Data.OleDb.OleDbDataAdapter
	Friend WithEvents OleDbDaAccessories As System.Data.OleDb.OleDbDataAdapter
	Friend WithEvents OleDbSelectCommand12 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbInsertCommand11 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbUpdateCommand9 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbDeleteCommand9 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbSelectCommand11 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbInsertCommand4 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbUpdateCommand4 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbDeleteCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQuoteEmail As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSaveToFile As System.Windows.Forms.MenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintHeader As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSizingHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPaste As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStoreToDatabase As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChangeUnits As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.MenuItem
    Friend WithEvents OleDbDaLiquifiedGas As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand13 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand12 As System.Data.OleDb.OleDbCommand
#End Region

End Class
