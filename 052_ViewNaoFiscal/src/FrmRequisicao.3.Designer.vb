Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form

    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents btnNovo As System.Windows.Forms.Button
    Private WithEvents btnImprimir As System.Windows.Forms.Button
    Private WithEvents btnPesquisar As System.Windows.Forms.Button
    Private WithEvents btnExcluir As System.Windows.Forms.Button
    Private WithEvents btnEditar As System.Windows.Forms.Button
    Private WithEvents btnLimpar As System.Windows.Forms.Button
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Private WithEvents SolarUIButtonRodape1 As Solar.Core.SolarUIButtonRodape
    Public WithEvents cboCOi As Solar.Core.SolarTextBox_
    Private WithEvents picInfoCoi As System.Windows.Forms.PictureBox
    Private WithEvents picInfoCliente As System.Windows.Forms.PictureBox
    Private WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Private WithEvents SolarUIButtonRodape2 As Solar.Core.SolarUIButtonRodape
    Private WithEvents picStatus As System.Windows.Forms.PictureBox
    Private WithEvents picFaturarAcima As System.Windows.Forms.PictureBox
    Private WithEvents picVIp As System.Windows.Forms.PictureBox
    Private WithEvents picObsdoCliente As System.Windows.Forms.PictureBox
    Private WithEvents picFazendaCliente As System.Windows.Forms.PictureBox
    Private WithEvents picEnderecoCobranca As System.Windows.Forms.PictureBox
    Public WithEvents txtCClifor As Solar.Core.SolarTextBox_
    Public WithEvents txtDoc As Solar.Core.SolarTextBox_

End Class
