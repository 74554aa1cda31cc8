Partial Class frmDB
    Inherits System.Windows.Forms.Form

    Public WithEvents txtValorALC As Solar.Core.SolarTextBox_
    Public WithEvents txtPesquisaALDEAOalc As Solar.Core.SolarTextBox_
    Private WithEvents lblIDALC As Solar.Core.SolarLabel
    Public WithEvents dvLancamentos As System.Windows.Forms.DataGridView
    Public WithEvents txtPeriodoBUSCA As Solar.Core.SolarComboBox_

    Public WithEvents picLogoEmpresa As System.Windows.Forms.PictureBox
    Public WithEvents picLogoFilha As System.Windows.Forms.PictureBox
End Class
