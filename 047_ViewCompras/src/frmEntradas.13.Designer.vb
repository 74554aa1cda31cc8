Partial Class frmEntradas
    Inherits System.Windows.Forms.Form

    Public WithEvents txtvIPI As Solar.Core.SolarTextBox_
    Public WithEvents txtpICMSST As Solar.Core.SolarTextBox_
    Public WithEvents txtvICMSST As Solar.Core.SolarTextBox_
    Public WithEvents txtvBCST As Solar.Core.SolarTextBox_
    Public WithEvents txtvBC As Solar.Core.SolarTextBox_
    Public WithEvents txtpICMS As Solar.Core.SolarTextBox_
    Public WithEvents txtvICMS As Solar.Core.SolarTextBox_
    Public WithEvents txtPBCICms As Solar.Core.SolarTextBox_
    Public WithEvents txtCST As Solar.Core.SolarTextBox_
    Public WithEvents txtCFOP As Solar.Core.SolarTextBox_
    Public WithEvents txtvFrete2 As Solar.Core.SolarTextBox_
    Public WithEvents txtvOutroT As Solar.Core.SolarTextBox_
    Public WithEvents txtvFreteT As Solar.Core.SolarTextBox_
    Public WithEvents txtvSegT As Solar.Core.SolarTextBox_
    Public WithEvents txtvDescT As Solar.Core.SolarTextBox_
    Public WithEvents txtvIPIT As Solar.Core.SolarTextBox_
    Public WithEvents txtvBC_IPIT As Solar.Core.SolarTextBox_
    Public WithEvents txtvICMSSTT As Solar.Core.SolarTextBox_
    Public WithEvents txtvBCSTT As Solar.Core.SolarTextBox_
    Public WithEvents txtvICMST As Solar.Core.SolarTextBox_
    Public WithEvents txtvBCT As Solar.Core.SolarTextBox_
    Public WithEvents txtNCM As Solar.Core.SolarTextBox_
    Public WithEvents txtCest As Solar.Core.SolarTextBox_
    Public WithEvents txtvFreteT2 As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Private WithEvents picInfoCoi As System.Windows.Forms.PictureBox
End Class
