Partial Class frmSpecifyMeter
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Friend WithEvents cboM23PressureTransducer As System.Windows.Forms.ComboBox
    Friend WithEvents lblM23PressureTransducer As System.Windows.Forms.Label
    Friend WithEvents txtM23ProcessTemperature As System.Windows.Forms.TextBox
    Friend WithEvents cboM23ProcessTemperature As System.Windows.Forms.ComboBox
    Friend WithEvents lblM23ProcessTemperature As System.Windows.Forms.Label
    Friend WithEvents txtM23OutputSignal As System.Windows.Forms.TextBox
    Friend WithEvents cboM23OutputSignal As System.Windows.Forms.ComboBox
    Friend WithEvents lblM23OutputSignal As System.Windows.Forms.Label
    Friend WithEvents txtM23InputPower As System.Windows.Forms.TextBox
    Friend WithEvents cboM23InputPower As System.Windows.Forms.ComboBox
    Friend WithEvents lblM23InputPower As System.Windows.Forms.Label
    Friend WithEvents txtM23ElectronicsMounting As System.Windows.Forms.TextBox
    Friend WithEvents cboM23ElectronicsMounting As System.Windows.Forms.ComboBox
    Friend WithEvents lblM23ElectronicsMounting As System.Windows.Forms.Label
    Friend WithEvents txtM23ProbeLength As System.Windows.Forms.TextBox
    Friend WithEvents cboM23ProbeLength As System.Windows.Forms.ComboBox
    Friend WithEvents lblM23ProbeLength As System.Windows.Forms.Label
    Friend WithEvents txtM23ProcessFluid As System.Windows.Forms.TextBox
    Friend WithEvents cboM23ProcessFluid As System.Windows.Forms.ComboBox
    Friend WithEvents lblM23ProcessFluid As System.Windows.Forms.Label
    Friend WithEvents txtM23ParentModelNumber As System.Windows.Forms.TextBox
    Friend WithEvents cboM23ParentModelNumber As System.Windows.Forms.ComboBox
    Friend WithEvents lblM23ParentModelNumber As System.Windows.Forms.Label
    Friend WithEvents lblM23TagNumber As System.Windows.Forms.Label
    Friend WithEvents txtM23TagNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtM23DisplayOption As System.Windows.Forms.TextBox
    Friend WithEvents lblM23DisplayOption As System.Windows.Forms.Label
    Friend WithEvents cboM23DisplayOption As System.Windows.Forms.ComboBox
    Friend WithEvents cboM22DisplayOption As System.Windows.Forms.ComboBox
    Friend WithEvents txtM22DisplayOption As System.Windows.Forms.TextBox
    Friend WithEvents lblM22DisplayOption As System.Windows.Forms.Label
    Friend WithEvents txtM22PressureTransducer As System.Windows.Forms.TextBox
    Friend WithEvents cboM22PressureTransducer As System.Windows.Forms.ComboBox
    Friend WithEvents lblM22PressureTransducer As System.Windows.Forms.Label
    Friend WithEvents txtM22ProcessTemperature As System.Windows.Forms.TextBox
    Friend WithEvents cboM22ProcessTemperature As System.Windows.Forms.ComboBox
    Friend WithEvents lblM22ProcessTemperature As System.Windows.Forms.Label
    Friend WithEvents txtM22OutputSignal As System.Windows.Forms.TextBox
    Friend WithEvents cboM22OutputSignal As System.Windows.Forms.ComboBox
    Friend WithEvents lblM22OutputSignal As System.Windows.Forms.Label
    Friend WithEvents txtM22InputPower As System.Windows.Forms.TextBox
    Friend WithEvents cboM22InputPower As System.Windows.Forms.ComboBox
    Friend WithEvents lblM22InputPower As System.Windows.Forms.Label
    Friend WithEvents txtM22ElectronicsMountingM22 As System.Windows.Forms.TextBox
    Friend WithEvents cboM22ElectronicsMounting As System.Windows.Forms.ComboBox
#End Region 
End Class
