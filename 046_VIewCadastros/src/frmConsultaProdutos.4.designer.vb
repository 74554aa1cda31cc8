Partial Class frmConsultaProdutos
    Inherits System.Windows.Forms.Form

    Private WithEvents SolarLabel18 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel19 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel20 As Solar.Core.SolarLabel
    Private WithEvents txtUN_ As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel5 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel21 As Solar.Core.SolarLabel
    Private WithEvents txtEmprestado As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel22 As Solar.Core.SolarLabel
    Private WithEvents txtConsignado As Solar.Core.SolarTextBox_
    Private WithEvents txtDeposito As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel23 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel56 As Solar.Core.SolarLabel
    Private WithEvents txtReserva As Solar.Core.SolarTextBox_
    Private WithEvents lblTempo As Solar.Core.SolarLabel
    Private WithEvents txtFabrica As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel62 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel60 As Solar.Core.SolarLabel
    Private WithEvents txtCMC As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel67 As Solar.Core.SolarLabel
    Private WithEvents txtObs_ As Solar.Core.SolarTextBox_
    Private WithEvents txtUltReajuste As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel68 As Solar.Core.SolarLabel
    Public WithEvents PictureBox6 As PictureBox
    Public WithEvents PictureBox3 As PictureBox
    Private WithEvents SolarLabel69 As Solar.Core.SolarLabel
    Public WithEvents txtUltimoFornecedor As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel24 As Solar.Core.SolarLabel
End Class
