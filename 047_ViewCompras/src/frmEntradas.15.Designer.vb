Partial Class frmEntradas
    Inherits System.Windows.Forms.Form

    Public WithEvents SolarComboBox_1 As Solar.Core.SolarComboBox_
    Public WithEvents txtBoleto As Solar.Core.SolarTextBox_
    Public WithEvents txtTotalFretesSelecionados As Solar.Core.SolarTextBox_
    Public WithEvents txtSomaFretesTotal As Solar.Core.SolarTextBox_
    Public WithEvents txtFreteConvertidos As Solar.Core.SolarTextBox_
    Public WithEvents txtFretePendentes As Solar.Core.SolarTextBox_
    Public WithEvents txtFISICO As Solar.Core.SolarTextBox_
    Public WithEvents txtFISCAL As Solar.Core.SolarTextBox_
End Class
