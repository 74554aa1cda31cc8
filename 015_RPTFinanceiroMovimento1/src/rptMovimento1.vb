Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The financial analysis report of the period (rptMovimento1.rpt): frmPrinter binds dtParametros,
''' dtEmpresa, dtMovimento and dtSaldos to it.
''' The layout file itself is not in the source; the report stand-in shows the bound tables.
''' </summary>
Public Class rptMovimento1
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptMovimento1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
