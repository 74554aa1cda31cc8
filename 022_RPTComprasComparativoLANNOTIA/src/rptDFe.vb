Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The list of DF-e documents of a period (rptDFe.rpt): frmPrinterDFe binds Dfe, dtEmpresa and
''' dtParametros of DsDFE_1 to it.
''' </summary>
Public Class rptDFe
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptDFe.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "RPT.Compras.Comparativo.LANNOTIA.rptDFe.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
