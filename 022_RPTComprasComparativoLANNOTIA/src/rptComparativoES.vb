Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The comparison between entries and exits of products per product (rptComparativoES.rpt):
''' frmPrinter binds dtResultado, dtEmpresa and dtParametros of dsDadosCESM to it.
''' </summary>
Public Class rptComparativoES
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptComparativoES.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "RPT.Compras.Comparativo.LANNOTIA.rptComparativoES.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
