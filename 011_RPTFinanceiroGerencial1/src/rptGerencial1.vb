Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The management report by chart of accounts (rptGerencial1.rpt): frmPrinter binds dtParametros,
''' dtEmpresa and dtResultado of dsDadosFinGerencial1 to it.
''' The layout file itself is not in the source; the report stand-in shows the bound tables.
''' </summary>
Public Class rptGerencial1
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptGerencial1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
