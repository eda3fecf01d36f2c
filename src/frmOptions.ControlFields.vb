Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every field here is declared WithEvents, so methods of frmOptions can attach to their events
    ''' through Handles clauses; each field stays Nothing until something assigns it an instance.
    ''' </summary>
    Friend WithEvents cboNormalPressure As System.Windows.Forms.ComboBox
    Friend WithEvents txtNormalPressure As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboNormalTemperature As System.Windows.Forms.ComboBox
    Friend WithEvents txtNormalTemperature As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboAveragePressure As System.Windows.Forms.ComboBox
    Friend WithEvents txtAveragePressure As System.Windows.Forms.TextBox
    Friend WithEvents btnAvgPressureDefaults As System.Windows.Forms.Button
    ''' <summary>
    ''' An OleDbDataAdapter runs only the commands assigned to its Select, Insert, Update and Delete
    ''' command properties, and each command needs a connection before it can execute.
    ''' </summary>
    Friend WithEvents OleDbDaDefaults As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents cboDigitsFormat As System.Windows.Forms.ComboBox
    Friend WithEvents OleDbConDefaults As System.Data.OleDb.OleDbConnection
    Friend WithEvents cboDigitsType As System.Windows.Forms.ComboBox
    Friend WithEvents btnUnitsFormatHelp As System.Windows.Forms.Button
    ''' <summary>
    ''' Assigning a new object to any WithEvents field detaches its Handles handlers from the old
    ''' object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand2 As System.Data.OleDb.OleDbCommand
End Class
