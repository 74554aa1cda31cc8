Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Purchases by document (rptEntradas.rpt), listed or grouped by internal operation or supplier:
''' frmPrinterCO binds dtEntrada, dtEmpresa and dtParametros of dsEntradas to it.
''' </summary>
Public Class rptEntradas
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptEntradas.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "RPT.Compras.Comparativo.LANNOTIA.rptEntradas.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
