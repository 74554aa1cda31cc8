Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Layout rptCaixa.rpt: the cash book, made by its cached-report component CachedrptCaixa. The layout
''' file is not in the source; the report stand-in shows the tables bound to it.
''' </summary>
Public Class rptCaixa
    Inherits ReportClass

End Class
