Partial Class frmDB
    Inherits System.Windows.Forms.Form

    Public WithEvents txtBuscaAldeia As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Public WithEvents txtNomeAldeaoADA As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel9 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel8 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel7 As Solar.Core.SolarLabel
    Public WithEvents txtCPFADA As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel6 As Solar.Core.SolarLabel
    Public WithEvents txtRGADA As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel10 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel11 As Solar.Core.SolarLabel
    Public WithEvents txtAGCCBCOADA As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel13 As Solar.Core.SolarLabel
    Public WithEvents txtFamiliaADA As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel12 As Solar.Core.SolarLabel
    Public WithEvents txtPesquisaALDEAO As Solar.Core.SolarTextBox_
    Private WithEvents Button3 As System.Windows.Forms.Button
    Private WithEvents Button4 As System.Windows.Forms.Button
    Private WithEvents Button2 As System.Windows.Forms.Button
    Private WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Public WithEvents txtAldeiaALC As Solar.Core.SolarTextBox_
    Public WithEvents txtBuscaAldeao As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel14 As Solar.Core.SolarLabel
    Public WithEvents txtAldeaoALC As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel15 As Solar.Core.SolarLabel
    Private WithEvents btnLimparALC As System.Windows.Forms.Button
    Private WithEvents btnexcluirALC As System.Windows.Forms.Button
    Private WithEvents btnnovoALC As System.Windows.Forms.Button
    Private WithEvents SolarLabel18 As Solar.Core.SolarLabel
    Public WithEvents txtobsALC As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel17 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel16 As Solar.Core.SolarLabel
End Class
