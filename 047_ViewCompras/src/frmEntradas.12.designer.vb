Partial Class frmEntradas
    Inherits System.Windows.Forms.Form

    Public WithEvents txtResponsavel As Solar.Core.SolarTextBox_
    Public WithEvents txtOperacao As Solar.Core.SolarTextBox_
    Public WithEvents txtDoc As Solar.Core.SolarTextBox_
    Public WithEvents txtSerie As Solar.Core.SolarTextBox_
    Public WithEvents cboTipo As Solar.Core.SolarComboBox_
    Public WithEvents cboCOi As Solar.Core.SolarTextBox_
    Public WithEvents txtCClifor As Solar.Core.SolarTextBox_
    Public WithEvents txtRef As Solar.Core.SolarTextBox_
    Public WithEvents txtCProd As Solar.Core.SolarTextBox_
    Private WithEvents SolarUIButtonRodape5 As Solar.Core.SolarUIButtonRodape
    Private WithEvents SolarUIButtonRodape3 As Solar.Core.SolarUIButtonRodape
    Public WithEvents txtNProd As Solar.Core.SolarTextBox_
    Public WithEvents txtUN2 As Solar.Core.SolarComboBox_
    Private WithEvents SolarLabel30 As Solar.Core.SolarLabel
    Public WithEvents txtQEmb As Solar.Core.SolarTextBox_
    Public WithEvents txtQuant As Solar.Core.SolarTextBox_
    Public WithEvents txtvUnCOM As Solar.Core.SolarTextBox_
    Public WithEvents txtvDesc As Solar.Core.SolarTextBox_
    Public WithEvents txtvOutro As Solar.Core.SolarTextBox_
    Public WithEvents txtvFrete As Solar.Core.SolarTextBox_
    Public WithEvents txtvBC_IPI As Solar.Core.SolarTextBox_
    Public WithEvents txtpIPI As Solar.Core.SolarTextBox_
End Class
