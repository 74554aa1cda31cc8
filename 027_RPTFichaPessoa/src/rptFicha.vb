Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The complete record sheet of one person (rptFicha.rpt): frmPrint binds dtEmpresa, dtPessoa,
''' fotoPessoa and dtEmail of DSDados to it, and shows, prints and exports it.
''' </summary>
Public Class rptFicha
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptFicha.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "RPT.Ficha.Pessoa.rptFicha.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

End Class
