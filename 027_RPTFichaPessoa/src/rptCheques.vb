Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The list of third-party cheques (rptCheques.rpt): frmPrintCheques binds dtCheques and dtEmpresa
''' of dsDiversos to it.
''' </summary>
Public Class rptCheques
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptCheques.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "RPT.Ficha.Pessoa.rptCheques.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
