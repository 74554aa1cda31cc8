Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Layout rptRC9.rpt: the received accounts in the vertical layout (model 1). frmPrinterRC1 binds dtParametros, dtRecebidas1 and
''' dtEmpresa of dsRecebidas1 to it. The layout file is not in the source; the report stand-in
''' shows the bound tables.
''' </summary>
Public Class rptRC9
    Inherits ReportClass

End Class
