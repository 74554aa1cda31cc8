Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The short record sheet of one person (rptFichaR.rpt): frmPrintR binds dtEmpresa, dtPessoa,
''' fotoPessoa and dtEmail of DSDados to it, and shows, prints and exports it.
''' </summary>
Public Class rptFichaR
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptFichaR.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "RPT.Ficha.Pessoa.rptFichaR.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
