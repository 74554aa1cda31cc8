Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The delinquency index with its chart by band (rptIndiceInad1.rpt): frmPrinter binds dtParametros,
''' dtEmpresa, dtTabelaContas and dtTabelaGrafico of DsFin_Indic_Ind_1 to it.
''' The layout file itself is not in the source; the report stand-in shows the bound tables.
''' </summary>
Public Class rptIndiceInad1
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptIndiceInad1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
