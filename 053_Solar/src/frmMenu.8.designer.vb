Imports Solar.Core

Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents BagkPrint As System.ComponentModel.BackgroundWorker
    Public WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents pnMenu As Solar.Core.SolarPanel
    Public WithEvents picMenu As System.Windows.Forms.PictureBox
    Private WithEvents btnCadastros As Button
    Friend WithEvents PrevisaoDoTempo1x As Solar.Core.PrevisaoDoTempo
    Private WithEvents btnPDV As Button
    Private WithEvents btnConfiguracao As Button
    Private WithEvents btnRelatorios As Button
    Private WithEvents btnOrcamento As Button
    Private WithEvents btnVendas As Button
    Private WithEvents bntCompras As Button
    Private WithEvents btnEstoque As Button
    Private WithEvents btnFaturamento As Button
    Private WithEvents btnFinanceiro As Button
    Friend WithEvents bntTrocar As Button
    Friend WithEvents btnEntrar As Button
    Friend WithEvents btnSair As Button
    Private WithEvents Label2 As Label
    Private WithEvents Label3 As Label
    Public WithEvents pnCadastros As Solar.Core.SolarPanel
    Friend WithEvents Label6 As Label
    Private WithEvents btnCentrodeCustos As Button
    Public WithEvents pnSubFinanceiroAR As Solar.Core.SolarPanel
    Private WithEvents btnBoletoAvulso As Button
    Friend WithEvents Label4 As Label
    Public WithEvents pnFaturamento As Solar.Core.SolarPanel
    Private WithEvents Button2 As Button
    Friend WithEvents Label5 As Label
    Public WithEvents pnEstoque As Solar.Core.SolarPanel
    Private WithEvents btnMDe As Button
    Friend WithEvents Label7 As Label
    Private WithEvents btnFormaDeParcelamento As Button
    Private WithEvents btnLocalFazenda As Button
    Private WithEvents btnVeiculoCliente As Button
    Private WithEvents btnCOI As Button
    Private WithEvents Button5 As Button
    Private WithEvents txtBusca As SolarTextBox_
    Public WithEvents picBusca As PictureBox
    Friend WithEvents lstBusca As SolarListBoxImagens
    Private WithEvents btnST As Button
    Private WithEvents btnPlanoDeContasGerencial As Button
    Private WithEvents btnGSS As Button
    Private WithEvents btnProdutos As Button
    Public WithEvents pnSubProdutos As SolarPanel
End Class
