Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Layout rptAreceber1.rpt: the receivables of the period with the logged-in company, and the
''' detail tables of the print options. frmPrinterAR binds the tables of dsDadosFinAr2 to it. The
''' layout file is not in the source; the report stand-in shows the bound tables.
''' </summary>
Public Class rptAreceber1
    Inherits ReportClass

End Class
