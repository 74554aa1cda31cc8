Partial Class frmEntradas
    Inherits System.Windows.Forms.Form

    Private WithEvents SolarUIButtonRodape4 As Solar.Core.SolarUIButtonRodape
    Private WithEvents SolarUIButtonRodape1 As Solar.Core.SolarUIButtonRodape
    Private WithEvents SolarUIButtonRodape2 As Solar.Core.SolarUIButtonRodape
    Private WithEvents picInfoCliente As PictureBox
    Public WithEvents cboPIS As Solar.Core.SolarComboBox_
    Public WithEvents txtVTotProd As Solar.Core.SolarTextBox_
    Public WithEvents txtvICMSST2 As Solar.Core.SolarTextBox_
    Public WithEvents txtvICMSSTT2 As Solar.Core.SolarTextBox_
    Private WithEvents PictureBox9 As PictureBox
    Public WithEvents txtCCliforAnexo As Solar.Core.SolarTextBox_
    Public WithEvents txtNFAnexo As Solar.Core.SolarTextBox_
    Public WithEvents cboTipoAnexo As Solar.Core.SolarComboBox_
    Public WithEvents txtDocAnexo As Solar.Core.SolarTextBox_
End Class
