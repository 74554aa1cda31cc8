' Adds a nested enum of printer types to this partial form class.
Imports Key.Entidades
Partial Public Class frmPrinter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Members take implicit Integer values 0 through 3 in declaration order.
    ''' </summary>
    Public Enum ImpressoraPadrao
        Matricial
        Lazer
        Termica
        Generic
    End Enum
End Class
