Partial Class frmEntradas
    Inherits System.Windows.Forms.Form

    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents btnLimpar As System.Windows.Forms.Button
    Private WithEvents btnPesquisar As System.Windows.Forms.Button
    Private WithEvents btnExcluir As System.Windows.Forms.Button
    Private WithEvents btnEditar As System.Windows.Forms.Button
    Private WithEvents btnNovo As System.Windows.Forms.Button
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Public WithEvents txtSNF As Solar.Core.SolarTextBox_
    Public WithEvents txtNNF As Solar.Core.SolarTextBox_
    Public WithEvents txtCCLiforNF As Solar.Core.SolarTextBox_
    Public WithEvents txtVNF As Solar.Core.SolarTextBox_
    Public WithEvents txtOrigemNF As Solar.Core.SolarTextBox_
    Public WithEvents txtCHaveNF As Solar.Core.SolarTextBox_
End Class
