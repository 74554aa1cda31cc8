Partial Class frmConsultaProdutos
    Inherits System.Windows.Forms.Form

    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Private WithEvents txtOriginal_ As Solar.Core.SolarTextBox_
    Private WithEvents txtRef_ As Solar.Core.SolarTextBox_
    Private WithEvents txtCProd_ As Solar.Core.SolarTextBox_
    Private WithEvents txtSTICMS_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel17 As Solar.Core.SolarLabel
    Private WithEvents txtSTCOFINS_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel16 As Solar.Core.SolarLabel
    Private WithEvents txtSTPIS_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel15 As Solar.Core.SolarLabel
    Private WithEvents txtNCM_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel14 As Solar.Core.SolarLabel
    Private WithEvents txtVencimento_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel13 As Solar.Core.SolarLabel
    Private WithEvents txtVPrazo_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel12 As Solar.Core.SolarLabel
    Private WithEvents txtVVista_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel11 As Solar.Core.SolarLabel
    Private WithEvents txtVMinimo_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel10 As Solar.Core.SolarLabel
    Private WithEvents txtVPromo_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel9 As Solar.Core.SolarLabel
    Private WithEvents txtFisico_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel7 As Solar.Core.SolarLabel
    Private WithEvents txtFiscal_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel8 As Solar.Core.SolarLabel
    Private WithEvents txtMaximo_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel6 As Solar.Core.SolarLabel
    Private WithEvents txtMinimo_ As Solar.Core.SolarTextBox_
    Private WithEvents txtLocal_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Private WithEvents txtSecao_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel3 As Solar.Core.SolarLabel
    Private WithEvents txtSubGrupo As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Private WithEvents txtGrupo_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
