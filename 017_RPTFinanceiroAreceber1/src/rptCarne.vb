Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Layout rptCarne.rpt: the payment booklet, one slip per instalment of dtCarne, under the
''' logged-in company of dtEmpresa (DSCarneeDPL). frmPrinterCarne binds them to it. The layout
''' file is not in the source; the report stand-in shows the bound tables.
''' </summary>
Public Class rptCarne
    Inherits ReportClass

End Class
