Partial Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    Friend WithEvents optCOI As System.Windows.Forms.RadioButton
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Friend WithEvents SolarSeparator4 As Solar.Core.SolarSeparator
    Friend WithEvents optNCli As System.Windows.Forms.RadioButton
    Friend WithEvents optCCli As System.Windows.Forms.RadioButton
    Friend WithEvents SolarPanel5 As Solar.Core.SolarPanel
    Friend WithEvents optNVend As System.Windows.Forms.RadioButton
    Friend WithEvents chkCancel As System.Windows.Forms.CheckBox
    Friend WithEvents optNVendN As System.Windows.Forms.RadioButton
    Friend WithEvents txtNVend_ As Solar.Core.SolarTextBox_
    Friend WithEvents txtParametro1 As Solar.Core.SolarTextBox_
    Friend WithEvents dtFim1 As Solar.Core.SolarDataPicker_
    Friend WithEvents dtInicio1 As Solar.Core.SolarDataPicker_
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Private WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents optDoc As System.Windows.Forms.RadioButton
    Friend WithEvents TabFechar As System.Windows.Forms.TabPage
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewImageColumn
    Private WithEvents picVeiculosClientes As System.Windows.Forms.PictureBox
    Friend WithEvents SolarPanel3 As Solar.Core.SolarPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SolarSeparator2 As Solar.Core.SolarSeparator
    Friend WithEvents SolarSeparator3 As Solar.Core.SolarSeparator
    Friend WithEvents optValor As System.Windows.Forms.RadioButton
    Friend WithEvents optNomeCli As System.Windows.Forms.RadioButton
    Friend WithEvents SolarPanel4 As Solar.Core.SolarPanel
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents txtNVend2_ As Solar.Core.SolarTextBox_
    Friend WithEvents txtParametro2 As Solar.Core.SolarTextBox_
    Friend WithEvents dtFim2 As Solar.Core.SolarDataPicker_
    Friend WithEvents dtInicio2 As Solar.Core.SolarDataPicker_
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents optOSA As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTotalPeriodoOSA As Solar.Core.SolarTextBox_
    Friend WithEvents lblMensagemProcessos3 As System.Windows.Forms.Button
    Friend WithEvents gridOSa As System.Windows.Forms.DataGridView
    Friend WithEvents lblMensagemProdutos3 As System.Windows.Forms.Button
    Friend WithEvents dgProdutosOSa As System.Windows.Forms.DataGridView
    Friend WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtCanceladasOSa As Solar.Core.SolarTextBox_
    Friend WithEvents Label9 As System.Windows.Forms.Label

    Friend WithEvents optObs As System.Windows.Forms.RadioButton
    Friend WithEvents optVeic As System.Windows.Forms.RadioButton
    Friend WithEvents optObsOSa As System.Windows.Forms.RadioButton
    Friend WithEvents optVeiculoOSA As System.Windows.Forms.RadioButton
    Private WithEvents txtFabrica As Solar.Core.SolarTextBox_
End Class
