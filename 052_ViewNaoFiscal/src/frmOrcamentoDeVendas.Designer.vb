Partial Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabDados As System.Windows.Forms.TabPage
    Friend WithEvents TabRelacao As System.Windows.Forms.TabPage
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Private WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents pnDados As Solar.Core.SolarPanel
    Private WithEvents btnImprimir As System.Windows.Forms.Button
    Private WithEvents btnPesquisar As System.Windows.Forms.Button
    Private WithEvents btnExcluir As System.Windows.Forms.Button
    Private WithEvents btnEditar As System.Windows.Forms.Button
    Private WithEvents btnLimpar As System.Windows.Forms.Button
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ngGroupCOI As System.Windows.Forms.GroupBox
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Private WithEvents SolarUIButtonRodape1 As Solar.Core.SolarUIButtonRodape
    Public WithEvents cboCOi As Solar.Core.SolarTextBox_
    Private WithEvents picInfoCoi As System.Windows.Forms.PictureBox
    Friend WithEvents nsGroupPessoa As System.Windows.Forms.GroupBox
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
    Friend WithEvents nsGropuConfig As System.Windows.Forms.GroupBox
    Public WithEvents txtDoc As Solar.Core.SolarTextBox_
    Friend WithEvents lblProdutosVenda As System.Windows.Forms.Button
    Friend WithEvents tm2 As System.Windows.Forms.Timer
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents dgvProdutos As System.Windows.Forms.DataGridView

End Class
