Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Public Class frmSpecifyMeter
    Inherits System.Windows.Forms.Form

    '******************************************************************************
    '   frmSpecifyMeter - allows the user to select the type of meter that is 
    '                     required by the user.  Once the type of meter has been 
    '                     specified, the user can provide sizing information.
    '
    '******************************************************************************

#Region " Windows Form Designer generated code "

    Friend WithEvents OleDbSelectCommand4 As OleDb.OleDbCommand
    ''' <summary>
    ''' The form holds several separate OleDbConnection objects. Each command runs on whichever
    ''' connection is assigned to its Connection property, so changing one connection string does
    ''' not reach the others. A transaction on one connection does not cover work done on another.
    ''' </summary>
    Friend WithEvents OleDbConMeters As OleDb.OleDbConnection
    Friend WithEvents OleDbDeleteCommand6 As OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand6 As OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand6 As OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand6 As OleDb.OleDbCommand
    Friend WithEvents OleDbDaApplication As OleDb.OleDbDataAdapter
    Friend WithEvents OleDbConNewAppUpdate As OleDb.OleDbConnection
    Friend WithEvents btnDelete As Button
    Friend WithEvents OleDbConNewApps As OleDb.OleDbConnection
    Friend WithEvents btnNext As Button
    Friend WithEvents btnPrevious As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents MenuItem13 As MenuItem
    Friend WithEvents OleDbDeleteCommand3 As OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand3 As OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand3 As OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand3 As OleDb.OleDbCommand
    Friend WithEvents Label2 As Label
    Friend WithEvents OleDbDeleteCommand1 As OleDb.OleDbCommand
    Friend WithEvents mnuAbout As MenuItem
    Friend WithEvents OleDbUpdateCommand1 As OleDb.OleDbCommand
    Friend WithEvents StatusBar1 As StatusBar
    Friend WithEvents OleDbInsertCommand1 As OleDb.OleDbCommand
    Friend WithEvents tbPrintPreview As ToolBarButton
    Friend WithEvents OleDbSelectCommand1 As OleDb.OleDbCommand
    Friend WithEvents tbPrint As ToolBarButton
    Friend WithEvents tbStore As ToolBarButton
    Friend WithEvents tbLoad As ToolBarButton
    Friend WithEvents btnDatabaseStore As Button
    Friend WithEvents MenuItem9 As MenuItem
    Friend WithEvents btnDatabaseLoad As Button
    Friend WithEvents MenuItem7 As MenuItem
    Friend WithEvents MenuItem28 As MenuItem
    Friend WithEvents MenuItem24 As MenuItem
    Friend WithEvents MenuItem23 As MenuItem
    ''' <summary>
    ''' Status bar panels are drawn only while the status bar's ShowPanels is True. Otherwise only
    ''' its Text is shown.
    ''' </summary>
    Friend WithEvents sbpDate As StatusBarPanel
    Friend WithEvents MenuItem2 As MenuItem
    Friend WithEvents sbpWarnings As StatusBarPanel
    Friend WithEvents txtM22Material As TextBox
    Friend WithEvents txtSerialNumber As TextBox
    Friend WithEvents txtSpecialNotes As TextBox
    ''' <summary>
    ''' The sizing grid is an ActiveX control hosted through an AxHost wrapper, so the COM control
    ''' must be registered on the machine or the form cannot be created.
    ''' </summary>
    Friend WithEvents fgMeterSizing As AxMSHierarchicalFlexGridLib.AxMSHFlexGrid
    Friend WithEvents gbNotes As GroupBox
    Friend WithEvents OleDbDaInline As OleDb.OleDbDataAdapter
    Friend WithEvents txtSpecifiedMeterWarnings As TextBox
    Friend WithEvents tbNotes As TabPage
    Friend WithEvents tbHelp As ToolBarButton
    Friend WithEvents tbWarnings As TabPage
    Friend WithEvents btnIncrement As Button
    Friend WithEvents btnDecrement As Button
    Friend WithEvents ToolBarButton5 As ToolBarButton
    Friend WithEvents btnRemoveItem As Button
    Friend WithEvents ToolBarButton4 As ToolBarButton
    Friend WithEvents btnRemoveAll As Button
    Friend WithEvents tbPaste As ToolBarButton
    Friend WithEvents OleDbDaMeterAccessories As OleDb.OleDbDataAdapter
    Friend WithEvents tbCopy As ToolBarButton
    Friend WithEvents btnCustomer As Button
    Friend WithEvents OleDbConMeterAccessories As OleDb.OleDbConnection
    Friend WithEvents tbCut As ToolBarButton
    Friend WithEvents OleDbDaModelM23Features As OleDb.OleDbDataAdapter
    Friend WithEvents ToolBarButton3 As ToolBarButton
    Friend WithEvents OleDbDaModelM22Features As OleDb.OleDbDataAdapter
    Friend WithEvents gbModelM22 As GroupBox
    Friend WithEvents gbModelM23 As GroupBox
    Friend WithEvents MenuItem29 As MenuItem
    Friend WithEvents MenuItem16 As MenuItem
    Friend WithEvents ToolBarButton2 As ToolBarButton
    Friend WithEvents MenuItem10 As MenuItem
    Friend WithEvents OleDbDeleteCommand11 As OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand11 As OleDb.OleDbCommand
    Friend WithEvents btnAdd As Button
    Friend WithEvents tbSave As ToolBarButton
    Friend WithEvents OleDbSelectCommand2 As OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand2 As OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand2 As OleDb.OleDbCommand
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents OleDbDeleteCommand2 As OleDb.OleDbCommand
    Friend WithEvents MenuItem31 As MenuItem
    Friend WithEvents tpModelCode As TabPage
    Friend WithEvents tpAccessories As TabPage
    Friend WithEvents tpSizing As TabPage
    Friend WithEvents btnPrintSizing As Button
    Friend WithEvents lblM22MaterialSize As Label
    Friend WithEvents tbOpen As ToolBarButton
    Friend WithEvents cbDoNotPrintMeter As CheckBox
    Friend WithEvents cboM22Material As ComboBox
    ''' <summary>
    ''' Toolbar buttons pick their images by ImageIndex into the toolbar's ImageList. Inserting or
    ''' reordering images changes the icon of every button after that position.
    ''' </summary>
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents cboM22Size As ComboBox
    Friend WithEvents tbNew As ToolBarButton
    Friend WithEvents txtM22MeterSize As TextBox
    Friend WithEvents lblModelCode As Label
    Friend WithEvents ToolBarButton1 As ToolBarButton
    Friend WithEvents txtM22TagNumber As TextBox
    Friend WithEvents ToolBar1 As ToolBar
    Friend WithEvents lblM22TagNumber As Label
    Friend WithEvents lblM22ParentNumber As Label
    Friend WithEvents cboM22ParentModelNumber As ComboBox
    Friend WithEvents txtM23ProcessConnection As TextBox
    Friend WithEvents cboM23ProcessConnection As ComboBox
    Friend WithEvents lblM23ProcessConnection As Label
    Friend WithEvents txtM23PressureTransducer As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents MenuItem6 As MenuItem
    Friend WithEvents txtM22ParentModelNumber As TextBox
    Friend WithEvents MenuItem5 As MenuItem
    Friend WithEvents lblM22ProcessFluid As Label
    Friend WithEvents MenuItem4 As MenuItem
    Friend WithEvents cboM22ProcessFluid As ComboBox
    Friend WithEvents MenuItem3 As MenuItem
    Friend WithEvents txtM22ProcessFluid As TextBox
    Friend WithEvents lblM22Flange As Label
    Friend WithEvents cboM22Flange As ComboBox
    Friend WithEvents txtM22Flange As TextBox
    Friend WithEvents lblM22ElectronicsMounting As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents MenuItem1 As MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents GroupBox3 As GroupBox

    'required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#End Region

    ''' <summary>
    ''' Dim at class level makes these fields Private to the form. Until it is assigned, the index
    ''' is 0 and the flag below is False.
    ''' </summary>
    Dim iMeterIndex As Integer
    ''' <summary>
    ''' The specified meter starts as Nothing, so any member access before it is assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Dim cCurrentlySpecifiedMeter As clsSpecifiedMeter
    Private bUserClick As Boolean
    ''' <summary>
    ''' The four accessory DataSets start as Nothing and must be created before any table is read
    ''' from them or bound to a grid.
    ''' </summary>
    Dim dsSelectedAccessories As DataSet
    Dim dsMeterAccessories As DataSet
    Dim dsInsertionAccessories As DataSet
    Dim dsAvailableAccessories As DataSet
    ''' <summary>
    ''' The application form reference starts as Nothing and must be assigned before this form calls
    ''' back into it.
    ''' </summary>
    Dim fmApplicationForm As frmApplication

End Class
