Partial Class frmEntradas
    Inherits System.Windows.Forms.Form

    Private WithEvents txtUCompra_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel64 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel66 As Solar.Core.SolarLabel
    Private WithEvents txtCMC_ As Solar.Core.SolarTextBox_
End Class
