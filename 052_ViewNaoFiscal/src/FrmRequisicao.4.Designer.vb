Partial Class FrmRequisicao
    Inherits System.Windows.Forms.Form

    Public WithEvents cboCCusto As Solar.Core.SolarComboBox_
    Public WithEvents txtCVend As Solar.Core.SolarTextBox_
    Public WithEvents txtHG As Solar.Core.SolarTextBox_
    Public WithEvents txtvOutroT As Solar.Core.SolarTextBox_
    Public WithEvents txtvDescT As Solar.Core.SolarTextBox_
    Private WithEvents PictureBox4 As PictureBox
End Class
