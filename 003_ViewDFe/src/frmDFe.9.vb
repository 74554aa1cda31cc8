' Adds a button field and a two-value integer enum to frmDFe.
Imports Solar.Fiscal
Imports Solar.Core

Partial Public Class frmDFe
    Inherits System.Windows.Forms.Form


    Private WithEvents MetroButton7 As System.Windows.Forms.Button

    ''' <summary>
    ''' The members are fixed at 0 and 1.
    ''' </summary>
    Public Enum UsarQuem As Integer
        Uninfe = 0
        Zeus = 1
    End Enum

End Class
