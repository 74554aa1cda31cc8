Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Layout rptCaixaFluxo.rpt: the cash flow, made by its cached-report component CachedrptCaixaFluxo. The layout
''' file is not in the source; the report stand-in shows the tables bound to it.
''' </summary>
Public Class rptCaixaFluxo
    Inherits ReportClass

End Class
