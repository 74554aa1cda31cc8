Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Layout rptCRB.rpt: the received accounts split by bank (model 13). frmPrinterRC1 binds
''' dtParametros and dtEmpresa of dsRecebidas1 to it, and the dtRecebidas1 rows under the
''' report's own table name dtPagasGeral. The layout file is not in the source; the report
''' stand-in shows the bound tables.
''' </summary>
Public Class rptCRB
    Inherits ReportClass

End Class
