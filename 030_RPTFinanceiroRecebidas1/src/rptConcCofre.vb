Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Layout rptConcCofre.rpt: the safe reconciliation, made by its cached-report component CachedrptConcCofre. The layout
''' file is not in the source; the report stand-in shows the tables bound to it.
''' </summary>
Public Class rptConcCofre
    Inherits ReportClass

End Class
