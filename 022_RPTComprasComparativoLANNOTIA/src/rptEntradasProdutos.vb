Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Purchases by product line (rptEntradasProdutos.rpt), by CFOP, product, CST, group or ranking:
''' frmPrinterCO binds dtCFOP, dtEmpresa and dtParametros of dsEntradas to it.
''' </summary>
Public Class rptEntradasProdutos
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptEntradasProdutos.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "RPT.Compras.Comparativo.LANNOTIA.rptEntradasProdutos.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
