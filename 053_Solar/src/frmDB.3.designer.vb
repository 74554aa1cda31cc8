Partial Class frmDB
    Inherits System.Windows.Forms.Form

    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Public WithEvents picLogoTela As System.Windows.Forms.PictureBox
    Private WithEvents SolarLabel21 As Solar.Core.SolarLabel
    Public WithEvents txtNomeAldeia As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Public WithEvents txtObsAldeia As Solar.Core.SolarTextBox_
    Private WithEvents btnLimparAD As System.Windows.Forms.Button
    Private WithEvents btnExcluirAD As System.Windows.Forms.Button
    Private WithEvents btnNovoAD As System.Windows.Forms.Button
    Private WithEvents lblIDAldeia As Solar.Core.SolarLabel
    Private WithEvents lblIDADA As Solar.Core.SolarLabel
    Private WithEvents btnLimparADA As System.Windows.Forms.Button
    Private WithEvents btnExxcluirADA As System.Windows.Forms.Button
    Private WithEvents btnNovoADA As System.Windows.Forms.Button
    Private WithEvents SolarLabel3 As Solar.Core.SolarLabel
    Public WithEvents txtObsADA As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Public WithEvents txtAldeiaADA As Solar.Core.SolarTextBox_
End Class
