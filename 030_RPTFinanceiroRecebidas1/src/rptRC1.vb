Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Layout rptRC1.rpt: the received accounts in one list, without grouping. frmPrinterRC1 binds dtParametros, dtRecebidas1 and
''' dtEmpresa of dsRecebidas1 to it. The layout file is not in the source; the report stand-in
''' shows the bound tables.
''' </summary>
Public Class rptRC1
    Inherits ReportClass

End Class
