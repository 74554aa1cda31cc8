Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The delinquency index as data, without the chart (rptIndiceInad2.rpt): frmPrinter2 binds
''' dtParametros, dtEmpresa, dtTabelaContas and dtTabelaGrafico of DsFin_Indic_Ind_1 to it.
''' The layout file itself is not in the source; the report stand-in shows the bound tables.
''' </summary>
Public Class rptIndiceInad2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptIndiceInad2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
