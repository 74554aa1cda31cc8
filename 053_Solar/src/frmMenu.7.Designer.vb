Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    Public WithEvents SolarBarraMenu As Core.SolarPanel
    Public WithEvents picFotoUser As PictureBox
    Public WithEvents lblNomeUsuario As Core.SolarLabel
    Friend WithEvents pnControl As Core.SolarPanel
    Friend WithEvents lblTextoSuperior As Core.SolarLabel
    Public WithEvents lblDepartamento As Core.SolarLabel
    Public WithEvents SolarPanel1 As Core.SolarPanel
    Friend WithEvents pnLoguin As System.Windows.Forms.GroupBox
    Private WithEvents pictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents picAtualizar As System.Windows.Forms.PictureBox
    Private WithEvents picAdicionarConexao As System.Windows.Forms.PictureBox
    Private WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents txtSenha As Core.SolarTextBox_
    Private WithEvents metroLabel3 As System.Windows.Forms.Label
    Private WithEvents txtNomeUsuario As Core.SolarTextBox_
    Private WithEvents metroLabel2 As System.Windows.Forms.Label
    Public WithEvents cboConexoes As Core.SolarComboBox_
    Private WithEvents metroLabel1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Private WithEvents lblSenhaExpira As System.Windows.Forms.Label
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents bkgInternet As System.ComponentModel.BackgroundWorker
    Friend WithEvents BkgPegaHoraInternet As System.ComponentModel.BackgroundWorker
    Friend WithEvents bkgDolar As System.ComponentModel.BackgroundWorker
    Friend WithEvents MetroPanel5 As Core.SolarPanel
    Friend WithEvents NsLabel1 As Label
    Private WithEvents picAtualizaDolar2 As PictureBox
    Friend WithEvents lblDolar2 As Label
    Private WithEvents picStatus As PictureBox
    Private WithEvents picCheckUser As PictureBox
    Private WithEvents pcChaveRemota As PictureBox
    Private WithEvents picChaveLocal As PictureBox
    Friend WithEvents BkgChaves As System.ComponentModel.BackgroundWorker
    Friend WithEvents MetroPanel3 As Core.SolarPanel
    Friend WithEvents lblSistemaExpira As Label
    Friend WithEvents lblAvisoBloqueio As Label
    Friend WithEvents BackVencimento As System.ComponentModel.BackgroundWorker
    Friend WithEvents bkgStatusUsuario As System.ComponentModel.BackgroundWorker
    Friend WithEvents tmComandos As Timer
    Friend WithEvents BkgVerComandos As System.ComponentModel.BackgroundWorker
    Friend WithEvents BkgAtualizaComando As System.ComponentModel.BackgroundWorker
    Friend WithEvents BkgAtualizaTemviewerCliente As System.ComponentModel.BackgroundWorker
End Class
