Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Layout rptRC7_.rpt: the received accounts grouped by managerial account. frmPrinterRC1 binds dtParametros, dtRecebidas1 and
''' dtEmpresa of dsRecebidas1 to it. The layout file is not in the source; the report stand-in
''' shows the bound tables.
''' </summary>
Public Class rptRC7_
    Inherits ReportClass

End Class
