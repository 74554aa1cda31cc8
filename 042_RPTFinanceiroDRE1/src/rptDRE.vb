Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The income statement (rptDRE.rpt): frmPrinter binds dtDRe, dtEmpresa and dtParametros of
''' Ds_Fin_DRE to it.
''' </summary>
Public Class rptDRE
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptDRE.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "RPT.Financeiro.DRE_1.rptDRE.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
