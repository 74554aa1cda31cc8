Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Layout rptConcBanco.rpt: the bank reconciliation, made by its cached-report component CachedrptConcBanco. The layout
''' file is not in the source; the report stand-in shows the tables bound to it.
''' </summary>
Public Class rptConcBanco
    Inherits ReportClass

End Class
